' Event handlers for a DevExpress form with a ribbon and two grid views, GV_List and
' GV_Ananewseis. The rename handler writes a new name for the selected row filter to a MySQL
' table, reloads the filter lookup and reselects the same key. The three export handlers check
' that GV_List has data, ask for a target file, write it, and offer to open it. The other handlers
' share code between both views and branch on the view's Name: they colour headers, filter panels
' and footers, trim popup menus, and pick editors per cell. The two footer painters share the one
' Footer_Font instance.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting

Partial Public Class Syndromes_Send_Info
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared across every form instance and every footer paint call, so no font is created or
    ''' disposed per cell.
    ''' </summary>
    Private Shared ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)

    '----------------------------------------------------------

    '----------------------------------------------------------

    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            ' The lookup uses "-1" as its "no filter" value, so that value is rejected just like
            ' an empty selection.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The key is captured before the dialog opens, because Fr_Load_Row_Filters rebuilds
            ' the lookup afterwards.
            Dim _key = LUE_Row_Filter.EditValue.ToString
            Dim InBox_Input As New TextEdit
            Dim InBox As New XtraInputBoxArgs() With {
                    .Caption = "Μετονομασία Φίλτρου",
                    .Prompt = "Νέο Όνομα Φίλτρου:",
                    .Editor = InBox_Input
                }
            ' Index 0 makes the first button the default, so Enter confirms the new name.
            InBox.DefaultButtonIndex = 0
            Dim Response_Value = XtraInputBox.Show(InBox)
            ' Cancelling the input box returns Nothing and writes nothing. An empty confirmed
            ' entry still goes through to the update.
            If Response_Value IsNot Nothing Then
                ' The typed name goes through String_Limit with 50 before it is escaped for the
                ' SQL text.
                Response_Value = String_Limit(Response_Value.ToString, 50)
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Response_Value.ToString) & "' WHERE nr01 = '" & _key & "'")
                Fr_Load_Row_Filters()
                ' Sets the lookup back to the renamed filter's key, as a ULong, once the reloaded
                ' list is in place.
                LUE_Row_Filter.EditValue = CULng(_key)
                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '----------------------------------------------------------

    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLS.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Created even when no dialog is shown. Its RDG_Value then decides the export type as
            ' the control first sets it.
            Dim Export_Settings As New MessageControl
            ' The grid control's Views include the main view, so a count above one means child
            ' views exist. Only then is the user asked how to export, and Cancel stops the export.
            If Grid_List.Views.Count > 1 Then
                Dim LUX As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                LUX.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                Dim dlgResult = XtraDialog.Show(LUX, Export_Settings, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) 'MODULE DIALOG CLICK
                If dlgResult <> DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim SaveFileDialog As DevExpress.XtraEditors.XtraSaveFileDialog = New DevExpress.XtraEditors.XtraSaveFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                }
            If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                '----------------------------------------------
                Dim Xlsx_Export_Options As New XlsxExportOptions With {
                    .SheetName = "Δεδομένα Λίστας"
                }
                ' An RDG_Value of "1" selects a data-aware export, and any other value selects
                ' WYSIWYG. DefaultExportType is a static setting, so it stays in force for later
                ' exports in the process.
                If Export_Settings.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                ' Exports through the grid control rather than GV_List, so the child views are
                ' part of the export.
                Grid_List.ExportToXlsx(SaveFileDialog.FileName, Xlsx_Export_Options)
                ' The open prompt appears only when the file actually exists after the export
                ' call.
                If Check_File_Exists(SaveFileDialog.FileName) = True Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The path is wrapped in quotes so a path with spaces reaches the shell as
                        ' one argument, which opens the file in its associated program.
                        System.Diagnostics.Process.Start(ControlChars.Quote + SaveFileDialog.FileName + ControlChars.Quote)
                    End If
                End If
                '----------------------------------------------
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BTN_Export_DOC_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim SaveFileDialog As DevExpress.XtraEditors.XtraSaveFileDialog = New DevExpress.XtraEditors.XtraSaveFileDialog() With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                }
            If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                '----------------------------------------------
                Dim Docx_Export_Options As New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(SaveFileDialog.FileName, Docx_Export_Options)
                If Check_File_Exists(SaveFileDialog.FileName) = True Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        System.Diagnostics.Process.Start(ControlChars.Quote + SaveFileDialog.FileName + ControlChars.Quote)
                    End If
                End If
                '----------------------------------------------
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim SaveFileDialog As DevExpress.XtraEditors.XtraSaveFileDialog = New DevExpress.XtraEditors.XtraSaveFileDialog() With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                }
            If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                '----------------------------------------------
                GV_List.ExportToPdf(SaveFileDialog.FileName)
                If Check_File_Exists(SaveFileDialog.FileName) = True Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        System.Diagnostics.Process.Start(ControlChars.Quote + SaveFileDialog.FileName + ControlChars.Quote)
                    End If
                End If
                '----------------------------------------------
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Only the status bar's menu is changed. The search entry is matched by its localized
            ' caption, so it is hidden whichever bar localizer is active. Any failure leaves the
            ' menu as it was.
            If e.HitInfo.HitTest = Ribbon.ViewInfo.RibbonHitTest.StatusBar Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    link.Visible = link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.ShowSearchItem)
                Next link
            End If
        Catch ex As Exception
        End Try
    End Sub

    '----------------------------------------------

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader, GV_Ananewseis.CustomDrawBandHeader
        Try
            ' Runs only for headers drawn inside the customization form. A band with an explicit
            ' header colour keeps that colour there, and AllowColoring lets the skin painter apply
            ' it. Bands whose colour is Color.Empty keep the skin's default look.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader, GV_Ananewseis.CustomDrawColumnHeader
        Try
            ' Does for column headers what the band-header handler does for bands, so coloured
            ' columns are still recognisable in the customization form.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel, GV_Ananewseis.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    '----------------------------------------------

    Private Sub GV_List_PopupMenuShowing(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing, GV_Ananewseis.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)
        Try
            ' The menu is replaced only for a right-click on a data cell. Group rows and the
            ' new-item row have negative handles and keep the grid's own menu.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()
                ' The check item shows the current Copy_Headers_Enabled value. Its handler and
                ' both copy handlers live elsewhere in the class.
                e.Menu.Items.Add(New Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf OnHeaders_Enabled_ItemCheck)))
                e.Menu.Items.Add(New Menu.DXMenuItem("Αντιγραφή", New EventHandler(AddressOf OnCopy_PainText_ItemClick), My.Resources.copy_16x16))
                e.Menu.Items.Add(New Menu.DXMenuItem("Αντιγραφή (Formated)", New EventHandler(AddressOf OnCopy_Formated_ItemClick), My.Resources.copy_16x16))
                Select Case View.Name.ToString
                    Case "View_Main"
                    Case "View_Ananewseis"
                End Select
            End If
            ' In both views, the column header menu loses the "is empty" filter item and the paste
            ' fill-down item.
            If e.MenuType = GridMenuType.Column Then
                Select Case View.Name.ToString
                    Case "View_Main"
                        e.Menu.Remove(GridStringId.IsEmptyMenuItem)
                        e.Menu.Remove(GridStringId.KeyboardPasteFillDown)
                    Case "View_Ananewseis"
                        e.Menu.Remove(GridStringId.IsEmptyMenuItem)
                        e.Menu.Remove(GridStringId.KeyboardPasteFillDown)
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm, GV_Ananewseis.ShowCustomizationForm
        Dim View As GridView = TryCast(sender, GridView)
        ' The direct cast throws if the customization form does not derive from XtraForm. There is
        ' no Try here, so the exception would reach the caller.
        Dim CustomizationForm As DevExpress.XtraEditors.XtraForm = DirectCast(View.CustomizationForm, DevExpress.XtraEditors.XtraForm)
        CustomizationForm.BackColor = Color.LightYellow
        CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell, GV_Ananewseis.CustomDrawFooterCell
        Try
            ' Hidden columns and any column outside the view's list of field names keep the grid's
            ' normal footer painting.
            If Not e.Column.Visible Then Exit Sub
            Dim rect As Rectangle
            Select Case TryCast(sender, GridView).Name
                Case "View_Main"
                    If Not New String() {"Κωδ.", "Πρόβλεψη Τιμής Ανανέωσης", "Σύνολο Ανανεώσεων"}.Contains(e.Column.FieldName) Then Exit Sub
                Case "View_Ananewseis"
                    If Not New String() {"Κωδ.", "Σύνολο Αγοράς", "Σύνολο Πώλησης"}.Contains(e.Column.FieldName) Then Exit Sub
            End Select
            ' The default footer is painted first and then overdrawn, and Handled stops the grid
            ' from painting the cell again.
            e.DefaultDraw()
            rect = e.Bounds
            ' Shrinking by one pixel on each side turns a 100x20 cell into 98x18 at offset (1,1).
            ' The blue fill of the full bounds therefore stays visible as a one-pixel border
            ' around the header-coloured inner area.
            rect.Inflate(-1, -1)
            Dim font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Using brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(brush, rect)
            End Using
            ' The summary text is drawn in the shared bold font inside the inner rectangle, on top
            ' of the column's header back colour.
            e.Appearance.Font = font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints group (row) footers the same way as the total footer, with the same field-name lists
    ''' per view. Only the border colour differs, red instead of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell, GV_Ananewseis.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            Dim rect As Rectangle
            Select Case TryCast(sender, GridView).Name
                Case "View_Main"
                    If Not New String() {"Κωδ.", "Πρόβλεψη Τιμής Ανανέωσης", "Σύνολο Ανανεώσεων"}.Contains(e.Column.FieldName) Then Exit Sub
                Case "View_Ananewseis"
                    If Not New String() {"Κωδ.", "Σύνολο Αγοράς", "Σύνολο Πώλησης"}.Contains(e.Column.FieldName) Then Exit Sub
            End Select
            e.DefaultDraw()
            rect = e.Bounds
            rect.Inflate(-1, -1)
            Dim font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            Using brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(brush, rect)
            End Using
            e.Appearance.Font = font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub GV_Ananewseis_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles GV_Ananewseis.CustomRowCellEdit
        Try
            ' Only the column named in the array gets a per-row editor. Every other column keeps
            ' its default editor.
            If Not New String() {"Τύπος Ανανέωσης"}.Contains(e.Column.FieldName) Then Exit Sub
            ' The new-item row is skipped and keeps the column's own editor. Null values and any
            ' text other than the three listed values also leave the editor unchanged.
            If e.RowHandle <> GridControl.NewItemRowHandle Then
                If e.CellValue IsNot Nothing Then
                    ' Each of the three values maps to its own repository item, so cells in the
                    ' same column can behave differently row by row.
                    Select Case e.CellValue.ToString
                        Case "Ανανέωση"
                            e.RepositoryItem = TextEdit_Ananewsh
                        Case "Επέκταση"
                            e.RepositoryItem = TextEdit_Epektash
                        Case "Πίστωση"
                            e.RepositoryItem = TextEdit_Pistwsh
                    End Select
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    '----------------------------------------------

End Class
