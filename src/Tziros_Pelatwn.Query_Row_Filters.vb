' Fills a grid with one row per a01 record and turnover totals drawn from its t01 movements, and
' lets each user keep named row filters for this form. The refresh button shows a wait form and
' calls Fr_Run_Refresh_Query. That method fills the query's two placeholders from the status radio
' group and the top-list check box, then replaces the "View_Main" table in TMP_DataSet and binds
' it to Grid_List. Saved filters live in m0_settings_layout_filters, keyed by user and form name.
' Fr_Load_Row_Filters rebuilds the "Filters" table behind the lookup after every save, update or
' delete, and a lookup change sets GV_List.ActiveFilterString from the chosen row.
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevExpress.Data.Helpers
Imports DevExpress.DataProcessing.InMemoryDataProcessor
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class Tziros_Pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The wait form is shown only when it is not already up, because BTN_Restore_Layout reaches
    ''' this handler through PerformClick while its own wait form is visible. This Finally closes it
    ''' in both cases.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' Fr_Run_Refresh_Query catches its own errors and reports them itself, so this Catch
            ' mostly sees failures of the wait-form calls.
            Call Fr_Run_Refresh_Query()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the list query and binds the result. GROUP BY a01.nr01 gives one row per record. The
    ''' correlated subqueries on t01.p01 = a01.p21 compute their figures separately, while the
    ''' balance column is summed over the joined rows. Year1 to Year6 hold the current year and the
    ''' five years before it. The charge and credit columns show the latest movement with a positive
    ''' p03 or p04, as amount, days since and date.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        ' Annual turnover is the total divided by the years since the first movement, with at
        ' least 1 year. For example, 12000 over 730 days gives 730/365 = 2 and a result of
        ' 6000.00. A total of 500 over 100 days uses divisor 1 and gives 500.00. With no movements
        ' the subquery is NULL and IFNULL gives 0.
        Try
            'DEFINE QUERY
            Dim SQL_Query As String = "SELECT
                IF(a01.p0400, 'F', 'T')                                                         AS `Ενεργός`,                
                a01.nr01                                                                        AS `Κωδ.`,
                a01.p20                                                                         AS `ΑΦΜ`,
                a01.p19                                                                         AS `Επωνυμία`,
                i23.p02                                                                         AS `Τιμοκατάλογος`,
                IFNULL(a03.p02, '')                                                             AS `Κατηγορία`,
                CONCAT(a01.p8, IF(a01.p8 <> '' AND a01.p9 <> '', ' / ', ''), a01.p9)            AS `Τηλέφωνα Επικοινωνίας`,
                a01.remfdate                                                                    AS `Άνοιγμα Λογαριασμού`,
                (SELECT MIN(p02) FROM t01 WHERE t01.p01 = a01.p21)                              AS `1η Κίνηση Λογαριασμού`,
                IFNULL((SELECT SUM(IFNULL(t01.p03, 0)) FROM t01 WHERE t01.p01 = a01.p21), 0)    AS `Τζίρος (Σύνολο)`,
                    IFNULL((SELECT
                        ROUND(  
                            (SELECT SUM(IFNULL(t01.p03, 0)) FROM t01 WHERE t01.p01 = a01.p21) /
                            (SELECT IF(DATEDIFF(CURRENT_DATE, MIN(p02)) / 365 <1, 1, (DATEDIFF(CURRENT_DATE, MIN(p02))) / 365) FROM t01 WHERE t01.p01 = a01.p21)
                            ,2)
                    ), 0)                                                                                                                                                               AS `Τζίρος (Ετήσιος)`,
                IFNULL((SELECT SUM(IFNULL(t01.p03, 0)) FROM t01 WHERE t01.p01 = a01.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)), 0)                                                     AS `Year1`,
                IFNULL((SELECT SUM(IFNULL(t01.p03, 0)) FROM t01 WHERE t01.p01 = a01.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-1), 0)                                                   AS `Year2`,
                IFNULL((SELECT SUM(IFNULL(t01.p03, 0)) FROM t01 WHERE t01.p01 = a01.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-2), 0)                                                   AS `Year3`,
                IFNULL((SELECT SUM(IFNULL(t01.p03, 0)) FROM t01 WHERE t01.p01 = a01.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-3), 0)                                                   AS `Year4`,
                IFNULL((SELECT SUM(IFNULL(t01.p03, 0)) FROM t01 WHERE t01.p01 = a01.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-4), 0)                                                   AS `Year5`,
                IFNULL((SELECT SUM(IFNULL(t01.p03, 0)) FROM t01 WHERE t01.p01 = a01.p21 AND YEAR(t01.p02) = YEAR(CURRENT_DATE)-5), 0)                                                   AS `Year6`,
                (SELECT CONCAT(p03, '€ // ', DATEDIFF(CURRENT_DATE, p02), ' Days // ', DATE_FORMAT(p02, '%d/%m/%Y')) FROM t01 WHERE p01= a01.p21 AND p03 > 0 ORDER BY p02 DESC LIMIT 1) AS `Χρέωση`,
                (SELECT CONCAT(p04, '€ // ', DATEDIFF(CURRENT_DATE, p02), ' Days // ', DATE_FORMAT(p02, '%d/%m/%Y')) FROM t01 WHERE p01= a01.p21 AND p04 > 0 ORDER BY p02 DESC LIMIT 1) AS `Πίστωση`,
                SUM(IFNULL(t01.p03,0)-IFNULL(t01.p04,0))                                                                                                                                AS `Υπόλοιπο`,
                a01.p27		                                                                                                                                                            AS `Ποσό`,
		    	a14.p012                                                                                                                                                                AS `Ημέρες`,
			    a14.p01		                                                                                                                                                            AS `Τρόπος Είσπραξης`
            FROM a01
            LEFT JOIN t01 ON a01.p21 = t01.p01
            LEFT JOIN t00 ON t01.p01 = t00.p01
            LEFT JOIN a14 ON a01.p02 = a14.nr01 
            LEFT JOIN i23 ON a01.p48 = i23.p01
            LEFT JOIN a03 ON a01.p03 = a03.p01
            [%%PELATES%%]
            GROUP BY a01.nr01
            [%%Top_10%%]"


            ' Value 1 adds no WHERE. Value 2 keeps rows with p0400 false, which the first column
            ' shows as 'T', and value 3 keeps rows with p0400 true, shown as 'F'.
            Select Case CInt(RDG_Pelates_Katastash.EditValue)
                Case 1
                    SQL_Query = SQL_Query.Replace("[%%PELATES%%]", "")
                Case 2
                    SQL_Query = SQL_Query.Replace("[%%PELATES%%]", " WHERE a01.p0400 = False")
                Case 3
                    SQL_Query = SQL_Query.Replace("[%%PELATES%%]", " WHERE a01.p0400 = True")
            End Select

            If Chk_Top10.Checked = True Then
                ' HAVING is used because the first-movement column is a select-list alias, which
                ' WHERE cannot see. The cutoff is today with the year moved back by the spin
                ' value. Example: 3 years on 15 March 2024 gives '2021-03-15'. Customers with no
                ' movements have a NULL first date, so the comparison fails and they drop out.
                SQL_Query = SQL_Query.Replace("[%%Top_10%%]", " HAVING `1η Κίνηση Λογαριασμού` < '" & Date.Now.AddYears(-CInt(Spin_Top10_Years.EditValue)).ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "'")
                ' The ORDER BY is appended after the replaced placeholder, which is the last text
                ' in the query, so it follows the HAVING as SQL requires. A count spin of 10 adds
                ' "LIMIT 10", taking the rows with the highest annual turnover.
                SQL_Query = SQL_Query & " ORDER BY `Τζίρος (Ετήσιος)` DESC LIMIT " & CInt(Spin_Top10_Count.EditValue)
            Else
                ' Without the top list, every row that passed the status filter is returned,
                ' sorted by total turnover from highest to lowest.
                SQL_Query = SQL_Query.Replace("[%%Top_10%%]", " ORDER BY `Τζίρος (Σύνολο)` DESC")
            End If

            'REMOVE VIEW FROM DATASET
            If TMP_DataSet.Tables.Contains("View_Main") Then
                ' The old table is removed first because DataSet.Tables.Add throws
                ' DuplicateNameException when a table of the same name is already present.
                TMP_DataSet.Tables.Remove("View_Main")
            End If

            'ADD LIST TO DATASET
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main"))

            'LOAD THE TABLE INTO THE DATAGRID
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            ' The old table may already have been removed from TMP_DataSet when the error happens,
            ' so the grid is unbound and left empty.
            Grid_List.DataSource = Nothing
            XtraMessageBox.Show("Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid. DoEvents lets the wait form paint before the work starts. Unchecking the
    ''' two check items runs their CheckedChanged handlers, which hide the find and filter panels
    ''' and clear the filters. Stored layouts are then dropped, the view is set up again by
    ''' Fr_Arxikopoihsh_View_Main, and the data is reloaded through the refresh button.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            'DOEVENTS
            System.Windows.Forms.Application.DoEvents()

            'UNCHECK FIND
            Chk_Show_Find.Checked = False

            'UNCHECK FILTERS
            Chk_Show_Row_Filters.Checked = False

            'RESTORE LAYOUT
            For Each View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                ' Each view in the grid is cast to BandedGridView, and its name is passed together
                ' with the form name to Delete_Grid_Layout.
                Delete_Grid_Layout(Me.Name, View.Name)
            Next

            'SET ACTIVE FILTER STRING
            Call Fr_Arxikopoihsh_View_Main()

            'PERFOM ITEMCLICK EVENT
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the error box so the dialog does not appear behind
            ' it. The visibility check in Finally then skips a second close.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' When unchecked, the find text is cleared before the panel is hidden, so a hidden panel
    ''' leaves no search applied to the rows. Find_Type is shown only while the find panel is
    ''' visible.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case False
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' "1" makes the find panel highlight matches, and "2" makes it hide rows that do not match.
    ''' Any other value leaves the behavior unchanged.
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
    ''' Unchecking clears the column filters. Checking the item again therefore reapplies the filter
    ''' string of the saved filter still selected in LUE_Row_Filter, so the visible rows match the
    ''' lookup again.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        'GET ROW DATA
                        Dim myRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)

                        'SET FILTER STRING
                        GV_List.ActiveFilterString = myRow("Filter").ToString()
                    End If

                Case False
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the lookup's "Filters" table. A fixed first row with key '-1' and an empty filter
    ''' is united with the saved filters of the current user for this form name, so choosing that
    ''' row clears the grid filter. Setting EditValue to Nothing at the end raises EditValueChanged
    ''' when a filter had been selected, and that clears GV_List.ActiveFilterString. Callers that
    ''' want a filter kept must set the key again after this call.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim SQL_Query As String

            'LOAD USER FILTERS INTO LUE
            SQL_Query = "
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

            'REMOVE TABLE IF EXISTS
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")

            'ADD TABLE TO DATASET
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Filters"))

            'REPOSITORY ITEM LUE
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            ' The key column is the value member that GetDataSourceRowByKeyValue searches in the
            ' handlers. The name column is what the user sees, and index 1 makes typing search by
            ' that name.
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()

            'SET AUTO SEARCH COLUMN INDEX
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

            'SET COL WIDTH
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15

            'HIDE COLUMNS
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            'SET VALUE AS NOTHING
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing clears the grid filter. Any other key looks up its row and applies its stored filter
    ''' string, which is empty for the '-1' row.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            'CURRENT EDITVALUE IS NOTHING
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
                Exit Sub
            End If

            'GET ROW DATA
            Dim myRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)

            'SET FILTER STRING
            GV_List.ActiveFilterString = myRow("Filter").ToString()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid's current filter under a name the user types. The insert writes the user,
    ''' form name and type 'Filter', matching the WHERE in Fr_Load_Row_Filters, so the new row
    ''' appears after the reload. Selecting it afterwards reapplies the same filter string that the
    ''' reload cleared.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' In a single-line If the statements after the colon belong to the If, so Exit Sub
            ' runs only when the filter is empty.
            If GV_List.ActiveFilterString.ToString() = "" Then XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error) : Exit Sub

            'CREATE INPUT BOX AND DEFINE PROPERTIES
            Dim TXT_Input As New DevExpress.XtraEditors.TextEdit
            ' The TextEdit is used as the input box editor, and its value is what
            ' XtraInputBox.Show returns. The result is Nothing when the user cancels, which skips
            ' the save.
            Dim Input_Args As New XtraInputBoxArgs
            Input_Args.Caption = "Νέο Φίλτρο"
            Input_Args.Prompt = "Όνομα Φίλτρου:"
            Input_Args.Editor = TXT_Input
            Input_Args.DefaultButtonIndex = 0

            'SHOW INPUT BOX AND SAVE VALUE
            Dim Input As Object = XtraInputBox.Show(Input_Args)

            'USER DID NOT PRESSED CANCEL
            If Not Input Is Nothing Then

                'STRING LIMIT
                Input = String_Limit(Input.ToString(), 50)

                'INSERT QUERY
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Input.ToString()) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                'RELOAD FILTERS
                Fr_Load_Row_Filters()

                'SET NEW FILTER
                'GET ROW
                Dim myRow As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Input)
                ' The new row is found by name, so the lookup uses the same name trimmed to 50
                ' characters that was inserted. Names are not checked for duplicates before the
                ' insert, so of the rows with that name the highest key, the newest, is taken.
                LUE_Row_Filter.EditValue = CULng(myRow.Item("Κωδ."))

                'SHOW MESSAGE
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter by its nr01 key after a Yes in the confirmation box. The
    ''' name shown in the question comes from the lookup's row for that key. The column filters are
    ''' cleared and the lookup is reloaded, which leaves nothing selected.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error) : Exit Sub
            Dim selectedFilterName As String = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView).Item("Όνομα Φίλτρου").ToString()

            'USER CONFIRMED
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & selectedFilterName & "] ?", "Μήνυμα Επιβεβαίωσης", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                'DELETE FILTER
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString() & "'")

                'CLEAR FILTER
                GV_List.ClearColumnsFilter()

                'RELOAD YOUR FILTERS
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the stored filter string of the selected saved filter with the grid's current
    ''' filter and keeps its name. The '-1' row is rejected because it is not stored. The reload
    ''' clears the selection, so the saved key is set again, which reapplies the filter just
    ''' written.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString() = "-1" Then XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error) : Exit Sub

            'GET ITEM ID
            Dim Filter_Code As String = LUE_Row_Filter.EditValue.ToString()

            'UPDATE FILTER
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Filter_Code & "'")

            'RELOAD FILTERS
            Fr_Load_Row_Filters()

            'SET PREV. ITEM
            LUE_Row_Filter.EditValue = CULng(Filter_Code)

            'SHOW MESSAGE
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

End Class
