' Builds the customer list on this form and manages the saved row filters that users apply to it.
' The refresh handler shows a wait form and calls Fr_Run_Refresh_Query, which fills in the SQL
' placeholders from the status radio group and the top-N options. It then swaps the result into
' TMP_DataSet as "View_Main" and binds the grid to it. Saved filters are rows in
' m0_settings_layout_filters keyed by user and form name. Fr_Load_Row_Filters loads them into the
' lookup, whose selection drives GV_List.ActiveFilterString through
' LUE_Row_Filter_EditValueChanged. The save, update and delete handlers each write to the table
' and then reload the lookup.
Imports System.ComponentModel
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraTab

Partial Public Class Tziros_Promhtheytwn
    Inherits DevExpress.XtraEditors.XtraForm


    ' Ονόματα πεδίων ετών

    Private Sub BTN_Refresh_Grid_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        ' Fr_Run_Refresh_Query catches and reports its own errors, so this Catch mostly sees
        ' wait-form failures. The Finally closes the wait form whether or not the query succeeded.
        Try
            ' The wait form is shown only if it is not already up, because
            ' BTN_Restore_Layout_ItemClick reaches this handler through PerformClick while its own
            ' wait form is visible. In that case this handler reuses that wait form and closes it
            ' in its Finally.
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Fr_Run_Refresh_Query()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    Private Sub Fr_Run_Refresh_Query()
        Try

            ' Two placeholders, [%%PELATES%%] and [%%Top_10%%], are replaced below before the
            ' query runs. For the annual figure, the total of t01.p04 is divided by the years
            ' since the earliest t01.p02, with a floor of one year. For example, a total of 10000
            ' with a first movement 730 days ago gives 730 / 365 = 2, so 5000.00. A first movement
            ' 100 days ago keeps the divisor at 1, giving 10000. With no t01 rows the sum is NULL,
            ' so IFNULL yields 0. Year1 to Year6 are the current year and the five years before
            ' it.
            Dim sql As String = "SELECT
                IF(a00.p0400, 'F', 'T')                                                         AS `Ενεργός`,                
                a00.nr01                                                                        AS `Κωδ.`,
                a00.p20                                                                         AS `ΑΦΜ`,
                a00.p19                                                                         AS `Επωνυμία`,
                i23.p02                                                                         AS `Τιμοκατάλογος`,
                IFNULL(a05.p02, '')                                                             AS `Κατηγορία`,
                CONCAT(a00.p8, IF(a00.p8 <> '' AND a00.p9 <> '', ' / ', ''), a00.p9)            AS `Τηλέφωνα Επικοινωνίας`,
                a00.remfdate                                                                    AS `Άνοιγμα Λογαριασμού`,
                (SELECT MIN(p02) FROM t01 WHERE t01.p01 = a00.p21)                              AS `1η Κίνηση Λογαριασμού`,
                IFNULL((SELECT SUM(IFNULL(t01.p04, 0)) FROM t01 WHERE t01.p01 = a00.p21), 0)    AS `Τζίρος (Σύνολο)`,
                    IFNULL((SELECT
                        ROUND(  
                            (SELECT SUM(IFNULL(t01.p04, 0)) FROM t01 WHERE t01.p01 = a00.p21) /
                            (SELECT IF(DATEDIFF(CURRENT_DATE, MIN(p02)) / 365 <1, 1, (DATEDIFF(CURRENT_DATE, MIN(p02))) / 365) FROM t01 WHERE t01.p01 = a00.p21)
                            ,2)
                    ), 0)                                                                                                                                                               AS `Τζίρος (Ετήσιος)`,
                IFNULL((SELECT SUM(IFNULL(t01.p04, 0)) FROM t01 WHERE t01.p01 = a00.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)), 0)                                                     AS `Year1`,
                IFNULL((SELECT SUM(IFNULL(t01.p04, 0)) FROM t01 WHERE t01.p01 = a00.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-1), 0)                                                   AS `Year2`,
                IFNULL((SELECT SUM(IFNULL(t01.p04, 0)) FROM t01 WHERE t01.p01 = a00.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-2), 0)                                                   AS `Year3`,
                IFNULL((SELECT SUM(IFNULL(t01.p04, 0)) FROM t01 WHERE t01.p01 = a00.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-3), 0)                                                   AS `Year4`,
                IFNULL((SELECT SUM(IFNULL(t01.p04, 0)) FROM t01 WHERE t01.p01 = a00.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-4), 0)                                                   AS `Year5`,
                IFNULL((SELECT SUM(IFNULL(t01.p04, 0)) FROM t01 WHERE t01.p01 = a00.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-5), 0)                                                   AS `Year6`,
                (SELECT CONCAT(p03, '€ // ', DATEDIFF(CURRENT_DATE, p02), ' Days // ', DATE_FORMAT(p02, '%d/%m/%Y')) FROM t01 WHERE p01= a00.p21 AND p03 > 0 ORDER BY p02 DESC LIMIT 1) AS `Χρέωση`,
                (SELECT CONCAT(p04, '€ // ', DATEDIFF(CURRENT_DATE, p02), ' Days // ', DATE_FORMAT(p02, '%d/%m/%Y')) FROM t01 WHERE p01= a00.p21 AND p04 > 0 ORDER BY p02 DESC LIMIT 1) AS `Πίστωση`,
                SUM(IFNULL(t01.p04,0)-IFNULL(t01.p03,0))                                                                                                                                AS `Υπόλοιπο`,
                a00.p27		                                                                                                                                                            AS `Ποσό`,
		    	a14.p012                                                                                                                                                                AS `Ημέρες`,
			    a14.p01		                                                                                                                                                            AS `Τρόπος Είσπραξης`
            FROM a00
            LEFT JOIN t01 ON a00.p21 = t01.p01
            LEFT JOIN t00 ON t01.p01 = t00.p01
            LEFT JOIN a14 ON a00.p02 = a14.nr01 
            LEFT JOIN i23 ON a00.p48 = i23.p01
            LEFT JOIN a05 ON a00.p03 = a05.p01
            [%%PELATES%%]
            GROUP BY a00.nr01
            [%%Top_10%%]"

            ' Value 1 keeps every row. Value 2 keeps only rows whose a00.p0400 is false, which the
            ' first column shows as 'T'. Value 3 keeps only rows whose a00.p0400 is true.
            Select Case CInt(RDG_Pelates_Katastash.EditValue)
                Case 1
                    sql = sql.Replace("[%%PELATES%%]", "")
                Case 2
                    sql = sql.Replace("[%%PELATES%%]", " WHERE a00.p0400 = False")
                Case 3
                    sql = sql.Replace("[%%PELATES%%]", " WHERE a00.p0400 = True")
            End Select

            ' When checked, the list is limited to accounts whose first movement is before the
            ' cutoff and is ranked by annual turnover. An account with no movements has a NULL
            ' first-movement date, so the HAVING comparison is not true and the account is
            ' dropped.
            If Chk_Top10.Checked Then

                ' The cutoff is built as year-month-day with zero padding. For example, on 7
                ' March 2025 with 3 years it becomes '2022-03-07' (on 29 February, the 28th). The
                ' HAVING takes the placeholder's place, so the ORDER BY and LIMIT are appended after it.
                sql = sql.Replace("[%%Top_10%%]", " HAVING `1η Κίνηση Λογαριασμού` < '" & Date.Now.AddYears(-CInt(Spin_Top10_Years.EditValue)).ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "'")
                ' The LIMIT is the spin value as an integer. For example, 10 returns at most ten
                ' rows with the highest `Τζίρος (Ετήσιος)`.
                sql &= " ORDER BY `Τζίρος (Ετήσιος)` DESC LIMIT " & CInt(Spin_Top10_Count.EditValue)
            Else
                ' Without the top-N option there is no HAVING and no LIMIT, and rows are ordered
                ' by total turnover.
                sql = sql.Replace("[%%Top_10%%]", " ORDER BY `Τζίρος (Σύνολο)` DESC")
            End If


            ' A DataSet cannot hold two tables with the same name, so the previous "View_Main"
            ' must be removed before the new result is added under that name.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(sql, "View_Main"))
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")



        Catch ex As Exception
            ' The grid is unbound on failure because the old table may already have been removed
            ' from TMP_DataSet by this point.
            Grid_List.DataSource = Nothing
            XtraMessageBox.Show("Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Resets the grid to its initial state by unchecking the find and row-filter toggles. Their
    ''' CheckedChanged handlers hide the panels and clear filters. It then deletes the stored layout
    ''' of every view and reinitialises and reloads the list.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form paint before the layout work starts on the UI thread.
            Application.DoEvents()


            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False
            ' Each view in the collection is typed as BandedGridView in the loop, so the stored
            ' layout is deleted per view name for this form.
            For Each VIEW As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, VIEW.Name)
            Next

            ' This runs only after every stored layout has been deleted.
            Fr_Arxikopoihsh_View_Main()

            ' PerformClick runs BTN_Refresh_Grid_ItemClick, which finds the wait form already
            ' visible, updates its text and closes it in its own Finally. The visibility check in
            ' this method's Finally then skips a second close.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' The wait form is closed before the message box so that it does not sit over the
            ' error message.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Shows or hides the grid's find panel together with the Find_Type selector, which only
    ''' matters while the panel is visible.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always

                Case False
                    ' The find text is cleared before the panel is hidden, so rows are not left
                    ' filtered by text the user can no longer see.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False

                    Find_Type.Visibility = BarItemVisibility.Never

            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' "1" makes the find panel highlight matches among all rows, and "2" hides non-matching rows.
    ''' Any other value leaves the behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1" : GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
            Case "2" : GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        End Select
    End Sub
    ''' <summary>
    ''' Turning row filters on shows the saved-filter lookup and menu and enables the grid's filter
    ''' UI and auto-filter row. Turning them off hides these and clears every column filter.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' Turning filters off cleared the grid filter but kept the lookup selection,
                    ' so the selected saved filter is reapplied when filters are turned back on.
                    ' The "[Χωρίς Φίλτρο]" row has an empty filter string and leaves the grid
                    ' unfiltered.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim selectedRow As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = selectedRow("Filter").ToString
                    End If

                Case Else
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()


            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the current user's saved filters for this form into the lookup's data source. A fixed
    ''' first row with key '-1', the name "[Χωρίς Φίλτρο]" and an empty filter string is prepended
    ''' by the UNION.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim sql As String = "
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
				  AND Form_Name = '" & Me.Name & "'"

            ' As with "View_Main", the old "Filters" table is removed first so that the reloaded
            ' one can be added under the same name.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(sql, "Filters"))

            ' The lookup shows the filter name, keys rows by `Κωδ.`, searches on the name column
            ' (index 1), and hides the filter text column.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' The selection is reset after every reload. When a value was selected,
            ' LUE_Row_Filter_EditValueChanged then clears the grid's active filter.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' The grid filter always follows the lookup. No selection clears it, and a selection applies
    ''' the stored filter string of the row with that key.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim selectedRow As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                GV_List.ActiveFilterString = selectedRow("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Save_Filter_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try

            ' A filter can be saved only when the grid currently has a non-empty active filter
            ' string.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim NEW_FILTER As New TextEdit
            Dim INPUT As New XtraInputBoxArgs
            INPUT.Caption = "Νέο Φίλτρο"
            INPUT.Prompt = "Όνομα Φίλτρου:"
            INPUT.Editor = NEW_FILTER
            INPUT.DefaultButtonIndex = 0
            ' XtraInputBox.Show returns Nothing when the dialog is cancelled, and the If below
            ' then skips the save.
            Dim Filter_Name As Object = XtraInputBox.Show(INPUT)

            If Filter_Name IsNot Nothing Then
                ' The name is passed through String_Limit with 50 before it is stored.
                Filter_Name = String_Limit(Filter_Name.ToString, 50)
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Filter_Name.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")
                ' The lookup must be reloaded first so that the inserted row exists in the
                ' "Filters" table before it is searched for and selected.
                Fr_Load_Row_Filters()
                ' Newest_Filter_Row is given the reloaded table and the entered name. Nothing here
                ' stops two filters from sharing a name.
                Dim selectedRow As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Filter_Name)
                ' Setting the lookup value applies the just-saved filter to the grid through
                ' LUE_Row_Filter_EditValueChanged.
                LUE_Row_Filter.EditValue = CULng(selectedRow("Κωδ."))
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Delete_Filter_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The selected row's name is read only to show it in the confirmation prompt.
            Dim selected As String = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)("Όνομα Φίλτρου").ToString
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & selected & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' After the row is deleted, the column filters are cleared and the lookup is
                ' reloaded, which also resets its selection to Nothing.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Update_Filter_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try

            ' The '-1' row is the built-in "no filter" entry and has no database row to update, so
            ' it is rejected along with an empty selection.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is captured before Fr_Load_Row_Filters runs, because that reload sets the
            ' lookup's value to Nothing.
            Dim selectedKod As String = LUE_Row_Filter.EditValue.ToString

            ' Only the stored filter text is replaced, taken from the grid's current active
            ' filter. The filter's name is kept.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & selectedKod & "'")

            Fr_Load_Row_Filters()
            ' Reselecting the same key after the reload applies the updated filter string to the
            ' grid through LUE_Row_Filter_EditValueChanged.
            LUE_Row_Filter.EditValue = CULng(selectedKod)
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
