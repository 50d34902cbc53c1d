' Handles the serial-number list form's toolbar and grid events: saving and renaming stored row
' filters, exporting the grid to XLSX, DOCX or PDF, custom painting, row colouring, summaries and
' copy menus. The filter buttons write to the layout-filters table through DATABASE_UPDATE, then
' call Fr_Load_Row_Filters and reselect the same key in LUE_Row_Filter. The three exports share
' one flow: check for data, ask for a path, export, confirm the file exists, and offer to open it.
' The Copy_Headers_Enabled field links the row menu's check item to the grid's clipboard header
' option, and CustomSummaryCounter1 carries the comment count across summary stages.
Imports System.Linq
Imports DevExpress.Data
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting

Partial Public Class Serial_Numbers
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Overwrites the stored filter text of the selected saved filter with the grid's current
    ''' ActiveFilterString, so the saved filter now matches what the user sees.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            ' A null value or the key "-1" both count as no filter chosen, so nothing is written.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            ' The key is read before the reload below, because it is needed afterwards to put the
            ' selection back.
            Dim FILTER_NR01 As String = LUE_Row_Filter.EditValue.ToString
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & FILTER_NR01 & "'")
            '
            Fr_Load_Row_Filters()
            ' Fr_Load_Row_Filters rebinds the lookup, so the key is set again afterwards, as an
            ' unsigned long rather than the string it was read as.
            LUE_Row_Filter.EditValue = CULng(FILTER_NR01)
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a new name for the selected saved filter and stores it. The list is then reloaded
    ''' so the new name shows, and the same filter stays selected.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            Dim FILTER_NR01 As String = LUE_Row_Filter.EditValue.ToString
            Dim Edit_TXT As New TextEdit
            Dim input_Arguments As New XtraInputBoxArgs
            input_Arguments.Caption = "Μετονομασία Φίλτρου"
            input_Arguments.Prompt = "Νέο Όνομα Φίλτρου:"
            input_Arguments.Editor = Edit_TXT
            input_Arguments.DefaultButtonIndex = 0
            ' XtraInputBox returns Nothing when the dialog is dismissed, and then no update is
            ' made.
            Dim dialogResult = XtraInputBox.Show(input_Arguments)
            If dialogResult IsNot Nothing Then
                ' The entered text goes through String_Limit with 50 before it is escaped and
                ' written to the Name column.
                dialogResult = String_Limit(dialogResult.ToString, 50)
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(dialogResult.ToString) & "' WHERE nr01 = '" & FILTER_NR01 & "'")
                '
                Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = CULng(FILTER_NR01)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the whole grid control to an .xlsx file. When detail views exist, the user is first
    ''' asked, through MessageControl, how the export should be done.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            '
            Dim myControl As New MessageControl
            ' More than one view means detail lists are registered. Cancelling the dialog stops
            ' the export before any file is chosen.
            If Grid_List.Views.Count > 1 Then
                Dim iLook As New UserLookAndFeel(Me)
                iLook.SetSkinStyle(SkinStyle.Bezier)
                If XtraDialog.Show(iLook, myControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then Exit Sub
            End If
            '
            Dim save As New XtraSaveFileDialog()
            save.Filter = "Excel Documents (.xlsx)|*.xlsx"
            save.Title = "Αποθήκευση Αρχείου"
            ' Each export dialog starts in the user's desktop folder.
            save.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If save.ShowDialog() = DialogResult.OK Then
                Dim xlsxOptions As New XlsxExportOptions
                xlsxOptions.SheetName = "Δεδομένα Λίστας"
                '
                If myControl.RDG_Value = "1" Then
                    ' ExportSettings.DefaultExportType is a process-wide static setting, so the
                    ' mode chosen here stays in force for later exports that rely on that default.
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                '
                Grid_List.ExportToXlsx(save.FileName, xlsxOptions)
                ' The open prompt appears only when the file is really found on disk after the
                ' export.
                If Check_File_Exists(save.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The path is wrapped in double quotes so that a path with spaces reaches
                        ' the shell as one argument, and the file opens in its associated program.
                        Process.Start(Chr(34) & save.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the main view to a single .docx file, keeping the grid's row heights, then offers to
    ''' open it.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            '
            Dim save As New XtraSaveFileDialog()
            save.Filter = "Word Documents (.docx)|*.docx"
            save.Title = "Αποθήκευση Αρχείου"
            save.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If save.ShowDialog() = DialogResult.OK Then
                Dim options As New DevExpress.XtraPrinting.DocxExportOptions With {.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(save.FileName, options)
                If Check_File_Exists(save.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Process.Start(Chr(34) & save.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the main view to PDF with the default options, then offers to open the file.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            '
            Dim save As New XtraSaveFileDialog()
            save.Filter = "PDF Documents (.pdf)|*.pdf"
            save.Title = "Αποθήκευση Αρχείου"
            save.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If save.ShowDialog() = DialogResult.OK Then
                GV_List.ExportToPdf(save.FileName)
                If Check_File_Exists(save.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Process.Start(Chr(34) & save.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the Customize entry in the ribbon's customization menu, but only when the menu is
    ''' opened over the Quick Access Toolbar.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = RibbonHitTest.QAT Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Each link is compared by caption with the active localized Customize text,
                    ' so the match follows whatever language the bar localizer uses.
                    link.Visible = (link.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.Customize))
                Next
            End If
        Catch generatedExceptionName As Exception
        End Try
    End Sub

    ''' <summary>
    ''' In the customization form, a band header with its own background colour is painted in that
    ''' colour. AllowColoring lets the skin use the custom colour.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try : If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch generatedExceptionName As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The column-header counterpart of the band rule above: a header colour set at design time is
    ''' also shown for that column in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try : If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch generatedExceptionName As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        ' The grid shows the filter panel only while a filter is active, and these colours make it
        ' easy to see.
        e.Appearance.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Replaces the row context menu with a headers toggle and two copy commands, and removes the
    ''' group and ungroup commands from the column menu of the view named View_Main.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)
        Try
            If e.MenuType = GridMenuType.Row Then
                ' Data rows have non-negative handles, so group rows and special rows, which are
                ' negative, keep the default menu. So do clicks outside a column.
                If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                    e.Menu.Items.Clear()
                    '
                    e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf OnHeaders_Enabled_ItemCheck)))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
                End If
            End If

            If e.MenuType = GridMenuType.Column Then
                ' The test uses the sending view's name, so detail views opened from the same grid
                ' keep their grouping commands.
                Dim View_Name As String = View.Name.ToString
                If View_Name = "View_Main" Then
                    e.Menu.Remove(GridStringId.MenuColumnUnGroup)
                    e.Menu.Remove(GridStringId.MenuColumnGroup)
                End If
            End If
            '
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Repaints the total-footer cells of three columns only. The default content is drawn first,
    ''' then covered by a blue 1-pixel frame and an inner fill in the column's header colour, and
    ''' the summary text is drawn again in bold Tahoma 10.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            '
            If Not {"Serial Number", "Σχόλια Serial Number", "Τεμάχια"}.Contains(e.Column.FieldName) Then Exit Sub
            '
            e.DefaultDraw()
            Dim bGroundRectangle As Rectangle = e.Bounds
            ' Shrinking by one pixel on each side leaves the frame visible. For example, bounds of
            ' 100x20 at (0,0) become 98x18 at (1,1).
            bGroundRectangle.Inflate(-1, -1)
            Dim myFont As Font = New Font("Tahoma", 10, FontStyle.Bold)
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), bGroundRectangle)
            e.Appearance.Font = myFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, bGroundRectangle)
            myFont.Dispose()
            ' Handled tells the grid not to paint the cell again over this custom drawing.
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same painting as the total footer, for group footer cells of the same three columns, but
    ''' with a red frame so group totals look different from grand totals.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            '
            If Not {"Serial Number", "Σχόλια Serial Number", "Τεμάχια"}.Contains(e.Column.FieldName) Then Exit Sub
            '
            e.DefaultDraw()
            Dim bGroundRectangle As Rectangle = e.Bounds
            bGroundRectangle.Inflate(-1, -1)
            Dim myFont As Font = New Font("Tahoma", 10, FontStyle.Bold)
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), bGroundRectangle)
            e.Appearance.Font = myFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, bGroundRectangle)
            myFont.Dispose()
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paints a data row red when its piece count is above one. HighPriority makes this colour win
    ''' over focus and selection styling.
    ''' </summary>
    Private Sub GV_List_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GV_List.RowStyle
        Try
            If e.RowHandle < 0 Then Exit Sub
            ' A missing or non-numeric count makes CLng throw. The empty catch then leaves the row
            ' in its normal style.
            Dim Pieces As Long = CLng(GV_List.GetRowCellValue(e.RowHandle, "Τεμάχια"))
            If Pieces > 1 Then
                e.HighPriority = True
                e.Appearance.BackColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Custom summary for the comments column: it counts the rows whose comment is not empty. For
    ''' example, rows with comments "a", "" and "b" give 2.
    ''' </summary>
    Private Sub GV_List_CustomSummaryCalculate(sender As Object, e As CustomSummaryEventArgs) Handles GV_List.CustomSummaryCalculate
        Try
            Dim summaryID As String = TryCast(e.Item, GridSummaryItem).FieldName
            If summaryID = "Σχόλια Serial Number" Then
                Select Case e.SummaryProcess
                    Case CustomSummaryProcess.Start
                        ' The counter is a form field, so it is reset at Start. Without this,
                        ' totals would add up across recalculations.
                        CustomSummaryCounter1 = 0
                    Case CustomSummaryProcess.Calculate
                        ' DBNull.ToString returns an empty string, so rows with a database null
                        ' comment are also left out of the count.
                        If GV_List.GetRowCellValue(e.RowHandle, "Σχόλια Serial Number").ToString() = "" Then
                            Return
                        End If
                        CustomSummaryCounter1 += 1
                    Case CustomSummaryProcess.Finalize
                        e.TotalValue = CustomSummaryCounter1
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handler for the headers check item. It stores the new check state in Copy_Headers_Enabled
    ''' and sets the grid's clipboard option to match, so copies include or leave out column
    ''' headers.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If (TryCast(sender, DXMenuCheckItem).Checked) Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Copies the selection as plain text from whichever view has focus, which may be a detail
    ''' view, not only GV_List.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' The mode is set on each copy, because the formatted command below sets the same
            ' per-view option.
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selection with formatting kept, again from the focused view.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the group selection reloads the dependent subgroup list.
    ''' </summary>
    Private Sub Combo_Omades_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Omades.EditValueChanged
        Fr_Load_Ypoomades_After_Omades_Changed()
    End Sub

End Class
