' Partial form code for the payroll list. It renames a saved row filter, exports the grid to XLSX,
' DOCX or PDF, and tunes the grid's ribbon menu, popup menus, header, footer and cell painting.
' Each export handler follows the same path: reject an unbound list, ask for a file name, export,
' confirm the file exists, then offer to open it. Shared state includes the Copy_Headers_Enabled
' flag behind the popup check item and the process-wide DevExpress DefaultExportType that the XLSX
' export sets. Most grid event handlers end in an empty Catch, so a failure there quietly leaves
' the default look or menu in place.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Data.OleDb
Imports DevExpress.Data.Export
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports System.Runtime
Imports DevExpress.Spreadsheet.Model
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting

Partial Public Class Misthodosia
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Custom Filters "


    ''' <summary>
    ''' Renames the filter selected in LUE_Row_Filter, stores the new name in the database, then
    ''' reloads the filter list and selects the same filter again.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            ' An EditValue of "-1" is treated the same as no selection, so that entry can never be
            ' renamed.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Selected_Filter_Item_Value As String
            ' The key is captured before the input box opens, so the update and the later
            ' reselection both use the filter chosen at the time of the click.
            Selected_Filter_Item_Value = LUE_Row_Filter.EditValue.ToString

            Dim TextEditor As New TextEdit
            Dim Box_Args As New XtraInputBoxArgs()
            Box_Args.Caption = "Μετονομασία Φίλτρου"
            Box_Args.Prompt = "Νέο Όνομα Φίλτρου:"
            Box_Args.Editor = TextEditor
            Box_Args.DefaultButtonIndex = 0

            Dim RetVal As Object
            RetVal = XtraInputBox.Show(Box_Args)
            ' XtraInputBox.Show returns Nothing when the box is cancelled, so the database and the
            ' list stay untouched.
            If RetVal Is Nothing = False Then
                ' The new name goes through String_Limit with a limit of 50 before it is written.
                RetVal = String_Limit(RetVal.ToString, 50)
                ' The name is escaped with MySqlHelper.EscapeString before it is placed inside the
                ' quoted SQL literal. The key is matched against the nr01 column.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(RetVal.ToString) + "' WHERE nr01 = '" + Selected_Filter_Item_Value + "'")
                ' The list is reloaded before the selection is restored, so the selection applies
                ' to the refreshed rows that carry the new name.
                Fr_Load_Row_Filters()
                'Set Selected Value
                LUE_Row_Filter.EditValue = CType(Selected_Filter_Item_Value, System.UInt64)
                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' The inner exception's full ToString, including its stack, is appended to the message
            ' when one exists.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


#Region " Export XLSX / DOCX / PDF - Events & Functions "

#Region " EXPORT Events "

    ''' <summary>
    ''' Exports the whole grid control, including any detail views, to an XLSX file. When the grid
    ''' holds more than one view, the user first chooses how the file is produced.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            ' A grid with no data source is reported as an empty list, and no dialog is opened.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The control is created even for single-view grids, because RDG_Value is read later.
            ' In that case its default value decides the export type.
            Dim Message_Control As New MessageControl

            'Show Message Only for Multi Grids
            If Grid_List.Views.Count > 1 Then
                Dim lookandfeel As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                lookandfeel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                ' Any result other than OK from the child-list prompt cancels the export before
                ' the save dialog opens.
                If XtraDialog.Show(lookandfeel, Message_Control, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Exit Sub
                End If
            End If

            'EXPORT DIALOG BOX
            Dim SaveFileDialog1 As New XtraSaveFileDialog With
            {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            'DISPLAY DIALOG BOX AND EXPORT DATA
            Dim DialogBox_Result As DialogResult = SaveFileDialog1.ShowDialog()
            ' The export runs whenever a file was chosen; the option picked in the dialog only sets
            ' the export mode below.
            If DialogBox_Result = DialogResult.OK Then

                'xlsxOptions - Sheet Name
                Dim options As New DevExpress.XtraPrinting.XlsxExportOptions With
                 {
                    .SheetName = "Δεδομένα Λίστας"
                }
                ' PrintDetails makes the export include the child rows of master rows, not only
                ' the main level.
                GV_List.OptionsPrint.PrintDetails = True
                ' RDG_Value "1" selects DataAware export and any other value selects WYSIWYG.
                ' DefaultExportType is a global setting, so the choice also stays in force for
                ' later exports in the same process.
                If Message_Control.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' The export is called on Grid_List, the control, rather than on GV_List, so the
                ' detail views are exported along with the main view.
                Grid_List.ExportToXlsx(SaveFileDialog1.FileName, options)

                'Check if File Exists
                If Check_File_Exists(SaveFileDialog1.FileName) Then
                    ' The open prompt appears only when Check_File_Exists confirms the file was
                    ' written.
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." + vbCrLf +
                        "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo,
                        MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in quotes so a name with spaces reaches the shell as
                        ' one argument. The file opens in the application the shell associates
                        ' with it.
                        Diagnostics.Process.Start(ControlChars.Quote + SaveFileDialog1.FileName + ControlChars.Quote)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure while building, exporting or opening the file lands here as a warning,
            ' not as an error icon.
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." + vbCrLf +
                                vbCrLf + "Σφάλμα: " + ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports only GV_List to a Word document. Detail views and the XLSX export-type choice are
    ''' not involved.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            'EXPORT DIALOG BOX
            Dim SaveFileDialog1 As New XtraSaveFileDialog With
            {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            'DISPLAY DIALOG BOX AND EXPORT DATA
            Dim DialogBox_Result As DialogResult = SaveFileDialog1.ShowDialog()
            If DialogBox_Result = DialogResult.OK Then
                ' SingleFilePageByPage writes the grid as a paged single document. KeepRowHeight
                ' keeps the row heights shown on screen instead of recalculating them.
                Dim options As New DocxExportOptions() With {
                    .ExportMode = DocxExportMode.SingleFilePageByPage,
                    .KeepRowHeight = True
                }

                GV_List.ExportToDocx(SaveFileDialog1.FileName, options)

                'Check if File Exists
                If Check_File_Exists(SaveFileDialog1.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." + vbCrLf +
                        "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo,
                        MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Diagnostics.Process.Start(ControlChars.Quote + SaveFileDialog1.FileName + ControlChars.Quote)
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." + vbCrLf +
                                vbCrLf + "Σφάλμα: " + ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List to PDF using the library's default PDF options. The flow otherwise matches
    ''' the DOCX handler.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            'EXPORT DIALOG BOX
            Dim SaveFileDialog1 As New XtraSaveFileDialog With
            {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            'DISPLAY DIALOG BOX AND EXPORT DATA
            Dim DialogBox_Result As DialogResult = SaveFileDialog1.ShowDialog()
            If DialogBox_Result = DialogResult.OK Then
                GV_List.ExportToPdf(SaveFileDialog1.FileName)

                'Check if File Exists
                If Check_File_Exists(SaveFileDialog1.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." + vbCrLf +
                        "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo,
                        MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Diagnostics.Process.Start(ControlChars.Quote + SaveFileDialog1.FileName + ControlChars.Quote)
                    End If
                End If

            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." + vbCrLf +
                                vbCrLf + "Σφάλμα: " + ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
        End Try

    End Sub

#End Region


#End Region


#Region " Grid Customization Ribbon & View Options Events "

    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Only the menu raised over a Quick Access Toolbar item is changed.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QatItemLink Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' The caption is compared with the active localizer's "Rename" text, so the
                    ' rename entry is hidden in whatever language is active, while every other
                    ' entry stays visible.
                    link.Visible = If((link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.RenameItem)), True, False)
                Next link
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            ' This applies only when the header is painted inside the customization form. A band
            ' with its own header colour keeps that colour there, and bands with Color.Empty keep
            ' the skin's look.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                ' AllowColoring lets the skin painter honour the assigned BackColor instead of
                ' drawing only skin colours.
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the band handler, but for column headers listed in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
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
    ''' Replaces the row context menu with copy commands. For the main view it adds add, edit and
    ''' delete entries, and it trims the footer summary menu.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)
        Try
            ' A RowHandle above -1 limits the menu to data rows, because group rows and special
            ' rows have negative handles. The click must also be on a column.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                ' The default row menu is replaced entirely with the copy items below.
                e.Menu.Items.Clear()

                ' The check item shows the current Copy_Headers_Enabled value. Its handler is
                ' expected to flip that flag for the copy commands.
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf OnHeaders_Enabled_ItemCheck)))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", New EventHandler(AddressOf OnCopy_PainText_ItemClick), My.Resources.copy_16x16))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", New EventHandler(AddressOf OnCopy_Formated_ItemClick), My.Resources.copy_16x16))

                'Add Extra Rows in Context Menu Strip
                Dim GV_Name As String = View.Name.ToString
                ' The view is told apart by its Name, so detail views that share this handler get
                ' only the copy items.
                If GV_Name = "View_Main" Then
                    e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Προσθήκη Μισθοδοσίας", New EventHandler(AddressOf On_add_GV_List), My.Resources.add_16x16) With {.BeginGroup = True})
                    e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαχείριση Μισθοδοσίας", New EventHandler(AddressOf On_Edit_GV_List), My.Resources.edit_16x16))
                    e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαγραφή Μισθοδοσίας", New EventHandler(AddressOf On_Remove_GV_List), My.Resources.remove_16x16))

                End If
            End If
            'Remove SUM - COUNTS in Main Grid
            If e.MenuType = GridMenuType.Summary Then
                Dim GV_Name As String = View.Name.ToString
                If GV_Name = "View_Main" Then
                    ' In the main view, Sum and Count are removed from the footer menu, so users
                    ' cannot switch those summary types there.
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterSum)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterCount)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' The caption shown is Greek for "Column Management".
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

#End Region


#Region " Custom Draw - RowStyle Events "

    ''' <summary>
    ''' Repaints footer cells of the listed payroll columns with a bold Tahoma 10 font and a
    ''' one-pixel blue frame. Other columns keep their default footer.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If e.Column.Visible = False Then Exit Sub
            ' Matching is by exact FieldName, punctuation included, so renaming a column's field
            ' drops it from this styling.
            If ({"Κωδ.", "Παροχή 1", "Παροχή 2", "Παροχή 3", "Bonus", "Μισθός", "Ι.Κ.Α (Εργαζόμενου)", "Ι.Κ.Α (Εργοδότη)", "Ε.Φ.Κ.Α", "Φ.Μ.Υ", "Σύνολο Παροχών", "Σύνολο Αποδοχών", "Σύνολο Παροχών & Αποδοχών", "Σύνολο Ασφάλισης", "Σύνολο Πληρωμών (Από Εργοδότη)"}.Contains(e.Column.FieldName)) = False Then Exit Sub

            ' The default look is drawn first, then painted over. Handled = True afterwards stops
            ' a second default pass.
            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            ' Shrinking the bounds by one pixel on each side leaves the frame. For example, bounds
            ' of 100×20 at (0,0) become 98×18 at (1,1), and the blue shows only on the outer pixel
            ' ring.
            r.Inflate(-1, -1)
            Using MyFont As New Font("Tahoma", 10, FontStyle.Bold)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)
                e.Appearance.Font = MyFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same framed styling as the total footer to the row (group) footer cells of the
    ''' same column list.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If e.Column.Visible = False Then Exit Sub
            If ({"Κωδ.", "Παροχή 1", "Παροχή 2", "Παροχή 3", "Bonus", "Μισθός", "Ι.Κ.Α (Εργαζόμενου)", "Ι.Κ.Α (Εργοδότη)", "Ε.Φ.Κ.Α", "Φ.Μ.Υ", "Σύνολο Παροχών", "Σύνολο Αποδοχών", "Σύνολο Παροχών & Αποδοχών", "Σύνολο Ασφάλισης", "Σύνολο Πληρωμών (Από Εργοδότη)"}.Contains(e.Column.FieldName)) = False Then Exit Sub

            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Using MyFont As New Font("Tahoma", 10, FontStyle.Bold)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)
                e.Appearance.Font = MyFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives each cell of the "Τύπος" column its own editor, based on the cell's value. Values
    ''' without a matching case keep the column's default editor.
    ''' </summary>
    Private Sub GV_List_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles GV_List.CustomRowCellEdit
        Try
            If {"Τύπος"}.Contains(e.Column.FieldName) = False Then Exit Sub
            ' The editor is swapped only for real rows whose value is not Nothing.
            If e.RowHandle <> GridControl.InvalidRowHandle AndAlso e.CellValue IsNot Nothing Then
                Select Case e.CellValue.ToString
                    Case "Δώρο Χριστουγέννων"
                        e.RepositoryItem = TextEdit_Christmas
                    Case "Δώρο Πάσχα"
                        e.RepositoryItem = TextEdit_Pasxa
                    Case "Επίδομα Αδείας"
                        e.RepositoryItem = TextEdit_Adeia
                    Case "Bonus"
                        e.RepositoryItem = Textedit_Bonus
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Colours the "Τύπος" cell by value: Bisque for the three holiday or leave payments and Plum
    ''' for Bonus. The other two listed columns pass the filter but get no colour here.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            If ({"Τύπος", "Εργαζόμενος", "Πληρωμένο"}.Contains(e.Column.FieldName)) = False Then Exit Sub
            If e.RowHandle <> GridControl.InvalidRowHandle Then
                If e.Column.FieldName = "Τύπος" Then
                    Select Case e.CellValue.ToString
                        Case "Δώρο Χριστουγέννων", "Δώρο Πάσχα", "Επίδομα Αδείας"
                            e.Appearance.BackColor = Color.Bisque
                        Case "Bonus"
                            e.Appearance.BackColor = Color.Plum
                    End Select
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Marks the employee cell with an error icon when the row's "Ενεργός Εργαζόμενος" value is
    ''' "F". The icon's tooltip reads, in Greek, that the employee is inactive.
    ''' </summary>
    Private Sub GV_List_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        Dim Info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridCellInfo
        Try
            If e.Column.Visible = False Then Exit Sub
            If ({"Εργαζόμενος"}.Contains(e.Column.FieldName)) = False Then Exit Sub

            ' The flag is read from a separate column for the same row, so that column must exist
            ' in the data source, even if it is hidden.
            If GV_List.GetRowCellValue(e.RowHandle, "Ενεργός Εργαζόμενος").ToString = "F" Then
                Info = DirectCast(e.Cell, DevExpress.XtraGrid.Views.Grid.ViewInfo.GridCellInfo)
                Info.ViewInfo.ErrorIconText = "Ο Εργαζόμενος είναι ανενεργός."
                Info.ViewInfo.ShowErrorIcon = True
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
