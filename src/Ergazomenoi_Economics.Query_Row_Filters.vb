' Shows one employee's account ledger for a date range in Grid_List, and lets the user manage
' saved row filters and grid layouts for it. Fr_Load_SQL_Query fills the MySQL query template,
' replaces the "View_Main" table in TMP_DataSet and binds its date-sorted view to the grid. Saved
' filters are kept per user and form name in m0_settings_layout_filters. Fr_Load_Row_Filters loads
' them into the "Filters" table behind the LUE_Row_Filter lookup, so it must run before any
' selection handler looks up a filter row. Choosing a filter sets GV_List.ActiveFilterString, and
' the two check items show or hide the find panel and filter controls.
Imports System.ComponentModel
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraSplashScreen

Partial Public Class Ergazomenoi_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds and runs the ledger query for Ergazomenos_ID between DT_Date_Apo and DT_Date_Ews,
    ''' then rebinds the grid; any error closes the wait form and is shown in a message box.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        Try
            ' Each date part is formatted as text and converted to Integer implicitly, then
            ' rebuilt into a Date with no time part.
            Dim yyyyInt As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy")
            Dim mmInt As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("MM")
            Dim ddInt As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("dd")
            ' The opening-balance row is dated the day before the start, e.g. a start of
            ' 2024/03/01 gives 2024/02/29.
            Dim WhereDate As Date = New Date(yyyyInt, mmInt, ddInt).AddDays(-1)

            ' The first select is the opening-balance row, the second one credit row per monthly
            ' salary record dated the last day of its month and keyed 'Π-' plus nr01, and the
            ' third one charge row per payment. The opening balance is the negated result of bonus
            ' plus salary minus earlier payments, e.g. 1000 credited and 600 paid before the start
            ' gives -400.
            Query_GV_List = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					0																																AS `Κωδ.`,
					CAST('" & WhereDate.ToString("yyyy/MM/dd") & "' AS DATE)																		AS `Ημερομηνία`,
					'Υπόλοιπο Από Μεταφορά'																											AS `Τύπος`,
                    0																																AS `Χρέωση`,
					0																																AS `Πίστωση (Από Bonus)`,
					0																																AS `Πίστωση (Από Μισθό)`,
					0																																AS `Πίστωση (Σύνολο)`,
					IFNULL(-1 * (IFNULL(SUM(IFNULL(bonus, 0)), 0) + IFNULL(SUM(IFNULL(misthos, 0)), 0)
						- IFNULL((SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes [%%WHERE_2%%]), 0)), 0)		AS `Προοδευτικό Υπόλοιπο`, 

					''																																AS 'Σχόλια Κίνησης',
					CAST('0100-01-01' AS DATE)																										AS `Ημ. Καταχώρησης`,
					''																																AS `Χρήστης Καταχώρησης`,
	                CAST('0100-01-01' AS DATE)																										AS `Ημ. Τελευταίας Τροποποίησης`,
		            ''																																AS `Χρήστης Τελευταίας Τροποποίησης`

				FROM [DEM_DB].m0_ergazomenoi_misthodosia
                [%%WHERE_1%%]
                [%%HAVING_1%%]
                [%%GROUP_1%%]

				UNION

				SELECT
					CONCAT('Π-', nr01)																				AS `Κωδ.`,
					LAST_DAY(CAST(CONCAT(YEAR, '-', MONTH, '-01') AS DATE))											AS `Ημερομηνία`,
					typos																							AS `Τύπος`,
					0																								AS `Χρέωση`,
					bonus																							AS `Πίστωση (Από Bonus)`,
					misthos																							AS `Πίστωση (Από Μισθό)`,
                    bonus + misthos																					AS `Πίστωση (Σύνολο)`,
					0																								AS `Προοδευτικό Υπόλοιπο`,
					info																							AS 'Σχόλια Κίνησης',
					CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)												AS `Ημ. Καταχώρησης`,
					remfuser																						AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)													AS `Ημ. Τελευταίας Τροποποίησης`,
		            remuser																							AS `Χρήστης Τελευταίας Τροποποίησης`

				FROM [DEM_DB].m0_ergazomenoi_misthodosia
                [%%WHERE_3%%]
                [%%HAVING_3%%]
                [%%GROUP_3%%]

				UNION

				SELECT
					nr01																							AS `Κωδ.`,
					CAST(hmeromhnia AS DATE)																		AS `Ημερομηνία`,
					'Πληρωμή'																						AS `Τύπος`,
                    poso																							AS `Χρέωση`,
					0																							    AS `Πίστωση (Από Bonus)`,
					0																								AS `Πίστωση (Από Μισθό)`,
					0																								AS `Πίστωση (Σύνολο)`,
					0																							    AS `Προοδευτικό Υπόλοιπο`,
					sxolia																						    AS 'Σχόλια Κίνησης',
					CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)												AS `Ημ. Καταχώρησης`,
					remfuser																						AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)													AS `Ημ. Τελευταίας Τροποποίησης`,
		            remuser																							AS `Χρήστης Τελευταίας Τροποποίησης`

				FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes
                [%%WHERE_4%%]
                [%%HAVING_4%%]
                [%%GROUP_4%%]

                [%%ORDER%%]"

            ' Replace returns new strings, so Query_GV_List keeps the unfilled template with its
            ' [%%...%%] markers.
            Dim SQL_Query As String = Query_GV_List
            ' Salary months are compared as 'yyyy/MM/01' text against the start date, and LPAD
            ' keeps the month at two digits so text order matches date order. A start of
            ' 2024/03/15 puts March 2024 (2024/03/01) into the opening balance, not into the
            ' listed rows.
            SQL_Query = SQL_Query.Replace("[%%WHERE_1%%]", "WHERE ergazomenos_nr01 = '" & Ergazomenos_ID & "' AND CONCAT(CAST(`year` AS CHAR), '/', CAST(LPAD(`month`, 2, 0) AS CHAR), '/01') < '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'")
            ' The aggregate without GROUP BY always yields one row. HAVING drops it when the net
            ' balance is zero or the employee has no earlier salary rows or payments.
            SQL_Query = SQL_Query.Replace("[%%HAVING_1%%]", "HAVING `Προοδευτικό Υπόλοιπο` <> 0")
            ' No grouping, so the sums in the opening-balance select cover every matching earlier
            ' salary row.
            SQL_Query = SQL_Query.Replace("[%%GROUP_1%%]", "")
            ' Only payments strictly before the start date reduce the opening balance; a payment
            ' on the start date is listed instead, because WHERE_4 uses >=.
            SQL_Query = SQL_Query.Replace("[%%WHERE_2%%]", "WHERE ergazomenos_nr01 = '" & Ergazomenos_ID & "' AND hmeromhnia < '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'")
            SQL_Query = SQL_Query.Replace("[%%HAVING_2%%]", "")
            SQL_Query = SQL_Query.Replace("[%%GROUP_2%%]", "")
            ' A month is listed when its first day falls between start and end inclusive; for
            ' 2024/03/15 to 2024/05/10 only April and May appear, since March went to the opening
            ' balance.
            SQL_Query = SQL_Query.Replace("[%%WHERE_3%%]", "WHERE ergazomenos_nr01 = '" & Ergazomenos_ID & "' AND CONCAT(CAST(`year` AS CHAR), '/', CAST(LPAD(`month`, 2, 0) AS CHAR), '/01') >= '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "' AND CONCAT(CAST(`year` AS CHAR), '/', CAST(LPAD(`month`, 2, 0) AS CHAR), '/01') <= '" & Convert.ToDateTime(DT_Date_Ews.EditValue).ToString("yyyy/MM/dd") & "'")
            SQL_Query = SQL_Query.Replace("[%%HAVING_3%%]", "")
            SQL_Query = SQL_Query.Replace("[%%GROUP_3%%]", "")
            ' Payments dated from the start to the end date, both inclusive, become charge rows.
            SQL_Query = SQL_Query.Replace("[%%WHERE_4%%]", "WHERE ergazomenos_nr01 = '" & Ergazomenos_ID & "' AND hmeromhnia >= '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "' AND hmeromhnia <= '" & Convert.ToDateTime(DT_Date_Ews.EditValue).ToString("yyyy/MM/dd") & "'")
            SQL_Query = SQL_Query.Replace("[%%HAVING_4%%]", "")
            SQL_Query = SQL_Query.Replace("[%%GROUP_4%%]", "")
            SQL_Query = SQL_Query.Replace("[%%ORDER%%]", "ORDER BY `Ημερομηνία`")

            ' DataSet.Tables.Add throws if a table named View_Main already exists, so the previous
            ' result is removed first.
            If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main"))

            Dim DATA_VIEW As DataView = TMP_DataSet.Tables("View_Main").DefaultView
            DATA_VIEW = TMP_DataSet.Tables("View_Main").DefaultView
            ' The view is sorted by date as well, so rows show in date order with the
            ' opening-balance row first, as it is dated before the range.
            DATA_VIEW.Sort = "[Ημερομηνία] ASC"

            Grid_List.DataSource = DATA_VIEW
            GV_List.RefreshData()
        Catch ex As Exception
            ' The wait form is closed first so the error message is not left behind it.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Discards the saved layouts of every grid view, rebuilds the main view and reloads the data.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            ' DoEvents lets the wait form paint its text before the slower work runs.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            ' If these were checked, unchecking raises their CheckedChanged handlers, which hide
            ' the find panel and filter controls and clear the column filters.
            Me.Chk_Show_Find.Checked = False
            Me.Chk_Show_Row_Filters.Checked = False

            ' Each view in the grid's ViewCollection is taken as a BandedGridView; a view of
            ' another kind throws here and lands in the catch.
            For Each View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Name, View.Name)
            Next

            ' Fr_Arxikopoihsh_View_Main and the refresh button reset the view and reload the data.
            Fr_Arxikopoihsh_View_Main()

            BTN_Refresh.PerformClick()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the wait form on success too; on error the catch has already closed it before
            ' showing the message.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the grid's find panel together with the Find_Type selector.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Dim IN_use_Find_Line As Boolean = True
        Try
            ' Checked is a Boolean compared against 0 and True: False converts to 0 and matches
            ' the first case, so unchecking clears the search text before hiding the panel.
            Select Case Chk_Show_Find.Checked
                Case 0
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
                Case IN_use_Find_Line
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Value "1" makes the find panel highlight matches and "2" makes it hide rows that do not
    ''' match; any other value leaves the behaviour unchanged.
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
    ''' Shows or hides the saved-filter lookup, its menu and the auto-filter row, and turns grid
    ''' filtering on or off.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Dim IN_use_Auto_Filters_and_Col_Filters As Boolean = True
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case 0
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()
                Case IN_use_Auto_Filters_and_Col_Filters
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    ' Unchecking cleared the column filters, so the filter still selected in the
                    ' lookup is applied again when filtering is switched back on.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim SelectedRow As Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = SelectedRow("Filter").ToString
                    End If
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current user's saved filters for this form into the lookup.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            ' The extra row with key '-1' and an empty Filter lets the user pick "no filter",
            ' which applies an empty filter string and clears the grid filter.
            Dim SQL_Load_Filters As String = "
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
				  AND User = '" & EscapeSTR(MainForm.Username) & "'
				  AND Form_Name = '" & Name & "'"

            ' The old "Filters" table is removed first because adding a second table with the same
            ' name throws.
            If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Load_Filters, "Filters"))
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

            ' PopulateColumns builds lookup columns from the table; incremental search then works
            ' on the name column at index 1, and the Filter text stays hidden.
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False 'Filter

            ' Clearing the selection raises LUE_Row_Filter_EditValueChanged when a filter was
            ' selected, which also clears the grid's active filter.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the Filter text of the selected lookup row to the grid, or removes the filter when
    ''' nothing is selected.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                ' The lookup's EditValue is the "Κωδ." key, so the matching row of the "Filters"
                ' table is found by that key.
                Dim SelectedRow As Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = SelectedRow("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a name and stores the grid's current filter as a new saved filter for this user and
    ''' form, then selects it.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' An empty filter string is refused, so only a real filter can be saved.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim tmpEdit As New TextEdit
            Dim args As XtraInputBoxArgs = New XtraInputBoxArgs With {.Caption = "Νέο Φίλτρο",
                                            .Prompt = "Όνομα Φίλτρου:",
                                            .Editor = tmpEdit,
                                            .DefaultButtonIndex = 0}

            ' Only a non-Nothing result from the input box is saved; the name goes through
            ' String_Limit with a limit of 50 before it is stored.
            Dim result As Object = XtraInputBox.Show(args)
            If result IsNot Nothing Then
                result = String_Limit(result.ToString, 50)
                ' The filter is stored as the grid's own filter string, so selecting it later
                ' restores it as it is through ActiveFilterString.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Name & "', 
'Filter', 
'" & EscapeSTR(result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                Fr_Load_Row_Filters()
                ' The new row's key is not returned by the insert, so after reloading the list it
                ' is found by its display name; of the rows with that name the highest key (the
                ' newest) is taken.
                Dim SelectedRow As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), result)
                ' Setting the key raises LUE_Row_Filter_EditValueChanged, which applies the same
                ' filter again.
                LUE_Row_Filter.EditValue = SelectedRow("Κωδ.")

                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter after the user confirms it by name.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The name for the confirmation comes from the lookup row matching the selected key.
            Dim SelectedRow As Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            Dim FilterName As String = SelectedRow("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & FilterName & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The row is deleted by its nr01 key, which is the lookup's EditValue.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                ' The column filters are cleared and the list reloaded, and the reload also clears
                ' the lookup selection.
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
