' Handles the Yphresies form's toolbar commands for searching, row filtering and exporting its
' grids. The find-panel toggle and the find-type selector act on four grid views together. Row
' filters, saved filters and exports act on GV_List or Grid_List only. Saved filters live in
' m0_settings_layout_filters, keyed by user, form name and type 'Filter'. Fr_Load_Row_Filters
' reads them into the "Filters" table of TMP_DataSet, which feeds REP_LUE_Row_Filter. Each save,
' update, rename or delete writes to the database, reloads that list, and then sets
' LUE_Row_Filter.EditValue so that LUE_Row_Filter_EditValueChanged applies the matching filter
' string to GV_List.
Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    ' ----------------------------
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Const Chacked As Boolean = True
        Try
            ' Checking makes the find panel permanently visible on all four views and reveals
            ' Find_Type, so the user can switch between search and filter modes.
            Select Case Chk_Show_Find.Checked
                Case Chacked
                    GV_List.OptionsFind.AlwaysVisible = True
                    GV_Agores.OptionsFind.AlwaysVisible = True
                    GV_Katakermatismenes_Yphresies.OptionsFind.AlwaysVisible = True
                    GV_Yphresies_Ana_Etos.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case Else
                    ' Each view's find text is cleared before its panel is hidden. In filter mode
                    ' that text hides non-matching rows, so hiding the panel without clearing it
                    ' would leave rows missing with no visible cause.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    GV_Agores.FindFilterText = ""
                    GV_Agores.OptionsFind.AlwaysVisible = False
                    GV_Katakermatismenes_Yphresies.FindFilterText = ""
                    GV_Katakermatismenes_Yphresies.OptionsFind.AlwaysVisible = False
                    GV_Yphresies_Ana_Etos.FindFilterText = ""
                    GV_Yphresies_Ana_Etos.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never       'Hide Find Options
            End Select
        Catch ex As Exception
            ' The message names this handler and appends the inner exception's full text when
            ' there is one. The error is not rethrown, so the check box keeps its new state even
            ' if only some views were changed.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message _
                                                           & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        ' The selector's value is compared as text. "1" puts every find panel in Search mode,
        ' which highlights matches but keeps all rows. "2" puts them in Filter mode, which hides
        ' rows that do not match. Any other value leaves the current behavior unchanged.
        Select Case Find_Type.EditValue.ToString
            Case "1"                ' Search Panel
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                GV_Agores.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                GV_Katakermatismenes_Yphresies.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                GV_Yphresies_Ana_Etos.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
            Case "2"                ' Filter View
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
                GV_Agores.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
                GV_Katakermatismenes_Yphresies.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
                GV_Yphresies_Ana_Etos.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        End Select
    End Sub
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Const Chacked As Boolean = True
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case Chacked
                    ' The saved-filter lookup and the filter menu are shown only while row
                    ' filtering is switched on.
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' Switching filtering back on restores the filter string of the saved filter
                    ' that is still selected, looked up by key in the lookup's data source. With
                    ' no selection, no saved filter is applied.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim rowView As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = rowView("Filter").ToString()
                    End If
                Case Else
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

                    ' Switching off removes the auto-filter row and the user's ability to filter,
                    ' and ClearColumnsFilter drops the active column filters. The lookup's
                    ' selection is kept, so it can be reapplied when filtering is switched on
                    ' again.
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False

                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message _
                                                           & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the list of saved filters for the current user and this form's Name. The first
    ''' SELECT adds a fixed row with code '-1', a bracketed no-filter caption and an empty filter
    ''' string. Choosing that row therefore clears GV_List's filter through
    ''' LUE_Row_Filter_EditValueChanged, and the update and rename handlers refuse its code.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim sSQL As String = "SELECT
					'-1'                AS `Κωδ.`,
					'[Χωρίς Φίλτρο]'    AS `Όνομα Φίλτρου`,
					''                  AS `Filter`
				UNION SELECT
                    nr01                AS 'Κωδ.',
                    name                AS `Όνομα Φίλτρου`,
                    Value               AS `Filter`
                FROM [DEM_DB].m0_settings_layout_filters
                WHERE Type = 'Filter'
                  AND User = '" & EscapeSTR(MainForm.Username) & "'
                  AND Form_Name = '" & EscapeSTR(Name) & "'"

            ' The previous load's table is removed first, so the dataset holds a single "Filters"
            ' table and every later Tables("Filters") lookup sees the fresh data.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")      'Delete Temp table if exists from previous cycle
            TMP_DataSet.Tables.Add(RETURN_TABLE(sSQL, "Filters"))

            With REP_LUE_Row_Filter
                .DisplayMember = "Όνομα Φίλτρου"
                .ValueMember = "Κωδ."
                .DataSource = TMP_DataSet.Tables("Filters")
                ' PopulateColumns creates the lookup columns from the table, so it must run before
                ' the columns are addressed by name below. AutoSearchColumnIndex 1 makes typed
                ' text match the filter-name column. The Filter column stays in the data for
                ' lookups but is hidden from the dropdown.
                .PopulateColumns()
                .AutoSearchColumnIndex = 1
                .Columns("Κωδ.").Width = 15
                .Columns("Filter").Visible = False
            End With

            ' The selection is cleared after every reload, which raises
            ' LUE_Row_Filter_EditValueChanged when a value was selected and so clears GV_List's
            ' active filter. Callers that want a filter active again must set EditValue after
            ' calling this method.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message _
                                                           & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            ' A null selection removes the view's filter. Otherwise the filter string stored with
            ' the selected key becomes the active filter, so selecting the placeholder row applies
            ' its empty string.
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim rowView As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                GV_List.ActiveFilterString = rowView("Filter").ToString()
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message _
                                                           & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' Only a filter that is currently active on GV_List can be saved. An empty filter
            ' string is rejected before the name prompt appears.
            If GV_List.ActiveFilterString.ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim TXTEditor As New DevExpress.XtraEditors.TextEdit
            Dim intBox As New DevExpress.XtraEditors.XtraInputBoxArgs
            With intBox
                .Caption = "Νέο Φίλτρο"
                .Prompt = "Όνομα Φίλτρου:"
                .Editor = TXTEditor
                .DefaultButtonIndex = 0
            End With

            ' XtraInputBox.Show returns Nothing when the prompt is cancelled, in which case
            ' nothing is stored.
            Dim Result = DevExpress.XtraEditors.XtraInputBox.Show(intBox)
            If Result IsNot Nothing Then
                ' The name is passed through String_Limit with 50. Both the name and the filter
                ' string then go through EscapeSTR, because they are concatenated into the SQL
                ' text.
                Result = String_Limit(Result.ToString, 50)
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & EscapeSTR(Name) & "', 
'Filter', 
'" & EscapeSTR(Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                '- load filters before set the new filter as active
                Fr_Load_Row_Filters()

                '- Set Newly inserted as Active
                Dim RowView As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                ' Newest_Filter_Row picks the reloaded row for the saved name. Assigning its code
                ' selects it, and the EditValueChanged handler then reapplies the stored filter,
                ' which is the same string that was active before the reload cleared it.
                LUE_Row_Filter.EditValue = CULng(RowView("Κωδ."))

                DevExpress.XtraEditors.XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message _
                                                           & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            ' Deleting requires a selection. The confirmation shows the selected filter's name,
            ' read from the lookup's data source.
            If LUE_Row_Filter.EditValue Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim rowView As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
            Dim FilterName As String = rowView("Όνομα Φίλτρου").ToString()
            If DevExpress.XtraEditors.XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & FilterName & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The record is removed by its nr01 key. The view's column filters are then
                ' cleared and the list is reloaded, which also empties the lookup selection.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & EscapeSTR(LUE_Row_Filter.EditValue.ToString) & "'")
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message _
                                                           & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            ' The placeholder row '-1' has no database record, so the update is rejected for it as
            ' well as for an empty selection.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim FilterID As String = LUE_Row_Filter.EditValue.ToString
            ' Overwrites the stored filter string of the selected record with whatever filter is
            ' active on GV_List now, even an empty one.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & EscapeSTR(FilterID) & "'")
            ' Reloading resets the selection to Nothing and clears the view's filter. The saved
            ' key is therefore assigned again afterwards, which reselects the record and reapplies
            ' the new string.
            Fr_Load_Row_Filters()
            LUE_Row_Filter.EditValue = CULng(FilterID)

            DevExpress.XtraEditors.XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message _
                                                           & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            ' Renaming needs a real saved filter, so the same guard as in the update handler
            ' applies.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The key is captured before the prompt because the reload below resets the lookup's
            ' value.
            Dim FilterID As String = LUE_Row_Filter.EditValue.ToString

            Dim TXTEditor As New DevExpress.XtraEditors.TextEdit
            Dim intBox As New DevExpress.XtraEditors.XtraInputBoxArgs
            With intBox
                .Caption = "Μετονομασία Φίλτρου"
                .Prompt = "Νέο Όνομα Φίλτρου:"
                .Editor = TXTEditor
                .DefaultButtonIndex = 0
            End With

            Dim Result = DevExpress.XtraEditors.XtraInputBox.Show(intBox)
            If Result IsNot Nothing Then
                Result = String_Limit(Result.ToString, 50)
                ' Only the Name column changes and the filter string is untouched. As in the
                ' update handler, the record is reselected after the reload.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result.ToString) & "' WHERE nr01 = '" & EscapeSTR(FilterID) & "'")
                Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = CULng(FilterID)

                DevExpress.XtraEditors.XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Exports the whole Grid_List control to an .xlsx file the user chooses, with a fixed sheet
    ''' name, and offers to open the result.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLS.ItemClick
        'Προς το παρόν εξετάζεται μόνο το GV_List. Δεν εξετάζεται το GV_Agores.
        Try
            'CHECK IF GRID IS EMPTY
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'Check For Child Lists
            Dim MessageControl As New MessageControl
            ' When the grid control holds more than one view, such as detail views for child rows,
            ' MessageControl is shown in an OK/Cancel dialog with the Bezier skin, and cancelling
            ' stops the export. With a single view the dialog is skipped and MessageControl keeps
            ' its initial state.
            If Grid_List.Views.Count > 1 Then
                Dim uLnF As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                uLnF.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                If DevExpress.XtraEditors.XtraDialog.Show(uLnF, MessageControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim XLS_SaveFileDialog As New DevExpress.XtraEditors.XtraSaveFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                }
            If XLS_SaveFileDialog.ShowDialog = DialogResult.OK Then
                Dim XSO As New DevExpress.XtraPrinting.XlsxExportOptions With {
                    .SheetName = "Δεδομένα Λίστας"
                    }

                ' An RDG_Value of "1" selects DataAware export and any other value selects
                ' WYSIWYG. DefaultExportType is a static DevExpress setting, so the choice stays
                ' in effect for later exports elsewhere in the application.
                If MessageControl.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' The export target here is the grid control, while the Word export below uses the
                ' GV_List view.
                Grid_List.ExportToXlsx(XLS_SaveFileDialog.FileName, XSO)

                ' The open prompt appears only if the file exists on disk after the export. The
                ' path is wrapped in quotes so Process.Start treats a path with spaces as one file
                ' and opens it with its associated application.
                If Check_File_Exists(XLS_SaveFileDialog.FileName) Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Process.Start(Chr(34) & XLS_SaveFileDialog.FileName & Chr(34))
                End If
            End If
        Catch ex As Exception
            ' Unlike the other handlers, export failures are shown as a warning carrying only the
            ' exception message.
            DevExpress.XtraEditors.XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Exports GV_List to a single .docx file, keeping row heights, and offers to open the result.
    ''' </summary>
    Private Sub BTN_Export_DOC_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick
        'Προς το παρόν εξετάζεται μόνο το GV_List. Δεν εξετάζεται το GV_Agores.
        Try
            'Check if Grid is Empty
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim DOC_SaveFileDialog As New DevExpress.XtraEditors.XtraSaveFileDialog With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                }
            ' A cancelled save dialog ends the handler without exporting anything.
            If DOC_SaveFileDialog.ShowDialog = DialogResult.OK Then
                Dim DEO As New DevExpress.XtraPrinting.DocxExportOptions With {
                    .ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile
                }
                DEO.KeepRowHeight = True
                GV_List.ExportToDocx(DOC_SaveFileDialog.FileName, DEO)

                If Check_File_Exists(DOC_SaveFileDialog.FileName) Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Process.Start(Chr(34) & DOC_SaveFileDialog.FileName & Chr(34))
                End If
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub
End Class
