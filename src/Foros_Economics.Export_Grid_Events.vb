' Handles the ribbon commands and grid events of the Foros_Economics form. Ribbon clicks rename
' the row filter selected in LUE_Row_Filter and export the list to .xlsx, .docx or .pdf. To
' rename, the code writes the new name to the layout-filter table, reloads the filter list and
' selects the same ID again. Each export goes through a save dialog and offers to open the file
' once it exists on disk. The grid handlers shape GV_List: header colours in the column chooser,
' filter-panel colours, a rebuilt row context menu, custom-drawn footers for three fields,
' per-cell back colours, blanked display values, a footer refresh after filtering, and record
' editing on double-click. Several handlers end in an empty Catch, so a failure inside them is
' silent.
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu.DXMenuCheckItem
Imports System.IO


Partial Public Class Foros_Economics
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Ribbon Items Clicks"

    'Μετονομασία Φίλτρου
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            Dim tmp_Filter_ID As String

            ' The rename needs a selected filter. Its ID is kept as text here, the type of the lookup's
            ' key column, and selected again after the list reloads.
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            Else
                tmp_Filter_ID = LUE_Row_Filter.EditValue.ToString
            End If

            ' The input box edits through a plain TextEdit. When it yields Nothing, the update,
            ' the reload and the confirmation are all skipped.
            Dim textEdit As New TextEdit
            Dim xtraInputBoxArgs As New XtraInputBoxArgs
            xtraInputBoxArgs.Caption = "Μετονομασία Φίλτρου"
            xtraInputBoxArgs.Prompt = "Νέο Όνομα Φίλτρου:"
            xtraInputBoxArgs.Editor = textEdit
            xtraInputBoxArgs.DefaultButtonIndex = 0
            Dim obj As Object = XtraInputBox.Show(xtraInputBoxArgs)
            If obj IsNot Nothing Then
                ' The name goes through String_Limit with a limit of 50 before use. An empty entry
                ' is not Nothing, so it is still written.
                obj = Mod_Functions.String_Limit(obj.ToString, 50)
                ' In both the name and the ID, backslashes and single quotes are doubled before
                ' they are spliced into the UPDATE. A name such as it's is then stored as typed
                ' and does not close the string literal early.
                Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & obj.ToString.Replace("\", "\\").Replace("'", "''") & "' WHERE nr01 = '" & tmp_Filter_ID.Replace("\", "\\").Replace("'", "''") & "'")
                Fr_Load_Row_Filters()
                ' This restores the selection after the filter list is reloaded.
                LUE_Row_Filter.EditValue = tmp_Filter_ID
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    'Εγγραφή Δεδομένων στο Excel File (.xlsx)
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try

            ' The check is on the view's data source, not on its row count, so a list that is
            ' bound but empty still goes on to export.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The MessageControl is created even when no detail views exist. In that case the
            ' dialog is never shown, yet frm.RDG_Value still chooses the export type further down.
            Dim frm As New MessageControl
            ' More than one view in Grid_List brings up the dialog hosting frm. Cancel ends the
            ' export before any file dialog appears.
            If Grid_List.Views.Count > 1 Then
                ' A separate look-and-feel object gives only this dialog the Bezier skin and
                ' leaves the form's own skin as it is.
                Dim lnfSkinSetting As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                lnfSkinSetting.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                If DevExpress.XtraEditors.XtraDialog.Show(lnfSkinSetting, frm, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim dlg As XtraSaveFileDialog = New XtraSaveFileDialog() With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If dlg.ShowDialog() = DialogResult.OK Then

                Dim options As New XlsxExportOptions() With {.SheetName = "Δεδομένα Λίστας"}
                ' An RDG_Value of "1" selects data-aware export and any other value selects
                ' WYSIWYG. DefaultExportType is a static DevExpress setting, so the choice also
                ' applies to later exports elsewhere in the application.
                If frm.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' This export runs on the grid control, while the DOCX and PDF handlers call the
                ' view GV_List directly.
                Grid_List.ExportToXlsx(dlg.FileName, options)
                ' The open prompt appears only if the file is found after export. The path is
                ' wrapped in quotes so that spaces in it survive Process.Start.
                If Check_File_Exists(dlg.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start("""" & dlg.FileName & """")
                End If
            End If
        Catch ex As Exception
            ' Export errors, such as a target file held open elsewhere, are shown as a warning and
            ' not rethrown.
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    'Εγγραφή Δεδομένων στο Word File (.docx)
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim dlg As XtraSaveFileDialog = New XtraSaveFileDialog() With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If dlg.ShowDialog() = DialogResult.OK Then

                ' SingleFile writes the whole list as one document, and KeepRowHeight keeps the
                ' grid's row heights in the output.
                Dim options As New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                ' This export uses whatever DefaultExportType is current, which the XLSX handler
                ' may have changed earlier in the session.
                GV_List.ExportToDocx(dlg.FileName, options)
                If Check_File_Exists(dlg.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start("""" & dlg.FileName & """")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    'Εγγραφή Δεδομένων στο PDF File (.pdf)
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim dlg As XtraSaveFileDialog = New XtraSaveFileDialog() With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If dlg.ShowDialog() = DialogResult.OK Then

                ' No options are passed, so the PDF uses the library's default settings.
                GV_List.ExportToPdf(dlg.FileName)
                If Check_File_Exists(dlg.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start("""" & dlg.FileName & """")
                End If

            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try

            ' Only the menu opened on Quick Access Toolbar links is changed. The entry whose
            ' caption equals the localized Add or Remove Buttons text is hidden, and every other
            ' entry stays visible. Comparing against the localizer's string keeps this working
            ' under any UI language.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QuickToolbarItemLinks Then
                For Each item As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    item.Visible = (item.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.AddRemoveButtons))
                Next
            End If

        Catch ex As Exception

        End Try
    End Sub


#End Region


#Region "Grid Events"

    'Χειρισμός Χρωμάτων στη Κεφαλίδα του BandGridView
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            ' Colouring applies only to bands drawn inside the customization form, and headers in
            ' the grid keep default drawing. A band whose header BackColor is Color.Empty has no
            ' colour set and keeps the skin colour.
            If e.Info.CustomizationForm Then
                If e.Band IsNot Nothing Then
                    If e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                        e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                        ' Without AllowColoring the skinned painter ignores the BackColor assigned
                        ' above.
                        e.Info.AllowColoring = True
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub


    'Χειρισμός Χρωμάτων στη Κεφαλίδα του GridView
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            ' The same rule as for band headers, applied here to column headers listed in the
            ' customization form.
            If e.Info.CustomizationForm Then
                If e.Column IsNot Nothing Then
                    If e.Column.AppearanceHeader.BackColor <> Color.Empty Then
                        e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                        e.Info.AllowColoring = True
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub


    'Προσθήκη Mενού Αντιγραφής στο GridView
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        ' View comes from sender so the handler can pick out the main view by Name. If sender is
        ' not a GridView, View is Nothing and the Name lookup throws into the empty Catch.
        Dim View As GridView = TryCast(sender, GridView)
        Try

            ' The menu is rebuilt only for right-clicks on a data cell, after the stock items are
            ' cleared. A handle of -1 or lower marks a group or special row, and a missing column
            ' means the click hit no cell.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()
                ' The check item shows Copy_Headers_Enabled as it is when the menu opens, and
                ' OnHeaders_Enabled_ItemCheck handles the toggle.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
                ' Add, edit and remove entries are appended after a separator only for the view
                ' named View_Main. Other views get just the copy entries.
                Select Case View.Name.ToString
                    Case "View_Main"
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Κίνησης", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Κίνησης", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Κίνησης", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))
                End Select
            End If

            'Αφαίρεση Menu Επιλεγμένων Standard Menu
            If e.MenuType = GridMenuType.Column Then
                ' In View_Main's column header menu, the best-fit, remove and hide entries are
                ' taken out, and the rest of the standard menu stays.
                Select Case View.Name.ToString

                    Case "View_Main"
                        Dim View_Column As ViewMenu = e.Menu
                        View_Column.Remove(GridStringId.MenuColumnBestFitModeColumn)
                        View_Column.Remove(GridStringId.MenuColumnBestFitModeAllColumns)
                        View_Column.Remove(GridStringId.MenuColumnRemoveColumn)
                        View_Column.Remove(GridStringId.MenuColumnCustomizationHide)
                        View_Column.Remove(GridStringId.MenuColumnCustomizationHide1)
                        View_Column.Remove(GridStringId.MenuColumnCustomizationHideMultiselected)

                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub


    '(LAYOUT) Διαχείριση Custom Χρωμάτων στη Χρήση (CUSTOMIZATION FORM)
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' The colour and caption are set each time the column chooser is shown.
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub


#Region "Χειρισμός Footer Αναλυτικής Εμφάνισης"

    ''' <summary>
    ''' One bold font is shared by both footer handlers, so no font is created per painted cell.
    ''' </summary>
    Private Shared ReadOnly Footer_Label_Font As New Font("Tahoma", 10, FontStyle.Bold)

    'Χειρισμός Column Footer Αναλυτικής Εμφάνισης
    Private Sub GV_List_Analytikh_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            ' Only visible footer cells of the three listed fields are painted here. Every other
            ' cell falls through to default drawing.
            If e.Column.Visible = False Then Exit Sub
            If Not {"Κωδ.", "Χρέωση", "Πίστωση"}.Contains(e.Column.FieldName) Then Exit Sub

            ' The standard cell is painted first. Filling the full bounds blue and then the inset
            ' rectangle in the header colour leaves a 1-pixel frame, e.g. bounds of 100×20 keep a
            ' 98×18 inner area. The text is drawn inside that area, and Handled stops a second
            ' default paint.
            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Dim label_font As Font = Footer_Label_Font
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Using header_brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(header_brush, r)
            End Using
            e.Appearance.Font = label_font
            e.Appearance.DrawString(e.Cache, DirectCast(e.Info, DevExpress.Utils.Drawing.FooterCellInfoArgs).DisplayText, r)
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub


    'Χειρισμός Footer Row Footer Αναλυτικής Εμφάνισης
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        ' Group footer cells are drawn the same way as the column footer above, but with a red
        ' frame.
        Try

            If e.Column.Visible = False Then Exit Sub
            If Not {"Κωδ.", "Χρέωση", "Πίστωση"}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Dim label_font As Font = Footer_Label_Font
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            Using header_brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(header_brush, r)
            End Using
            e.Appearance.Font = label_font
            e.Appearance.DrawString(e.Cache, DirectCast(e.Info, DevExpress.Utils.Drawing.FooterCellInfoArgs).DisplayText, r)
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub


#End Region

    'Χειρισμός Χρωμάτων Γραμμών στο GridView
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try

            ' Only three fields are styled. The new-item row is skipped, since its cells hold no
            ' saved values yet.
            If Not {"Τύπος", "Χρέωση", "Προοδευτικό Υπόλοιπο"}.Contains(e.Column.FieldName) Then Exit Sub
            If e.RowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle Then Exit Sub

            Select Case e.Column.FieldName
                Case "Προοδευτικό Υπόλοιπο"
                    ' A zero running balance gets BurlyWood, but the carried-forward check runs
                    ' second and wins. For example, a carried-forward row with balance 0 ends up
                    ' yellow.
                    If CDec(e.CellValue) = 0 Then e.Appearance.BackColor = Color.BurlyWood
                    If GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Τύπος")).ToString = "Υπόλοιπο Από Μεταφορά" Then e.Appearance.BackColor = Color.Yellow
                Case "Τύπος"
                    ' The type cell is coloured by its own text, and types other than the two
                    ' listed keep the default colour.
                    Select Case GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Τύπος")).ToString
                        Case "Υπόλοιπο Από Μεταφορά"
                            e.Appearance.BackColor = Color.Yellow
                        Case "Χρέωση"
                            e.Appearance.BackColor = Color.LightGreen
                    End Select
                Case "Χρέωση"
                    ' Non-zero charges turn green. A value CDec cannot convert throws into the
                    ' empty Catch, which leaves the default colour.
                    If CDec(e.CellValue) <> 0 Then e.Appearance.BackColor = Color.LightGreen
            End Select

        Catch ex As Exception

        End Try
    End Sub


    'Μορφή Cell Display στη Λίστα 
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try

            ' Other columns and Nothing values keep the grid's own text.
            If Not {"Χρέωση", "Πίστωση", "Περίοδος (Από)", "Περίοδος (Έως)"}.Contains(e.Column.FieldName) Or e.Value Is Nothing Then Exit Sub

            Select Case e.Column.FieldName
                Case "Χρέωση", "Πίστωση"
                    ' Only text exactly equal to the literal is blanked, so the result depends on
                    ' how the value converts to a string under the current culture. For example, a
                    ' zero with two decimals under a comma-decimal culture is hidden.
                    If e.Value.ToString = "0,00" Then e.DisplayText = ""
                Case "Περίοδος (Από)", "Περίοδος (Έως)"
                    ' A period date whose dd/MM/yyyy text equals the placeholder literal is shown
                    ' empty.
                    If CDate(e.Value).ToString("dd/MM/yyyy") = "01/01/0100" Then e.DisplayText = ""
            End Select

        Catch ex As Exception

        End Try
    End Sub


    Private Sub GV_List_Analytikh_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GV_List.ColumnFilterChanged
        ' The footer texts are rebuilt on every change to the column filter.
        Fr_Updates_Footer_Texts()
    End Sub


    'Άνοιγμα Record Διπλό Click
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try

            Dim v = TryCast(sender, GridView)
            Dim ea = TryCast(e, DXMouseEventArgs)
            ' The click point is hit-tested, so double-clicks on headers, footers or empty space
            ' do nothing, and only a row or row cell opens the record. If the sender is not a
            ' GridView or the arguments carry no location, the code throws into the empty Catch.
            Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = v.CalcHitInfo(ea.[Location])
            Dim inDataRow As Boolean = hi.InRow OrElse hi.InRowCell
            If inDataRow Then

                Fr_Edit_Record_GV_List()
            End If

        Catch ex As Exception

        End Try
    End Sub


#End Region

End Class
