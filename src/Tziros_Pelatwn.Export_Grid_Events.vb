' Handles the ribbon and grid events of the customer turnover form. It renames saved row filters,
' exports the list to XLSX, DOCX or PDF, and custom-paints headers, footers and cells. It replaces
' the row context menu with clipboard commands and saves every grid layout when the form closes.
' Handlers share the Copy_Headers_Enabled field, which the row menu reads and the header check
' item writes. Export and copy work on different targets: XLSX exports Grid_List with all its
' views, DOCX and PDF export GV_List, and the copy commands use whichever view has focus.
Imports System.IO
Imports DevExpress.Spreadsheet
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraPrinting
Imports System.ComponentModel.DataAnnotations
Imports DevExpress.Utils.About
Imports DevExpress
Imports DevExpress.Utils
Imports System.ComponentModel
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Layout
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.Pdf
Imports DevExpress.Office.DocumentFormat.OpenXml
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.Office

Partial Public Class Tziros_Pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Local Events Handlers (Don't Let raise from Designer)"
    ''' <summary>
    ''' Renames the filter selected in LUE_Row_Filter by updating its Name in
    ''' m0_settings_layout_filters. It then reloads the filter list and selects the same filter
    ''' again.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            ' An EditValue of "-1" counts the same as no selection, so it stops here before any
            ' prompt appears.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The id is captured before the reload below, because reloading the lookup can change
            ' its EditValue.
            Dim Filter_id As String = LUE_Row_Filter.EditValue.ToString()

            Dim TE As New TextEdit
            Dim xInputBoxArgs As New XtraInputBoxArgs With {
               .Caption = "Μετονομασία Φίλτρου",
               .Prompt = "Νέο Όνομα Φίλτρου:",
               .Editor = TE,
               .DefaultButtonIndex = 0
            }

            ' XtraInputBox returns Nothing when the dialog is dismissed, and in that case nothing
            ' is written.
            Dim Result = XtraInputBox.Show(xInputBoxArgs)

            If Result IsNot Nothing Then
                ' Result is passed through String_Limit with a limit of 50 before it is stored.
                Result = String_Limit(Result.ToString(), 50)

                ' Both the new name and the id are escaped with MySqlHelper.EscapeString because
                ' they are placed inside quoted literals in the SQL text.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Result.ToString()) & "' WHERE nr01 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Filter_id) & "'")
                Fr_Load_Row_Filters()
                ' The id is converted back to ULong to match the lookup's value type. A
                ' non-numeric id throws here, after the update has already run, and lands in the
                ' Catch.
                LUE_Row_Filter.EditValue = CULng(Filter_id)

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.",
                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports Grid_List to an .xlsx file the user picks. When detail views exist, it first asks
    ''' through a MessageControl dialog and takes the export mode from that control.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try

            ' A Nothing DataSource means there is nothing to export, so the user is told and the
            ' handler ends.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.",
                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                Exit Sub
            End If

            ' MC is created even when the dialog below is not shown, because RDG_Value is read
            ' later in either case. Without the dialog it keeps whatever value the control starts
            ' with.
            Dim MC As New MessageControl
            ' More than one view in Grid_List means detail lists have been created, so the user
            ' must confirm with OK; any other answer cancels the export.
            If Grid_List.Views.Count > 1 Then

                ' The dialog gets its own look-and-feel object set to the Bezier skin, so the
                ' form's own skin is left as it is.
                Dim LF As New UserLookAndFeel(Me)
                LF.SetSkinStyle(SkinStyle.Bezier)

                Dim Answer = XtraDialog.Show(LF, MC, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)

                If Answer <> DialogResult.OK Then Exit Sub

            End If


            Dim SFD As New XtraSaveFileDialog With {
              .Filter = "Excel Documents (.xlsx)|*.xlsx",
              .Title = "Αποθήκευση Αρχείου",
              .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }


            If SFD.ShowDialog() = DialogResult.OK Then

                Dim Xls_Options As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                ' An RDG_Value of "1" picks the data-aware export, and any other value picks
                ' WYSIWYG. DefaultExportType is a process-wide static setting, so the choice also
                ' applies to later exports that do not set it again.
                If MC.RDG_Value = "1" Then
                    Export.ExportSettings.DefaultExportType = Export.ExportType.DataAware
                Else
                    Export.ExportSettings.DefaultExportType = Export.ExportType.WYSIWYG
                End If

                ' The whole GridControl is exported rather than GV_List, so detail views are part
                ' of what the export mode applies to.
                Grid_List.ExportToXlsx(SFD.FileName, Xls_Options)

                ' The file's existence is checked before offering to open it, so a failed write
                ' never leads to an open prompt.
                If Check_File_Exists(SFD.FileName) Then

                    Dim Result1 = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If Result1 = DialogResult.Yes Then
                        ' The path is wrapped in double quotes so a path containing spaces is
                        ' passed as a single argument. The shell then opens it with the app
                        ' registered for .xlsx.
                        System.Diagnostics.Process.Start(Chr(34) & SFD.FileName & Chr(34)) ' Open File
                    End If

                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List to a .docx file the user picks, then offers to open it. The empty-list and
    ''' success steps match the XLSX export.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.",
                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SFD As New XtraSaveFileDialog With {
              .Filter = "Word Documents (.docx)|*.docx",
              .Title = "Αποθήκευση Αρχείου",
              .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            If SFD.ShowDialog() = DialogResult.OK Then

                ' SingleFile mode writes the whole list into one continuous document.
                ' KeepRowHeight keeps row heights as they are in the grid.
                Dim docxOptions As New DocxExportOptions With {
                  .ExportMode = DocxExportMode.SingleFile,
                  .KeepRowHeight = True
                }

                ' Only GV_List is exported here, not the other views of Grid_List.
                GV_List.ExportToDocx(SFD.FileName, docxOptions)


                If Check_File_Exists(SFD.FileName) Then

                    Dim Result1 = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If Result1 = DialogResult.Yes Then
                        System.Diagnostics.Process.Start(Chr(34) & SFD.FileName & Chr(34)) ' Open File
                    End If

                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List to a .pdf file with the default PDF options, following the same check, save
    ''' and open steps as the DOCX export.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.",
                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SFD As New XtraSaveFileDialog With {
              .Filter = "PDF Documents (.pdf)|*.pdf",
              .Title = "Αποθήκευση Αρχείου",
              .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            If SFD.ShowDialog() = DialogResult.OK Then

                GV_List.ExportToPdf(SFD.FileName)

                If Check_File_Exists(SFD.FileName) Then

                    Dim Result1 = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If Result1 = DialogResult.Yes Then
                        System.Diagnostics.Process.Start(Chr(34) & SFD.FileName & Chr(34)) ' Open File
                    End If

                End If


            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the "customize" entry from the Quick Access Toolbar's right-click menu and leaves
    ''' every other entry visible.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try

            If e.HitInfo.HitTest = RibbonHitTest.QAT Then
                For Each item As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' The item is matched by its caption against the bar localizer's string, so
                    ' the match still works when a different UI language is active.
                    item.Visible = (item.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.QuickToolbarCustomizeButton))
                Next item
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Only inside the column customization form, band headers that have an explicit header
    ''' BackColor are painted in that colour, so they look as they do in the grid. Exceptions are
    ''' swallowed so that painting falls back to the default.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader

        Try
            ' AllowColoring must be set, otherwise the skin ignores the BackColor assigned just
            ' above.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Does the same as the band header handler above, but for column headers shown in the
    ''' customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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
    ''' Replaces the row context menu with a headers toggle and two copy commands, and removes the
    ''' sort items from the column menu of the view named View_Main.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)
        Try

            ' The menu is replaced only over a real data cell. A RowHandle of -1 or lower belongs
            ' to group or special rows, which keep their default menu.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                e.Menu.Items.Clear()
                ' The check item starts from Copy_Headers_Enabled, so the toggle shows the last
                ' choice each time the menu opens.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

            End If


            If e.MenuType = GridMenuType.Column Then
                ' View comes from a TryCast of sender. If sender is not a GridView, View is
                ' Nothing, this line throws, and the empty Catch leaves the menu as it is.
                Dim View_Name = View.Name.ToString()

                If View_Name = "View_Main" Then
                    e.Menu.Remove(GridStringId.MenuColumnSortDescending) 'Remove column sort option > descending
                    e.Menu.Remove(GridStringId.MenuColumnSortAscending) 'Remove column sort option > Ascending

                End If

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the colour and caption of the column customization form each time it is shown.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(ByVal sender As Object, ByVal e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Repaints total footer cells for the listed columns: a 1-pixel blue frame around a fill in
    ''' the column's header colour, with the footer text in bold Tahoma 10.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell

        Try

            If e.Column.Visible = False Then Exit Sub

            Dim Years As String() = {"Επωνυμία", "Τζίρος (Σύνολο)", "Τζίρος (Ετήσιος)", "Year1", "Year2", "Year3", "Year4", "Year5", "Year6", "Υπόλοιπο"}

            ' Columns outside this list, and hidden columns, keep the grid's default footer.
            If Years.Contains(e.Column.FieldName) = False Then Exit Sub

            e.DefaultDraw()
            Dim bounds = e.Bounds
            ' Inflate(-1, -1) shrinks the rectangle by one pixel on each side. For example, a
            ' 100×20 cell gives a 98×18 inner area, so the blue fill around it remains as a
            ' 1-pixel border.
            bounds.Inflate(-1, -1)

            ' The font is created and disposed on every paint call, so no GDI handle is held
            ' between calls.
            Dim Font1 As New Font("Tahoma", 10, FontStyle.Bold)
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), bounds)
            e.Appearance.Font = Font1
            e.Appearance.DrawString(e.Cache, (TryCast(e.Info, FooterCellInfoArgs).DisplayText), bounds)
            Font1.Dispose()

            ' Handled stops the grid from painting over the custom drawing afterwards.
            e.Handled = True

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Paints group footer cells the same way as the total footer above, but with a red frame
    ''' instead of blue, so the two kinds of footer can be told apart.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try

            If e.Column.Visible = False Then Exit Sub

            Dim Years As String() = {"Επωνυμία", "Τζίρος (Σύνολο)", "Τζίρος (Ετήσιος)", "Year1", "Year2", "Year3", "Year4", "Year5", "Year6", "Υπόλοιπο"}

            If Years.Contains(e.Column.FieldName) = False Then Exit Sub

            e.DefaultDraw()
            Dim bounds = e.Bounds
            bounds.Inflate(-1, -1)

            Dim Font1 As New Font("Tahoma", 10, FontStyle.Bold)
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), bounds)
            e.Appearance.Font = Font1
            e.Appearance.DrawString(e.Cache, (TryCast(e.Info, FooterCellInfoArgs).DisplayText), bounds)
            Font1.Dispose()

            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle

        ' Hidden columns, and every column other than Ποσό, exit early before any row values are
        ' read.
        If e.Column.Visible = False Then Exit Sub

        Dim Columns_List As String() = {"Ποσό"}

        If Columns_List.Contains(e.Column.FieldName) = False Then Exit Sub

        Select Case e.Column.FieldName
            Case "Ποσό"
                ' A Ποσό cell is shown red when it is lower than the same row's Υπόλοιπο.
                ' A row with an empty Ποσό or Υπόλοιπο is left uncoloured.
                Dim Poso = GV_List.GetRowCellValue(e.RowHandle, "Ποσό"), Ypoloipo = GV_List.GetRowCellValue(e.RowHandle, "Υπόλοιπο")
                If Not IsDBNull(Poso) AndAlso Not IsDBNull(Ypoloipo) AndAlso CDbl(Poso) < CDbl(Ypoloipo) Then
                    e.Appearance.BackColor = Color.Red
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Keeps Copy_Headers_Enabled and GV_List's CopyColumnHeaders option in step. The row menu
    ''' reads the field the next time it opens.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)

        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
            Exit Sub
        End If

        Copy_Headers_Enabled = False
        GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

    End Sub

    ''' <summary>
    ''' Copies the selection of the focused view as plain text. If a detail view has focus, the copy
    ''' comes from that view, not from GV_List.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' The clipboard mode is set on every call because the formatted copy command changes
            ' the same option on the same view.
            View.OptionsClipboard.ClipboardMode = Export.ClipboardMode.PlainText
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the focused view's selection in formatted mode, which keeps cell appearance, unlike
    ''' the plain-text copy above.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = Export.ClipboardMode.Formatted
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The two spin editors for the top-customers count and years can be used only while Chk_Top10
    ''' is checked.
    ''' </summary>
    Private Sub Chk_Top10_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Top10.CheckedChanged

        Spin_Top10_Count.Enabled = Chk_Top10.Checked
        Spin_Top10_Years.Enabled = Chk_Top10.Checked

    End Sub

    ''' <summary>
    ''' Passes the focused row's Κωδ. value to the Kartela_pelath form's Combo_Epwnymia and opens
    ''' that form modally.
    ''' </summary>
    Private Sub Grid_Kartela_ButtonEdit_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Kartela_pelath.Combo_Epwnymia.EditValue = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")
        Kartela_pelath.ShowDialog()
    End Sub

    Private Sub Tziros_Pelatwn_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Both toggles are cleared before the layouts are captured, so any handlers tied to them
        ' run before the save.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' Each view's layout is serialised to memory and saved under the form's Name and the
        ' view's Name. A view that is not a BandedGridView casts to Nothing, throws, and is
        ' skipped by the per-view Catch, so the other views are still saved.
        For Each grid In Grid_List.ViewCollection
            Try

                Dim mem As New MemoryStream()

                Dim View As BandedGridView = TryCast(grid, BandedGridView)
                View.SaveLayoutToStream(mem)
                Save_Grid_Layout(MyBase.Name, View.Name, mem.ToArray())

            Catch ex As Exception
            End Try
        Next

        ' The form is disposed once every layout has been saved.
        MyBase.Dispose()

    End Sub
#End Region
#Region "Class MessageControl"
    Partial Public Class MessageControl
        Inherits XtraUserControl

    End Class
#End Region
#Region "Sub Functions"

#End Region


End Class
