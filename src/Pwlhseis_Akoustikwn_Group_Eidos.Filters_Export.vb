' Runs the toolbar around the form's list grid. It toggles the find panel and the auto-filter row,
' keeps a library of saved filter strings for each user and form in a settings table, and exports
' the grid to Excel or Word. Saved filters go from the database into the "Filters" table of
' TMP_DataSet through Fr_Load_Row_Filters, which binds that table to the lookup repository.
' Choosing a row in the lookup copies its hidden Filter column into GV_List.ActiveFilterString.
' Save, update and rename write to the database, reload the table and then reselect a code,
' because reloading clears the lookup's value.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.LookAndFeel

Partial Public Class Pwlhseis_Akoustikwn_Group_Eidos
    Inherits DevExpress.XtraEditors.XtraForm

    ' TemPl Dataset.

#Region "General & Search Filters"

    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        ' selectedIndex is only the constant True used as a Case label, so this Select works as an
        ' If Checked / Else pair.
        Dim selectedIndex As Boolean = True
        Try
            Select Case Chk_Show_Find.Checked
                Case selectedIndex
                    GV_List.OptionsFind.AlwaysVisible = True
                    GV_Analysh_Ana_Pelath.OptionsFind.AlwaysVisible = True
                    ' The search-type selector is shown only while the find panels are shown,
                    ' because it only switches how those panels behave.
                    Find_Type.Visibility = BarItemVisibility.Always
                Case Else
                    ' The find text is cleared before the panel is hidden, so a search typed
                    ' earlier does not keep narrowing the rows of a panel the user can no longer
                    ' see.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    GV_Analysh_Ana_Pelath.FindFilterText = ""
                    GV_Analysh_Ana_Pelath.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & Constants.vbCrLf _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        ' "1" makes the find panel highlight matches, and "2" hides rows that do not match. Any
        ' other value leaves both grids' behaviour as it was, and a Nothing EditValue would fail
        ' in ToString.
        Select Case Find_Type.EditValue.ToString()
            Case "1"
                '(Highlight all rows with partial match of Text Editor Input) | Supports And/Or/Not Operators
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
                GV_Analysh_Ana_Pelath.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                ' In Filter mode the rows that do not match are removed from view rather than only
                ' highlighted.
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
                GV_Analysh_Ana_Pelath.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
        ' Only the second grid's find text is reset after the mode change. GV_List keeps whatever
        ' text was typed.
        GV_Analysh_Ana_Pelath.ApplyFindFilter("")
    End Sub

    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        ' As in the find toggle, the Boolean Case label makes this an If / Else on the check
        ' state.
        Dim selectedIndex As Boolean = True
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case selectedIndex
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    ' The lookup keeps its selection while the filters are hidden, so showing them
                    ' again restores the filter string of the saved row that was last chosen.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' If the key no longer exists in the data source, CurRow is Nothing and
                        ' the indexer throws, which ends in the error message below.
                        Dim CurRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = CurRow("Filter").ToString()
                    End If
                Case Else
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' Hiding clears the grid's column filters but leaves the lookup selection
                    ' untouched, which is what lets the branch above reapply it later.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & Constants.vbCrLf _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Row_Filters()
        Try
            ' The first SELECT adds a fixed row with code '-1' and an empty Filter ahead of the
            ' user's saved filters for this form. Choosing it applies an empty filter string and
            ' so clears the grid filter. Rows are matched on Type 'Filter', the escaped user name
            ' and Me.Name.
            Dim SQL_Query As String = "
				SELECT
					'-1'				AS `Κωδ.`,
					'[Χωρίς Φίλτρο]'	AS `Όνομα Φίλτρου`,
					''					AS `Filter`
				UNION SELECT
					nr01				AS `Κωδ.`,
					name				AS `Όνομα Φίλτρου`,
					Value				AS `Filter`
				FROM [DEM_DB].m0_settings_layout_filters
				WHERE Type = 'Filter'
				  AND User = '" & EscapeSTR(MainForm.Username) & "'
				  AND Form_Name = '" & Me.Name & "'"
            ' DataSet.Tables.Add throws when a table with the same name exists, so the previous
            ' "Filters" table is removed first. Each call replaces the table with fresh results.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SQL_Query, "Filters"))
            ' The display and value members are the column aliases from the query. Renaming an
            ' alias also means changing these lines and the "Filter" and "Όνομα Φίλτρου" lookups
            ' in the handlers.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates one lookup column per data column, which the next lines then
            ' address by name. Index 1 is the name column, so incremental search types against
            ' filter names.
            REP_LUE_Row_Filter.PopulateColumns
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' When a value was selected, clearing it fires LUE_Row_Filter_EditValueChanged, which
            ' sets the grid filter to Nothing. Callers that want a row selected must set EditValue
            ' after this call, as the save, update and rename handlers do.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & Constants.vbCrLf _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            ' A Nothing value removes the grid filter. Any other value is resolved to its data
            ' row, and the hidden Filter text is copied into the grid; the placeholder row's empty
            ' text clears it too.
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim CurRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = CurRow("Filter").ToString()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & Constants.vbCrLf _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' ActiveFilterString is an empty string when no filter is active, so saving with no
            ' filter set is refused with a message.
            If GV_List.ActiveFilterString.ToString() = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim IPT_Name As New TextEdit
                Dim InputBoxOptions As New XtraInputBoxArgs() With {
                        .Caption = "Νέο Φίλτρο",
                        .Prompt = "Όνομα Φίλτρου:",
                        .Editor = IPT_Name,
                        .DefaultButtonIndex = 0
                    }
                ' Result is Nothing when the dialog is cancelled, and in that case nothing is
                ' written or reloaded.
                Dim Result As Object = XtraInputBox.Show(InputBoxOptions)
                If Result IsNot Nothing Then
                    ' The name passes through String_Limit with 50 before the insert. The same
                    ' limited value is later used to find the new row, so the lookup compares
                    ' against what was stored.
                    Result = String_Limit(Result.ToString(), 50)
                    ' nr01 is not supplied in the insert. The new row's code is only known after
                    ' the table is reloaded below.
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (" & vbCrLf &
                                    "'" & EscapeSTR(MainForm.Username) & "', " & vbCrLf &
                                    "'" & Me.Name & "', " & vbCrLf &
                                    "'Filter', " & vbCrLf &
                                    "'" & EscapeSTR(Result.ToString()) & "', " & vbCrLf &
                                    "'" & EscapeSTR(GV_List.ActiveFilterString) & "')")
                    Call Fr_Load_Row_Filters()
                    ' Names are not unique, so among the saved rows with this name the one with the
                    ' highest code, which is the row just inserted, is the one selected.
                    Dim New_Filter_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                    ' When no row with the name is found, 0 is used instead of throwing. ULong is
                    ' the same type the update and rename handlers use when they reselect a code.
                    Dim NewCode As ULong = If(New_Filter_Row Is Nothing, 0UL, CULng(New_Filter_Row("Κωδ.")))
                    ' Setting the value fires the lookup's change handler. That handler applies
                    ' the saved string, which equals the filter already active, so the visible
                    ' rows stay the same.
                    LUE_Row_Filter.EditValue = NewCode
                    XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & Constants.vbCrLf _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim CurRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                ' The name is read from the lookup's data row only to show it in the confirmation
                ' question.
                Dim FilterNAME As String = CurRow("Όνομα Φίλτρου").ToString()
                If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & FilterNAME & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The row is deleted by the nr01 code held in the lookup value.
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString() & "'")
                    ' The deleted filter is removed from the grid. The reload then leaves the
                    ' lookup with no selection, and no other row is chosen.
                    GV_List.ClearColumnsFilter()
                    Call Fr_Load_Row_Filters()
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & Constants.vbCrLf _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' The code is copied to a string before the reload, because Fr_Load_Row_Filters
                ' sets EditValue to Nothing.
                Dim CurrentFilterCode As String = LUE_Row_Filter.EditValue.ToString()
                ' The stored filter string is replaced by whatever filter the grid currently
                ' shows. Its name and code stay the same.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & CurrentFilterCode & "'")
                Call Fr_Load_Row_Filters()
                ' The code is converted back to ULong so that setting EditValue reselects the same
                ' saved row and reapplies its updated string.
                LUE_Row_Filter.EditValue = CType(CurrentFilterCode, ULong)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & Constants.vbCrLf _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
        If LUE_Row_Filter.EditValue Is Nothing Then
            XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' As in the update handler, the code is captured before the reload clears the lookup
            ' value.
            Dim CurrentFilterCode As String = LUE_Row_Filter.EditValue.ToString()
            Dim IPT_Name As New TextEdit
            Dim InputBoxOptions As New XtraInputBoxArgs() With {
                    .Caption = "Μετονομασία Φίλτρου",
                    .Prompt = "Νέο Όνομα Φίλτρου:",
                    .Editor = IPT_Name,
                    .DefaultButtonIndex = 0
                }
            Dim Result As Object = XtraInputBox.Show(InputBoxOptions)
            If Result IsNot Nothing Then
                Result = String_Limit(Result.ToString(), 50)
                ' Only the Name column changes, so the filter string and the code are kept.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result.ToString()) & "' WHERE nr01 = '" & CurrentFilterCode & "'")
                Call Fr_Load_Row_Filters()
                ' The renamed row is reselected after the reload so the lookup shows the new name.
                LUE_Row_Filter.EditValue = CType(CurrentFilterCode, ULong)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & Constants.vbCrLf _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Export Data"

    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            ' A grid with no data source is reported as empty, and no save dialog is opened.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim Message As New MessageControl
            ' More than one view on the grid control means detail views exist. In that case the
            ' user confirms in a dialog that hosts MessageControl, and Cancel stops the export.
            If Grid_List.Views.Count > 1 Then
                ' A separate UserLookAndFeel gives this dialog alone the Bezier skin, without
                ' changing the form's own look and feel.
                Dim LookAndFeelVar As New UserLookAndFeel(Me)
                LookAndFeelVar.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                ' When this dialog is not shown, Message keeps the initial RDG_Value of a newly
                ' created MessageControl, and that value picks the export type below.
                Dim DialogResult = XtraDialog.Show(LookAndFeelVar, Message, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
                If DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If
            Dim SaveFileDialog As XtraSaveFileDialog = New XtraSaveFileDialog With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim ExportImage As XlsxExportOptions = New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}
                ' DefaultExportType is a shared DevExpress setting. The type chosen here stays in
                ' effect for later exports anywhere in the application, not just for this call.
                If Message.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                ' The whole grid control is exported here, with its detail views, while the Word
                ' export below exports only GV_List.
                Grid_List.ExportToXlsx(SaveFileDialog.FileName, ExportImage)
                ' The open prompt appears only if the file exists after export.
                If Check_File_Exists(SaveFileDialog.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine &
                                           "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in quotes so that a file name with spaces reaches
                        ' the associated program as one argument.
                        Diagnostics.Process.Start("""" & SaveFileDialog.FileName & """")
                    End If
                End If
            End If
        Catch ex As Exception
            ' Only ex.Message is shown here, unlike the filter handlers, which also append the
            ' inner exception.
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            ' The same empty-list guard as the Excel export. No detail-view dialog is shown for
            ' Word.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim SaveFileDialog As XtraSaveFileDialog = New XtraSaveFileDialog With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If SaveFileDialog.ShowDialog = DialogResult.OK Then
                ' SingleFile mode writes the grid as one continuous document, and KeepRowHeight
                ' keeps row heights as they appear in the grid.
                Dim ExportImage As New DocxExportOptions() With {.ExportMode = DocxExportMode.SingleFile,
                                                                 .KeepRowHeight = True}
                ' Only the main view is exported, so detail views on the grid control are not
                ' included in the Word file.
                GV_List.ExportToDocx(SaveFileDialog.FileName, ExportImage)
                If Check_File_Exists(SaveFileDialog.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine &
                                           "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The saved file is opened with its associated program, with the path
                        ' quoted as in the Excel export.
                        Diagnostics.Process.Start("""" & SaveFileDialog.FileName & """")
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

End Class
