' Builds the employee list shown in Grid_List and manages the current user's saved row filters for
' its GV_List view. Fr_Run_Refresh_Query fills the placeholders of the Query_GV_List template,
' loads the result as the "View_Main" table of TMP_DataSet and binds the grid to it. The filter
' handlers keep the LUE_Row_Filter lookup, fed through REP_LUE_Row_Filter from the "Filters"
' table, in step with the m0_settings_layout_filters rows for this user and form. After each
' insert, update or rename, Fr_Load_Row_Filters reloads the list and clears the selection, and the
' handler then selects the key again so that LUE_Row_Filter_EditValueChanged reapplies the stored
' filter string to the grid. The find-panel and filter-row toggles only change grid options and
' which bar items are visible.
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraSplashScreen

Partial Public Class Ergazomenoi
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Fr_Run_Refresh_Query()
        Try
            ' The template is kept in the Query_GV_List field, and placeholders are replaced on a
            ' copy, so it can be filled again on every refresh. The inner SELECT joins each
            ' employee to its payroll rows and adds bonus and salary, with IFNULL turning an
            ' employee who has no payroll rows into 0 rather than NULL. Payments come from a
            ' correlated subquery, so the payroll join does not repeat them. The outer SELECT
            ' computes the balance from the two aliases. For example, salaries of 1500 and
            ' payments of 1200 give a balance of 300.
            Query_GV_List =
                "SELECT
                    `Κωδ.`, `Ονοματεπώνυμο`, `Α.Φ.Μ`, `Α.Μ.Κ.Α`, `Ι.Κ.Α`, `Α.Δ.Τ`, `Κατάστημα Εργασίας`, `Πόλη`, `Περιοχή`, `Τ.Κ`, `Διεύθυνση`, `Τηλέφωνο (1)`, `Τηλέφωνο (2)`, `Κινητό (1)`, `Κινητό (2)`, `Email (1)`, `Email (2)`,
                    `Μισθοί`,
                    `Πληρωμές`,
                    `Μισθοί` - `Πληρωμές`  AS `Υπόλοιπο Προς Πληρωμή`,  
                    `Ενεργός`, `Ημ. Πρόσληψης`, `Ημ. Απόλυσης`, `Παρατηρήσεις`,
                    `Ημ. Καταχώρησης`, `Χρήστης Καταχώρησης`, `Ημ. Τελευταίας Τροποποίησης`, `Χρήστης Τελευταίας Τροποποίησης`
                FROM(
                    SELECT
                        m0_ergazomenoi.nr01                                         AS `Κωδ.`,
                        CONCAT(m0_ergazomenoi.epwnymo, ' ', m0_ergazomenoi.onoma)   AS `Ονοματεπώνυμο`,
                        m0_ergazomenoi.afm                                          AS `Α.Φ.Μ`,
                        m0_ergazomenoi.amka                                         AS `Α.Μ.Κ.Α`,
                        m0_ergazomenoi.ika                                          AS `Ι.Κ.Α`,
                        m0_ergazomenoi.adt                                          AS `Α.Δ.Τ`,
                        t07.p02                                                     AS `Κατάστημα Εργασίας`,
                        m0_ergazomenoi.polh                                         AS `Πόλη`,
                        m0_ergazomenoi.perioxh                                      AS `Περιοχή`,
                        m0_ergazomenoi.tk                                           AS `Τ.Κ`, 
                        m0_ergazomenoi.dieythinsh                                   AS `Διεύθυνση`, 
                        m0_ergazomenoi.thlefwno1                                    AS `Τηλέφωνο (1)`, 
                        m0_ergazomenoi.thlefwno2                                    AS `Τηλέφωνο (2)`,
                        m0_ergazomenoi.kinhto1                                      AS `Κινητό (1)`,
                        m0_ergazomenoi.kinhto2                                      AS `Κινητό (2)`,
                        m0_ergazomenoi.Email1                                       AS `Email (1)`,
                        m0_ergazomenoi.Email2                                       AS `Email (2)`,

                        IFNULL(SUM(misthodosia.bonus), 0) + IFNULL(SUM(misthodosia.misthos), 0)                                                      AS `Μισθοί`,
                        (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes WHERE ergazomenos_nr01 = m0_ergazomenoi.nr01) AS `Πληρωμές`,

                        IF(m0_ergazomenoi.enabled = '1', 'T', 'F')      AS `Ενεργός`,
                        CAST(m0_ergazomenoi.hm_proslhpshs AS DATETIME)  AS `Ημ. Πρόσληψης`,
                        CAST(m0_ergazomenoi.hm_apolyshs AS DATETIME)    AS `Ημ. Απόλυσης`,
                        m0_ergazomenoi.info                             AS 'Παρατηρήσεις',
                        CAST(CONCAT(m0_ergazomenoi.remfdate, ' ', m0_ergazomenoi.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
                        m0_ergazomenoi.remfuser                                                         AS `Χρήστης Καταχώρησης`,
                        CAST(CONCAT(m0_ergazomenoi.remdate, ' ', m0_ergazomenoi.remtime) AS DATETIME)   AS `Ημ. Τελευταίας Τροποποίησης`,
                        m0_ergazomenoi.remuser                                                          AS `Χρήστης Τελευταίας Τροποποίησης`
                    FROM [DEM_DB].m0_ergazomenoi
                    LEFT JOIN [PEG_DB].t07                                         ON m0_ergazomenoi.katasthma_id = t07.p01
                    LEFT JOIN [DEM_DB].m0_ergazomenoi_misthodosia AS `misthodosia` ON m0_ergazomenoi.nr01         = misthodosia.ergazomenos_nr01
                    [%%WHERE%%]
                    [%%HAVING%%]
                    [%%GROUP%%]
                    [%%ORDER%%]
                ) AS Table1"

            'Parametrikoi Elegxoi (WHERE/HAVING/GROUP/ORDER)
            Dim SQL_Query As String = Query_GV_List
            ' The radio group value selects employees by their enabled flag. "0" keeps both active
            ' and inactive employees, "1" keeps active ones only, and any other value keeps
            ' inactive ones only. If EditValue is Nothing, ToString throws and the Catch below
            ' reports it.
            SQL_Query = SQL_Query.Replace("[%%WHERE%%]", "WHERE m0_ergazomenoi.enabled IN " & If(RDG_Energoi.EditValue.ToString = "0", "(0, 1)", If(RDG_Energoi.EditValue.ToString = "1", "(1)", "(0)")))
            SQL_Query = SQL_Query.Replace("[%%HAVING%%]", "")
            ' Grouping on the employee key is what makes the SUM over the joined payroll rows
            ' yield exactly one row per employee.
            SQL_Query = SQL_Query.Replace("[%%GROUP%%]", "GROUP BY m0_ergazomenoi.nr01")
            SQL_Query = SQL_Query.Replace("[%%ORDER%%]", "ORDER BY enabled DESC, epwnymo")

            ' The previous result is removed first because the DataSet rejects a second table with
            ' the same name. The grid is then rebound to the new table object.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main"))
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
        Catch ex As Exception
            ' Any failure in building the query, loading the data or binding the grid ends up here
            ' as a message box, and the grid keeps whatever it showed before.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a wait form, turns off the find panel and the filter row, deletes the saved layout of
    ''' every view in the grid, then reinitialises the main view and refreshes the data. The Finally
    ''' block closes the wait form in every case. On error, the Catch closes it first so that the
    ''' message box is not shown while the wait form is still up.
    ''' </summary>
    Private Sub BTN_Restore_Layout_Click(sender As Object, e As EventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' Lets the wait form and its description paint before the blocking work starts.
            Application.DoEvents()

            ' If these were checked, unchecking them raises their CheckedChanged handlers, which
            ' clear the find text and the column filters before the layouts are dropped.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' The loop variable is typed as BandedGridView, so every view in ViewCollection is
            ' cast to it, and a view of any other type would throw.
            For Each GridView As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Name, GridView.Name)
            Next

            Fr_Arxikopoihsh_View_Main()
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the find panel together with the Find_Type selector. When the panel is
    ''' hidden, the find text is cleared first so that no search keeps affecting the rows while the
    ''' panel cannot be seen.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Find_Type value "1" makes the find panel only highlight matches, and "2" makes it hide rows
    ''' that do not match. Any other value leaves the current behaviour as it is.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    ''' <summary>
    ''' Shows or hides the saved-filter selector, its menu and the auto filter row. Hiding the
    ''' filter row clears every column filter. For that reason, showing it again reapplies the
    ''' filter of the entry still selected in LUE_Row_Filter, so the grid matches the selector.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim SelectedRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = SelectedRow.Item("Filter").ToString
                    End If
                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the saved filters for the current user and this form's Name, replacing the "Filters"
    ''' table on every call. It ends by clearing the selection. If a filter was selected, that
    ''' raises EditValueChanged and removes the grid's active filter, so any caller that wants a
    ''' filter to stay applied must select its key again afterwards, as the save, update and rename
    ''' handlers do.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim SQL_Query As String = "SELECT nr01 AS 'Κωδ.', name AS `Όνομα Φίλτρου`, Value AS `Filter` FROM [DEM_DB].m0_settings_layout_filters WHERE Type = 'Filter' AND User = '" & EscapeSTR(MainForm.Username) & "' AND Form_Name = '" & Name & "'"
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Filters"))

            ' The display and value members must match the aliases in the query above. The lookup
            ' shows the filter name and stores the "Κωδ." key as its EditValue.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates one column per table column, and the next lines need that,
            ' because they look up the "Κωδ." and "Filter" columns by name.
            REP_LUE_Row_Filter.PopulateColumns()

            ' Index 1 is the name column, which is the second column of the query, so typing in
            ' the lookup searches by filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the stored filter text of the chosen entry as the grid's active filter. A cleared
    ''' selection removes the filter.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim SelectedRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = SelectedRow.Item("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid's current filter string as a new named filter for this user and form. An
    ''' empty filter string means that no filter is set, and the handler stops. A cancelled name
    ''' prompt shows a message instead of saving.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            Dim FilterStr As String = GV_List.ActiveFilterString.ToString
            If FilterStr = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim TEXT_BOX As New TextEdit()
            Dim xtraInputBoxArgs1 As New XtraInputBoxArgs() With {
                .Caption = "Νέο Φίλτρο",
                .Prompt = "Όνομα Φίλτρου:",
                .Editor = TEXT_BOX,
                .DefaultButtonIndex = 0
            }

            Dim Result As Object = XtraInputBox.Show(xtraInputBoxArgs1)
            If Result Is Nothing Then
                XtraMessageBox.Show("Θα πρέπει να συμπληρώσετε όνομα για την αποθήκευση του φίλτρου.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' The name is cut to 50 characters before the insert. The same shortened value is
                ' used in the lookup after the reload, so the two match.
                Result = String_Limit(Result.ToString, 50)

                ' The key column nr01 is not supplied, so its value is known only after the table
                ' is read back from the database.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Name & "', 
'Filter', 
'" & EscapeSTR(Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                Fr_Load_Row_Filters()

                ' The new row is found by its name after the reload. The name is not checked for
                ' duplicates, so of the filters with this name the highest key (the newest) is taken.
                ' Setting EditValue fires EditValueChanged, which applies the saved filter to the
                ' grid.
                LUE_Row_Filter.EditValue = CULng(Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)("Κωδ."))
                XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Asks for confirmation, showing the selected filter's name, and then deletes that row by its
    ''' key. The grid's column filters are cleared, and the reload leaves nothing selected.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim SelectedRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                Dim SelectedRow_Name As String = SelectedRow.Item("Όνομα Φίλτρου").ToString

                If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & SelectedRow_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                    GV_List.ClearColumnsFilter()
                    Fr_Load_Row_Filters()
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the stored filter string of the selected entry with the grid's current active
    ''' filter. There is no empty check here, so an empty filter string is stored as it is.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is copied to a string before the reload, because Fr_Load_Row_Filters sets
            ' EditValue to Nothing. Assigning the key again afterwards makes EditValueChanged
            ' apply the updated filter.
            Dim tmp_Selected_Row As String = LUE_Row_Filter.EditValue.ToString

            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & tmp_Selected_Row & "'")
            Fr_Load_Row_Filters()

            LUE_Row_Filter.EditValue = CULng(tmp_Selected_Row)
            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Renames the selected filter after prompting for a new name. Cancelling the prompt exits
    ''' without a message. The name is cut to 50 characters as when saving, and it is not checked
    ''' against existing names. The key is kept across the reload and selected again, as in the
    ''' update handler.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim tmp_Selected_Row As String = LUE_Row_Filter.EditValue.ToString

            Dim TEXT_BOX As New TextEdit()
            Dim xtraInputBoxArgs1 As New XtraInputBoxArgs() With {
                    .Caption = "Μετονομασία Φίλτρου",
                    .Prompt = "Νέο Όνομα Φίλτρου:",
                    .Editor = TEXT_BOX,
                    .DefaultButtonIndex = 0
                }

            Dim Result As Object = XtraInputBox.Show(xtraInputBoxArgs1)
            If Result Is Nothing Then
                Exit Sub
            End If

            Result = String_Limit(Result.ToString, 50)

            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result.ToString) & "' WHERE nr01 = '" & tmp_Selected_Row & "'")
            Fr_Load_Row_Filters()

            LUE_Row_Filter.EditValue = CULng(tmp_Selected_Row)
            XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
