' Lets the user show or hide the grid's find panel and row filtering, save named row filters per
' user and form in the settings table, and export the grid to Excel, Word or PDF. Saved filters
' are loaded into the TMP_DataSet table "Filters", which backs the lookup LUE_Row_Filter. Choosing
' an entry in that lookup applies its stored filter text to GV_List through
' LUE_Row_Filter_EditValueChanged. After each save, update, rename or delete, the handler reloads
' the list with Fr_Load_Row_Filters and, except for delete, selects the affected entry again so
' its filter is reapplied.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraPrinting

Partial Public Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Show_Find & Show Row_Filters"
    ''' <summary>
    ''' Turns the find panel and its Search/Filter mode selector on or off together, so the mode
    ''' choice is visible only while the panel is.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    ' The find text is cleared before the panel is hidden; otherwise a find in
                    ' Filter mode would keep rows hidden with no visible panel to undo it.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged).{vbCrLf}Σφάλμα: {ex.Message} {If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the selector's value to the find panel behaviour: "1" only highlights matches, "2"
    ''' hides rows that do not match. Any other value leaves the current behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString()
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    ''' <summary>
    ''' Shows or hides the saved-filter lookup, the filter menu and the grid's auto filter row as
    ''' one unit.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    ' Hiding clears the grid filter but leaves the lookup selection in place. When
                    ' the panel is shown again, the still-selected saved filter is looked up by
                    ' its key and reapplied.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim selectedRowView As System.Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = selectedRowView("Filter").ToString
                    End If
                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' Removes every column filter, so hidden filter tools never leave the list
                    ' silently filtered.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged).{vbCrLf}Σφάλμα: {ex.Message} {If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region "Row_Filters"
    ''' <summary>
    ''' Rebuilds the lookup's data from the database. The first row has key '-1', the name "[Χωρίς
    ''' Φίλτρο]" and an empty filter. It is followed by the current user's saved filters for this
    ''' form, matched by the form's Name.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim SQL_Add_Filter As String = $"
				SELECT
					'-1' AS `Κωδ.`,
					'[Χωρίς Φίλτρο]' AS `Όνομα Φίλτρου`,
					'' AS `Filter`
				UNION SELECT
					nr01 AS `Κωδ.`,
					name AS `Όνομα Φίλτρου`,
					Value AS `Filter`
				FROM [DEM_DB].m0_settings_layout_filters
				WHERE Type = 'Filter'
				  AND User = '{EscapeSTR(MainForm.Username)}'
				  AND Form_Name = '{Name}'"

            ' The old "Filters" table is removed before the new one is added, because a DataSet
            ' cannot hold two tables with the same name.
            If TMP_DataSet.Tables.Contains("Filters") Then
                TMP_DataSet.Tables.Remove("Filters")
            End If
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SQL_Add_Filter, "Filters"))
            ' The lookup shows the filter name, uses "Κωδ." as its key, and keeps "Filter" as
            ' hidden data. GetDataSourceRowByKeyValue can still read that hidden column.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables.Item("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            ' Populated columns follow the query order (Κωδ., Όνομα Φίλτρου, Filter), so index 1
            ' makes typing in the lookup search by filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' Resetting the selection raises EditValueChanged, which clears the grid filter.
            ' Callers that want an entry selected must set EditValue after this call.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters).{vbCrLf}Σφάλμα: {ex.Message} {If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the chosen saved filter to the grid. With no selection the filter is cleared.
    ''' Choosing the "-1" row applies its empty filter text, which also leaves the list unfiltered.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim selected_Row As System.Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = selected_Row("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged).{vbCrLf}Σφάλμα: {ex.Message} {If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the grid's current filter expression under a name the user types. With no filter set,
    ''' nothing is saved.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim _edit_box As New TextEdit
            Dim _args As XtraInputBoxArgs
            _args = New XtraInputBoxArgs
            _args.Caption = "Νέο Φίλτρο"
            _args.Prompt = "Όνομα Φίλτρου:"
            _args.Editor = _edit_box
            _args.DefaultButtonIndex = 0
            Dim _result As Object
            _result = XtraInputBox.Show(_args)
            ' A Nothing result from the input box means the user gave no name, so nothing is
            ' written.
            If _result IsNot Nothing Then
                ' The name is cut to at most 50 characters before it is stored.
                _result = Mod_Functions.String_Limit(_result.ToString, 50)
                ' The row is written with Type 'Filter' and the current user and form name, which
                ' are the same values Fr_Load_Row_Filters filters on, so the new entry appears
                ' after the reload.
                DATABASE_UPDATE($"INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'{EscapeSTR(MainForm.Username)}', 
'{Name}', 
'Filter', 
'{EscapeSTR(_result.ToString)}', 
'{EscapeSTR(GV_List.ActiveFilterString)}')")
                Fr_Load_Row_Filters()
                ' The insert returns no key, so after the reload the new row is found again by its
                ' display name; of rows with the same name the highest key, the newest, is taken.
                Dim _selected_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), _result)
                ' Selecting the new key raises EditValueChanged, which applies the saved filter
                ' again from the reloaded table.
                LUE_Row_Filter.EditValue = CULng(_selected_Row("Κωδ."))
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick).{vbCrLf}Σφάλμα: {ex.Message} {If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter by its key after the user confirms, naming the filter in
    ''' the confirmation message.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The display name is read from the lookup's data row so the confirmation message
            ' shows what will be removed.
            Dim _selected_Row As System.Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            Dim Del_Name As String = _selected_Row("Όνομα Φίλτρου").ToString
            Dim _result As DialogResult = XtraMessageBox.Show(Me, $"Θέλετε να διαγράψετε το φίλτρο [{Del_Name}] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If _result = DialogResult.Yes Then
                DATABASE_DELETE($"DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '{LUE_Row_Filter.EditValue.ToString}'")
                ' The grid filter is cleared and the list reloaded. The reload also resets the
                ' lookup to no selection, so the deleted entry cannot stay selected.
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick).{vbCrLf}Σφάλμα: {ex.Message} {If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the stored expression of the selected saved filter with the grid's current
    ''' filter. The "-1" entry is refused because it has no row in the table.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is kept as text before the reload, because Fr_Load_Row_Filters sets
            ' EditValue to Nothing.
            Dim _selended_Row_ID As String = LUE_Row_Filter.EditValue.ToString
            DATABASE_UPDATE($"UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '{EscapeSTR(GV_List.ActiveFilterString)}' WHERE nr01 = '{_selended_Row_ID}'")
            Fr_Load_Row_Filters()
            ' The key is converted back with CULng to reselect the same entry. For example, id
            ' "12" becomes 12, which reapplies the just-saved expression to the grid.
            LUE_Row_Filter.EditValue = CULng(_selended_Row_ID)
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick).{vbCrLf}Σφάλμα: {ex.Message} {If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Changes the stored name of the selected saved filter, refusing the "-1" entry like the
    ''' update handler does.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim _selended_Row_ID As String = LUE_Row_Filter.EditValue.ToString

            Dim _edit_box As New TextEdit
            Dim _args As XtraInputBoxArgs
            _args = New XtraInputBoxArgs
            _args.Caption = "Μετονομασία Φίλτρου"
            _args.Prompt = "Νέο Όνομα Φίλτρου:"
            _args.Editor = _edit_box
            _args.DefaultButtonIndex = 0
            Dim _result As Object = XtraInputBox.Show(_args)
            If _result IsNot Nothing Then
                ' The new name is limited to 50 characters, the same limit used when saving.
                _result = Mod_Functions.String_Limit(_result.ToString, 50)
                DATABASE_UPDATE($"UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '{EscapeSTR(_result.ToString)}' WHERE nr01 = '{_selended_Row_ID}'")
                Fr_Load_Row_Filters()
                ' The entry is reselected by its kept key after the reload, so the renamed filter
                ' stays active in the grid.
                LUE_Row_Filter.EditValue = CULng(_selended_Row_ID)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region "EXPORT"
    ''' <summary>
    ''' Exports the whole grid control to an .xlsx file, then offers to open it once the file
    ''' exists.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            ' A grid with no data source has nothing to export, so the handler stops here.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim MsgBox As New MessageControl
            ' The choice dialog appears only when the grid holds more than one view. Cancelling it
            ' ends the export before any file dialog opens.
            If Grid_List.Views.Count > 1 Then
                Dim Skin As New UserLookAndFeel(Me)
                Skin.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                If XtraDialog.Show(Skin, MsgBox, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then Exit Sub
            End If
            Dim save_File As New XtraSaveFileDialog
            save_File.Filter = "Excel Documents (.xlsx)|*.xlsx"
            save_File.Title = "Αποθήκευση Αρχείου"
            save_File.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If save_File.ShowDialog() = DialogResult.OK Then
                Dim options As New XlsxExportOptions
                options.SheetName = "Δεδομένα Λίστας"
                ' A value of "1" from the dialog's option picks data-aware export; any other value
                ' picks WYSIWYG. ExportSettings.DefaultExportType is a shared setting, so the
                ' choice also applies to later exports in the application.
                If MsgBox.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                ' The grid control is exported rather than GV_List, so the file follows the export
                ' type chosen above.
                Grid_List.ExportToXlsx(save_File.FileName, options)
                ' The open prompt is shown only when the file really exists after the export.
                If Mod_Functions.Check_File_Exists(save_File.FileName) AndAlso XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The path is wrapped in quotes so a name with spaces is passed as a single
                    ' path and opened with its associated program.
                    Process.Start($"""{save_File.FileName}""")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the main view GV_List to one Word file, keeping row heights as shown on screen, then
    ''' offers to open it.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim save_File As New XtraSaveFileDialog
            save_File.Filter = "Word Documents (.docx)|*.docx"
            save_File.Title = "Αποθήκευση Αρχείου"
            save_File.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If save_File.ShowDialog() = DialogResult.OK Then
                ' SingleFile mode writes one continuous document instead of one split by pages,
                ' and KeepRowHeight keeps each row's on-screen height.
                Dim options = New DocxExportOptions() With {
                    .ExportMode = DocxExportMode.SingleFile,
                    .KeepRowHeight = True
                }
                GV_List.ExportToDocx(save_File.FileName, options)
                If Mod_Functions.Check_File_Exists(save_File.FileName) AndAlso XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start($"""{save_File.FileName}""")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the main view GV_List to PDF with the default options, then offers to open the file
    ''' if it was created.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim save_File As New XtraSaveFileDialog
            save_File.Filter = "PDF Documents (.pdf)|*.pdf"
            save_File.Title = "Αποθήκευση Αρχείου"
            save_File.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If save_File.ShowDialog() = DialogResult.OK Then
                ' No export options are passed here, so the PDF uses the grid's default print
                ' layout.
                GV_List.ExportToPdf(save_File.FileName)
                If Mod_Functions.Check_File_Exists(save_File.FileName) AndAlso XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start($"""{save_File.FileName}""")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region
End Class
