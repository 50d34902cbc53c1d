' Builds the data for the Tameia_Economics grid and drives the grid's layout, find panel and saved
' row-filter controls. Fr_Load_SQL_Query fills a MySQL template that holds placeholders, using the
' date range and the RDG_Typos choice. It runs the result through RETURN_TABLE and binds it to
' Grid_List through the shared TMP_DataSet. The rows are a carry-over balance row, rows from
' m0_asfalistika_tameia_apodosh in the range, and one summed row per m0_ergazomenoi_misthodosia
' period. The check items toggle GV_List's find panel and auto filter row, Fr_Load_Row_Filters
' fills the lookup that saved filters are picked from, and the restore button deletes stored
' layouts and reloads.
Imports SelteVel_ERP_Manager.Mod_SQL_Functions
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports MySql.Data.MySqlClient
Imports System.Data.SqlTypes

Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode

Partial Public Class Tameia_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills Query_GV_List with a template whose [%%...%%] placeholders are replaced on a copy, so
    ''' the stored template itself never holds the dates or the type filter.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        Try
            ' Year, month and day come from formatted strings and are turned back into integers,
            ' so Date_Prod keeps only the calendar date of DT_Date_Apo and drops any time part.
            Dim Year As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy")
            Dim Month As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("MM")
            Dim Day As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("dd")
            Dim Date_Prod As Date = New Date(Year, Month, Day)
            ' The carry-over row is dated one day before the start date, so it sorts ahead of
            ' every movement in the range. For example, a start on the 1st of a month at midday
            ' gives the last day of the previous month at midnight.
            Dim Date_Prod_minus1 As Date = Date_Prod.AddDays(-1)
            Query_GV_List = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					`Κωδ.`,
					`Ημερομηνία Κίνησης`,
					`Περίοδος (Από)`,
					`Περίοδος (Έως)`,
					`Τύπος`,
					`Χρέωση`,
					[%%PISTWSH%%]						AS `Πίστωση`,
					`Προοδευτικό Υπόλοιπο`,
					`Ι.Κ.Α`,
					`Ε.Φ.Κ.Α`,
					`Φ.Μ.Υ`,
					`Ι.Κ.Α` + `Ε.Φ.Κ.Α` +`Φ.Μ.Υ`		AS `Σύνολο`,
					`Σχόλια Κίνησης`					AS `Σχόλια Κίνησης`,
					`Ημ. Καταχώρησης`,
					`Χρήστης Καταχώρησης`,
				    `Ημ. Τελευταίας Τροποποίησης`,
					`Χρήστης Τελευταίας Τροποποίησης`

				FROM (

					/* Το πρώτο Select είναι για το προοδευτικό υπόλοιπο */

					SELECT
						0																				AS `Κωδ.`,
						CAST('" & Date_Prod_minus1.ToString("yyyy/MM/dd") & "' AS DATE)				AS `Ημερομηνία Κίνησης`,
						CAST('0100-01-01' AS DATE)														AS `Περίοδος (Από)`,
						CAST('0100-01-01' AS DATE)														AS `Περίοδος (Έως)`,
						'Υπόλοιπο Από Μεταφορά'															AS `Τύπος`,
						0																				AS `Χρέωση`,
						IFNULL([%%PISTWSH_YPOL%%], 0) - IFNULL([%%XREWSH_YPOL%%], 0)					AS `Προοδευτικό Υπόλοιπο`,
						0																				AS `Ι.Κ.Α`,
						0																				AS `Ε.Φ.Κ.Α`,
						0																				AS `Φ.Μ.Υ`,
						''																				AS 'Σχόλια Κίνησης',
						CAST('0100-01-01' AS DATE)														AS `Ημ. Καταχώρησης`,
						''																				AS `Χρήστης Καταχώρησης`,
				        CAST('0100-01-01' AS DATE)														AS `Ημ. Τελευταίας Τροποποίησης`,
					    ''																				AS `Χρήστης Τελευταίας Τροποποίησης`

					FROM [DEM_DB].m0_ergazomenoi_misthodosia
		            [%%WHERE_YPOL_1%%]
					[%%HAVING_YPOL%%]

					UNION

					SELECT
						nr01																			AS `Κωδ.`,
						CAST(hmeromhnia	AS DATETIME)													AS `Ημερομηνία Κίνησης`,
						CAST('0100-01-01' AS DATETIME)													AS `Περίοδος (Από)`,
						CAST('0100-01-01' AS DATETIME)													AS `Περίοδος (Έως)`,
						IF(typos = 1, 'Πληρωμή Ι.Κ.Α', IF(typos = 2, 'Πληρωμή Ε.Φ.Κ.Α', 'Πληρωμή Φ.Μ.Υ'))	AS `Τύπος`,
						poso																			AS `Χρέωση`,
						0																				AS `Προοδευτικό Υπόλοιπο`,
						0																				AS `Ι.Κ.Α`,
						0																				AS `Ε.Φ.Κ.Α`,
						0																				AS `Φ.Μ.Υ`,
						sxolia																			AS `Σχόλια Κίνησης`,
						CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)								AS `Ημ. Καταχώρησης`,
						remfuser																		AS `Χρήστης Καταχώρησης`,
				        CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)									AS `Ημ. Τελευταίας Τροποποίησης`,
					    remuser																			AS `Χρήστης Τελευταίας Τροποποίησης`

					FROM [DEM_DB].m0_asfalistika_tameia_apodosh
		            [%%WHERE_1%%]
			        [%%HAVING_1%%]
				    [%%GROUP_1%%]

					UNION

					SELECT
						CONCAT('Π-', nr01)															AS `Κωδ.`,
						LAST_DAY(CAST(CONCAT(YEAR, '-', MONTH, '-01') AS DATE))							AS `Ημερομηνία Κίνησης`,
						CAST(CONCAT(YEAR, '-', MONTH, '-01') AS DATETIME)								AS `Περίοδος (Από)`,
						LAST_DAY(CAST(CONCAT(YEAR, '-', MONTH, '-01') AS DATETIME))						AS `Περίοδος (Έως)`,
						'Μισθοδοσία'																	AS `Τύπος`,
						0																				AS `Χρέωση`,
						0																				AS `Προοδευτικό Υπόλοιπο`,
						SUM(IFNULL(ika_ergazomenou, 0)) + SUM(IFNULL(ika_ergodoth, 0))					AS `Ι.Κ.Α`,
						SUM(IFNULL(efka, 0))															AS `Ε.Φ.Κ.Α`,
						SUM(IFNULL(fmy, 0))																AS `Φ.Μ.Υ`,
						''																				AS `Σχόλια Κίνησης`,
						CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)								AS `Ημ. Καταχώρησης`,
						remfuser																		AS `Χρήστης Καταχώρησης`,
				        CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)									AS `Ημ. Τελευταίας Τροποποίησης`,
					    remuser																			AS `Χρήστης Τελευταίας Τροποποίησης`
						
					FROM [DEM_DB].m0_ergazomenoi_misthodosia
					[%%WHERE_2%%]
					[%%GROUP_2%%]
					[%%HAVING_2%%]

					[%%ORDER%%]

				) AS Table1"


            ' This replacement must run before the Select Case, because it brings in the
            ' [%%WHERE_YPOL_2%%] placeholder that the type-specific branches replace next.
            Dim Temp_Str_Query As String = Query_GV_List
            Temp_Str_Query = Temp_Str_Query.Replace("[%%PISTWSH_YPOL%%]", "(SELECT SUM(poso) FROM [DEM_DB].m0_asfalistika_tameia_apodosh [%%WHERE_YPOL_2%%])")
            ' Payroll periods count toward the carry-over when their first day falls before the
            ' start date. With a start on the 15th, that month's payroll (starting the 1st) goes
            ' into the carry-over and is left out of the in-range rows, which need the period
            ' start to be between the two dates.
            Temp_Str_Query = Temp_Str_Query.Replace("[%%WHERE_YPOL_1%%]", "WHERE CAST(CONCAT(YEAR, '-', MONTH, '-01') AS DATETIME) < '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'")
            ' The carry-over branch sums without GROUP BY, so it gives a single row. This HAVING
            ' drops that row when the balance is exactly 0.
            Temp_Str_Query = Temp_Str_Query.Replace("[%%HAVING_YPOL%%]", "HAVING `Προοδευτικό Υπόλοιπο` <> 0")
            ' The value "0" takes all three contribution columns together, while "1", "2" and "3"
            ' narrow every part to one column and one typos value. Any other value leaves the
            ' type-specific placeholders in the query text.
            Select Case RDG_Typos.EditValue.ToString
                Case "0"
                    ' The carry-over balance is the sum of poso before the start date minus the
                    ' sum of every payroll contribution before it. Each side is wrapped in IFNULL,
                    ' so an empty side counts as 0.
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%XREWSH_YPOL%%]", "(SUM(ika_ergazomenou) + SUM(ika_ergodoth) + SUM(efka) + SUM(fmy))")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%WHERE_YPOL_2%%]", "WHERE hmeromhnia < '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'")
                    ' For "0", the Πίστωση column adds the three contribution columns, which makes
                    ' it equal to Σύνολο. No HAVING is added, so every payment type and every
                    ' non-zero payroll period stays.
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%PISTWSH%%]", "`Ι.Κ.Α` + `Ε.Φ.Κ.Α` +`Φ.Μ.Υ`")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%HAVING_1%%]", "")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%HAVING_2%%]", "")
                Case "1"
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%XREWSH_YPOL%%]", "(SUM(ika_ergazomenou) + SUM(ika_ergodoth))")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%WHERE_YPOL_2%%]", "WHERE typos = 1 AND hmeromhnia < '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%PISTWSH%%]", "`Ι.Κ.Α`")
                    ' The payment rows are filtered by their generated Τύπος label, which matches
                    ' typos = 1 in the CASE-like IF chain. The carry-over instead filters the raw
                    ' typos column.
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%HAVING_1%%]", "HAVING `Τύπος` = 'Πληρωμή Ι.Κ.Α'")
                    ' A payroll period is kept only when its summed Ι.Κ.Α part is non-zero, so
                    ' months that contributed only to other types drop out.
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%HAVING_2%%]", "HAVING `Ι.Κ.Α` <> 0")
                Case "2"
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%XREWSH_YPOL%%]", "(SUM(efka))")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%WHERE_YPOL_2%%]", "WHERE typos = 2 AND hmeromhnia < '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%PISTWSH%%]", "`Ε.Φ.Κ.Α`")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%HAVING_1%%]", "HAVING `Τύπος` = 'Πληρωμή Ε.Φ.Κ.Α'")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%HAVING_2%%]", "HAVING `Ε.Φ.Κ.Α` <> 0")
                Case "3"
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%XREWSH_YPOL%%]", "(SUM(fmy))")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%WHERE_YPOL_2%%]", "WHERE typos = 3 AND hmeromhnia < '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%PISTWSH%%]", "`Φ.Μ.Υ`")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%HAVING_1%%]", "HAVING `Τύπος` = 'Πληρωμή Φ.Μ.Υ'")
                    Temp_Str_Query = Temp_Str_Query.Replace("[%%HAVING_2%%]", "HAVING `Φ.Μ.Υ` <> 0")
            End Select
            ' The payment rows use both ends of the range inclusively. Both dates are written as
            ' yyyy/MM/dd literals.
            Temp_Str_Query = Temp_Str_Query.Replace("[%%WHERE_1%%]", "WHERE hmeromhnia BETWEEN '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") &
                                            "' AND '" & Convert.ToDateTime(DT_Date_Ews.EditValue).ToString("yyyy/MM/dd") & "'")
            ' The payment branch has no grouping, so each row of m0_asfalistika_tameia_apodosh in
            ' the range becomes one row.
            Temp_Str_Query = Temp_Str_Query.Replace("[%%GROUP_1%%]", "")
            ' The WHERE drops payroll rows where all four amounts are 0 before grouping, then
            ' keeps periods whose first day lies within the range.
            Temp_Str_Query = Temp_Str_Query.Replace("[%%WHERE_2%%]", "WHERE (ika_ergazomenou <> 0 OR ika_ergodoth <> 0 OR efka <> 0 OR fmy <> 0) AND CAST(CONCAT(YEAR, '-', MONTH, '-01') AS DATETIME) BETWEEN '" &
                                            Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "' AND '" & Convert.ToDateTime(DT_Date_Ews.EditValue).ToString("yyyy/MM/dd") & "'")
            ' Grouping on the period start gives one row per payroll month. The employee amounts
            ' are summed, and the row's date is the month's last day.
            Temp_Str_Query = Temp_Str_Query.Replace("[%%GROUP_2%%]", "GROUP BY `Περίοδος (Από)`")
            ' The ORDER BY is placed after the third branch, inside the derived table Table1.
            Temp_Str_Query = Temp_Str_Query.Replace("[%%ORDER%%]", "ORDER BY `Ημερομηνία Κίνησης`")

            ' DataSet table names must be unique, so the previous View_Main is removed before the
            ' fresh result is added under the same name.
            If TMP_DataSet.Tables.Contains("View_Main") Then
                TMP_DataSet.Tables.Remove("View_Main")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(Temp_Str_Query, "View_Main"))
            ' The grid is rebound to the new table instance. The removed table is no longer
            ' referenced by TMP_DataSet.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            ' Closes any wait form that is visible before the error dialog is shown.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid to its default layout. It unchecks both toggles, deletes the stored layout
    ''' of every view, rebuilds the main view and then reloads the data.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form and its new description paint before the work that
            ' follows blocks the UI thread.
            Application.DoEvents()

            ' Unchecking raises the CheckedChanged handlers below, which hide the find panel and
            ' filter bar items and clear the find text and column filters.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Each view in the collection is taken as a BandedGridView. A view of another type
            ' throws and ends in the Catch.
            For Each Current_View As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Name, Current_View.Name)
            Next
            Fr_Arxikopoihsh_View_Main()
            ' PerformClick runs the refresh button's own handler, so the reload follows the same
            ' path as a user click.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally closes the wait form after both success and failure, which covers the
            ' path where no exception is raised.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case Else
                    ' The find text is cleared before the panel is hidden, so the rows shown no
                    ' longer depend on find text from the hidden panel.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    ' The find-mode selector is shown only while the find panel is shown.
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' "1" makes the find panel highlight matches while keeping all rows. "2" makes it hide the
    ''' rows that do not match, and any other value leaves the behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    ' When filtering is switched back on, the filter stored for the chosen lookup
                    ' key is applied again. The row looked up by that key supplies the filter
                    ' string, and the [Χωρίς Φίλτρο] entry holds an empty one.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim DR As DataRowView
                        DR = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = DR("Filter").ToString
                    End If
                Case Else
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' ClearColumnsFilter removes both auto-filter-row entries and any saved filter
                    ' that was applied, so turning the option off shows every row.
                    GV_List.ClearColumnsFilter()
            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the filter lookup from a fixed first entry, with key '-1' and an empty filter, plus
    ''' the rows of m0_settings_layout_filters. Only rows of Type 'Filter' for the current user and
    ''' this form's Name are taken.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim Tmp_Str As String = "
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
				  AND User = '" & MySqlHelper.EscapeString(My.Forms.MainForm.Username & "") & "'
				  AND Form_Name = '" & Name & "'"

            If TMP_DataSet.Tables.Contains("Filters") Then
                TMP_DataSet.Tables.Remove("Filters")
            End If
            ' The table is replaced rather than appended to, for the same unique-name reason as
            ' View_Main.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Tmp_Str, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns builds lookup columns from the bound table, so the two column
            ' adjustments after it find the Κωδ. and Filter columns.
            REP_LUE_Row_Filter.PopulateColumns()
            ' Index 1 is the Όνομα Φίλτρου column, so typing in the lookup searches filter names
            ' rather than keys.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The raw filter string stays in the data for Chk_Show_Row_Filters_CheckedChanged to
            ' read but is not shown in the dropdown.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' Clearing the selection after a reload stops a key from the previous table from
            ' pointing into the new one.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
