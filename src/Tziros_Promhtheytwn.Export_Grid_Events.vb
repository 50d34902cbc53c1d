' Handles the ribbon buttons and grid events of a form that lists records in a banded grid. The
' filter rename writes to the database, reloads the filter list and reselects the same filter. The
' XLSX, DOCX and PDF exports each check that GV_List has a data source, ask for a path, export,
' and offer to open the file only once Check_File_Exists confirms it. The custom-draw handlers
' repaint headers, footers, the filter panel and amount cells, and the row context menu is
' replaced by clipboard commands that share the Copy_Headers_Enabled field. On closing, each
' banded view's layout is saved as bytes keyed by form name and view name.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Tziros_Promhtheytwn
    Inherits DevExpress.XtraEditors.XtraForm

#Region "BarButtons"

    ''' <summary>
    ''' Renames the row filter selected in LUE_Row_Filter, then rebuilds the lookup so it shows the
    ''' new name.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            ' A missing value or the key "-1" counts as no filter. The test goes through ToString,
            ' so a numeric -1 key matches as well as the string.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Filter_Code As String = LUE_Row_Filter.EditValue.ToString()

            ' The input box uses a plain TextEdit as its editor, and only a non-Nothing result
            ' goes on to the update.
            Dim Name_Inputbox_Edit As New DevExpress.XtraEditors.TextEdit
            Dim Name_Inputbox_Args As New DevExpress.XtraEditors.XtraInputBoxArgs With {.Caption = "Μετονομασία Φίλτρου", .Prompt = "Νέο Όνομα Φίλτρου:", .Editor = Name_Inputbox_Edit, .DefaultButtonIndex = 0}
            Dim Name_Inputbox_Result As Object = XtraInputBox.Show(Name_Inputbox_Args)

            If Name_Inputbox_Result IsNot Nothing Then
                ' The name passes through String_Limit with 50 before it reaches the SQL text.
                Name_Inputbox_Result = String_Limit(Name_Inputbox_Result.ToString, 50)
                ' Both the new name and the filter code are escaped with MySqlHelper.EscapeString
                ' because they are concatenated straight into the UPDATE statement.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Name_Inputbox_Result.ToString) & "' WHERE nr01 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Filter_Code) & "'")
                ' Reloading the filters repopulates the lookup, so the previous selection is set
                ' again on the next line.
                Fr_Load_Row_Filters()
                ' The saved code is restored as a ULong, so a code that is not a non-negative
                ' whole number throws here and ends in the Catch after the update has already run.
                LUE_Row_Filter.EditValue = CULng(Filter_Code)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' The message includes the inner exception's full text when one exists, and not only
            ' the outer message.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the whole Grid_List control, not just GV_List, so any child views take part in the
    ''' XLSX output.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            If Not GV_List.DataSource Is Nothing Then
                ' MessageControl is created even when no dialog is shown, and its RDG_Value still
                ' decides the export type below.
                Dim SubControl As New MessageControl
                ' The dialog appears only when the grid holds more than one view. Cancelling it
                ' abandons the export before any file dialog opens.
                If Grid_List.Views.Count > 1 Then
                    ' A separate UserLookAndFeel with the Bezier skin styles only this dialog and
                    ' leaves the form's own skin unchanged.
                    Dim lookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                    lookAndFeel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                    If DevExpress.XtraEditors.XtraDialog.Show(lookAndFeel, SubControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                    Else
                        Exit Sub
                    End If
                End If
                Dim saveDlg = New DevExpress.XtraEditors.XtraSaveFileDialog With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
                If saveDlg.ShowDialog() = DialogResult.OK Then
                    Dim SheetOptions As New DevExpress.XtraPrinting.XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}
                    ' RDG_Value "1" selects a data-aware export, and any other value selects
                    ' WYSIWYG. DefaultExportType is a static library setting, so the choice stays
                    ' in effect for later exports anywhere in the process.
                    If SubControl.RDG_Value = "1" Then
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If

                    Grid_List.ExportToXlsx(saveDlg.FileName, SheetOptions)
                    ' The open prompt appears only if the file is actually found after the export.
                    If Check_File_Exists(saveDlg.FileName) Then
                        If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            ' The path is wrapped in quotes, and Process.Start hands it to the
                            ' shell, which opens it with the application registered for the
                            ' extension.
                            Process.Start(ControlChars.Quote & saveDlg.FileName & ControlChars.Quote)
                        End If
                    End If
                End If
            Else
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List itself to a single DOCX file, keeping the grid's row heights. It uses the
    ''' same empty-list check and open prompt as the XLSX export.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If Not GV_List.DataSource Is Nothing Then
                Dim saveDlg = New DevExpress.XtraEditors.XtraSaveFileDialog With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
                If saveDlg.ShowDialog() = DialogResult.OK Then
                    Dim Docx_Options As New DevExpress.XtraPrinting.DocxExportOptions With {.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile, .KeepRowHeight = True}
                    GV_List.ExportToDocx(saveDlg.FileName, Docx_Options)
                    If Check_File_Exists(saveDlg.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start(ControlChars.Quote & saveDlg.FileName & ControlChars.Quote)
                        End If
                    End If
                End If
            Else
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List to PDF with default options. The flow otherwise matches the DOCX export.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If Not GV_List.DataSource Is Nothing Then
                Dim saveDlg = New DevExpress.XtraEditors.XtraSaveFileDialog With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
                If saveDlg.ShowDialog() = DialogResult.OK Then
                    GV_List.ExportToPdf(saveDlg.FileName)
                    If Check_File_Exists(saveDlg.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start(ControlChars.Quote & saveDlg.FileName & ControlChars.Quote)
                        End If
                    End If
                End If
            Else
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' When the customization menu opens over toolbar item links, hides the "Customize Quick Access
    ''' Toolbar" entry. The entry is matched by the active localizer's caption, so the match follows
    ''' whatever language the bar localizer supplies.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Menus opened over any other part of the ribbon are left unchanged.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.ToolbarItemLinks Then
                For Each barItemLink As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    barItemLink.Visible = (barItemLink.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.CustomizeQuickAccessToolbar))
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "GV_List"

    ''' <summary>
    ''' In the column customization form, paints a band header with the band's own header back
    ''' colour when one is set. AllowColoring lets the painter use that background instead of the
    ''' skin's.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso ((e.Band IsNot Nothing) And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the same colouring as the band headers to column headers listed in the customization
    ''' form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso ((e.Column IsNot Nothing) And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Replaces the row context menu with clipboard commands and trims two entries from the column
    ''' header menu.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)
        Try
            If e.MenuType = GridMenuType.Row Then
                ' The custom menu is built only over a data cell: a column must be hit and the row
                ' handle must be zero or above, which excludes group rows and the new-item row,
                ' since those have negative handles.
                If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                    DirectCast(e.Menu, DXSubMenuItem).Items.Clear()

                    ' The check item is created from Copy_Headers_Enabled, so the header choice
                    ' carries over each time the menu is rebuilt.
                    DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                    DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                    DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                End If
            End If
            If e.MenuType = GridMenuType.Column Then
                ' The Best Fit and find panel entries are removed only for a view named
                ' "View_Main". Column menus of other views keep their full item list.
                Select Case View.Name.ToString()
                    Case "View_Main"
                        DirectCast(e.Menu, DevExpress.XtraGrid.Menu.ViewMenu).Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFit)
                        DirectCast(e.Menu, DevExpress.XtraGrid.Menu.ViewMenu).Remove(DevExpress.XtraGrid.Localization.GridStringId.FindPanelDescription)
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Styles the column customization window and sets its caption each time it opens.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Redraws the view footer cells of the listed fields with a 1-pixel blue frame around a fill
    ''' in the column's header colour, with bold text on top.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            ' Hidden columns and fields missing from the list keep the standard footer drawing.
            If e.Column.Visible = False Then Exit Sub

            Dim ColumnNames As String() = {"Επωνυμία", "Τζίρος (Σύνολο)", "Τζίρος (Ετήσιος)", "Year1", "Year2", "Year3", "Year4", "Year5", "Year6", "Υπόλοιπο"}
            If ColumnNames.Contains(e.Column.FieldName) = False Then Exit Sub

            ' The default drawing runs first and is then painted over by the fills below.
            e.DefaultDraw()

            ' Get the bounds for the rectangle.
            Dim r As Rectangle = e.Bounds

            ' Shrinking the bounds by one pixel on each side leaves the blue frame visible. For
            ' example, a 100x20 cell at (0,0) becomes a 98x18 rectangle at (1,1).
            r.Inflate(-1, -1)

            ' The bold Tahoma font is created per cell and disposed once the text is drawn.
            Dim FntBold As New Font("Tahoma", 10, FontStyle.Bold)

            ' Fill the cell border, then the inner rectangle with the header color.
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)

            e.Appearance.Font = FntBold

            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            FntBold.Dispose()

            ' Handled stops the grid from painting its own footer over the custom one.
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws the group row footer cells of the listed fields the same way as the view footer, but
    ''' with a red frame in place of the blue one.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            ' Hidden columns and unlisted fields keep the standard drawing.
            If e.Column.Visible = False Then Exit Sub

            Dim ColumnNames As String() = {"Επωνυμία", "Τζίρος (Σύνολο)", "Τζίρος (Ετήσιος)", "Year1", "Year2", "Year3", "Year4", "Year5", "Year6", "Υπόλοιπο"}
            If ColumnNames.Contains(e.Column.FieldName) = False Then Exit Sub

            e.DefaultDraw()

            ' Get the bounds for the rectangle.
            Dim r As Rectangle = e.Bounds

            ' The one-pixel inset leaves the red fill showing only as a frame.
            r.Inflate(-1, -1)

            Dim FntBold As New Font("Tahoma", 10, FontStyle.Bold)

            ' Fill the cell border, then the inner rectangle with the header color.
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)

            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)
            e.Appearance.Font = FntBold

            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            FntBold.Dispose()

            ' Handled keeps the grid's default group footer from being drawn over this one.
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the visible Ποσό column is styled. Other cells keep their normal appearance.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Dim ColumnNames As String() = {"Ποσό"}
        If e.Column.Visible = True AndAlso ColumnNames.Contains(e.Column.FieldName) Then

            Select Case e.Column.FieldName

                Case "Ποσό"

                    ' Highlights the amount in red when it is below the balance of the same row.
                    ' A row with an empty Ποσό or Υπόλοιπο is left uncoloured.
                    Dim Poso = GV_List.GetRowCellValue(e.RowHandle, "Ποσό"), Ypoloipo = GV_List.GetRowCellValue(e.RowHandle, "Υπόλοιπο")
                    ' Both values are converted to Double before comparing. Ποσό 80 against
                    ' Υπόλοιπο 100 turns red, while 100 against 100 does not, because the
                    ' comparison is strict.
                    If Not IsDBNull(Poso) AndAlso Not IsDBNull(Ypoloipo) AndAlso CType(Poso, Double) < CType(Ypoloipo, Double) Then
                        e.Appearance.BackColor = Color.Red
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Keeps the Copy_Headers_Enabled field and the grid's CopyColumnHeaders option in step. The
    ''' next menu build reads the field, and the next copy reads the option.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        If (TryCast(sender, DXMenuCheckItem).Checked = True) Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If

    End Sub

    ''' <summary>
    ''' Copies the selection of whichever view has focus, which may be a child view rather than
    ''' GV_List. The clipboard mode is set just before copying, and it stays set on that view
    ''' afterwards.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            View.CopyToClipboard()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the plain-text copy but uses Formatted mode, so display formatting goes to the
    ''' clipboard as well.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View.CopyToClipboard()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enables the two spin editors only while Chk_Top10 is checked.
    ''' </summary>
    Private Sub Chk_Top10_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Top10.CheckedChanged
        Spin_Top10_Count.Enabled = Chk_Top10.Checked
        Spin_Top10_Years.Enabled = Chk_Top10.Checked
    End Sub

    ''' <summary>
    ''' Opens Kartela_pelath modally, with its Combo_Epwnymia set to the Κωδ. value of the focused
    ''' row.
    ''' </summary>
    Private Sub Grid_Kartela_ButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Kartela_pelath.Combo_Epwnymia.EditValue = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")
        Kartela_pelath.ShowDialog()
    End Sub

#End Region

#Region "Form"

    ''' <summary>
    ''' Before closing, clears the find and row-filter toggles and saves each view's layout through
    ''' Save_Grid_Layout, keyed by the form name and the view name.
    ''' </summary>
    Private Overloads Sub Tziros_Promhtheytwn_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' A view that is not a BandedGridView gives Nothing from TryCast. The resulting exception
        ' is swallowed per view, so the remaining views are still saved.
        For Each BndView As Object In Grid_List.ViewCollection
            Try
                Dim MS As New MemoryStream
                ' ToArray hands over only the bytes written, not the stream's whole internal buffer.
                TryCast(BndView, BandedGridView).SaveLayoutToStream(MS)
                Save_Grid_Layout(Me.Name, TryCast(BndView, BandedGridView).Name, MS.ToArray())
            Catch ex As Exception

            End Try
        Next

        ' The form disposes itself once all layouts have been written.
        Me.Dispose()

    End Sub

#End Region

    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

    End Class

End Class
