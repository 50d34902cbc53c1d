' Loads a list of subscriptions from the send table into the main grid, with a child table of
' their renewals, and manages the grid's find panel and the user's saved row filters.
' Fr_Load_SQL_Query fills the placeholders of two query templates and rebuilds the View_Main and
' View_Ananewseis tables in TMP_DataSet. It then links them by a relation so each main row carries
' its renewals. Saved filters live in m0_settings_layout_filters per user and form name, are
' loaded into the Filters table, and are applied through GV_List.ActiveFilterString. Save, update
' and delete all reload that table and then reset or reselect the lookup value.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Syndromes_Send_Info
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Relations and constraints are dropped before the tables are rebuilt, and the relation is
    ''' added last. The relation needs both View_Main and View_Ananewseis to exist, so it can only
    ''' be created after both queries have run.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        ' Clears the constraints and relations from an earlier load, so the tables below can be
        ' removed and added again under the same names.
        For Table_Index = 0 To TMP_DataSet.Tables.Count - 1
            TMP_DataSet.Tables(Table_Index).Constraints.Clear()
        Next
        TMP_DataSet.Relations.Clear()

        ' The template keeps WHERE, HAVING, GROUP and ORDER as placeholders that are filled below.
        ' The select list assigns @Pos_Ananewshs on each row and reads it in the next column. For
        ' example, two renewal rows sharing the latest Hm_lhkshs with posothta 3 and 2 give 5, and
        ' a price of 10.00 then gives a forecast of 50.00. The next-renewal date is the day after
        ' the latest Hm_Lhkshs when energh is '1'. With no renewals it falls back to Schedule_Date
        ' if scheduling is enabled, otherwise to ''. The join to Ananewseis repeats each
        ' subscription once per renewal.
        Query_GV_List = "SET SESSION group_concat_max_len = 1000000;
            SET @Pos_Ananewshs = 0;
            SELECT
                Syndromes.nr01                                                                                                  AS `Κωδ.`,
                Syndromes.nr01_Pelath                                                                                           AS `Κωδ. Πελάτη`,
                IFNULL(a01.p19, '[Δεν Βρέθηκε]')                                                                                AS `Πελάτης`,
                Syndromes.nr01_yphresias                                                                                        AS `Κωδ. Υπηρεσίας`,
                IFNULL(Yphresies.perigrafh, '[Δεν Βρέθηκε]')                                                                            AS `Περιγραφή Υπηρεσίας`,
                Syndromes.sxolia                                                                                                        AS `Σχόλια`,
                IF(ISNULL(Yphresies.Periodos_Type)=1, '[Δεν Βρέθηκε]', CONCAT(Yphresies.Periodos_Pos, 'x ', Yphresies.Periodos_Type))   AS `Περιοδικότητα Ανανέωσης`,
                CAST(Syndromes.timh_pwlhshs AS DECIMAL(7,2))                                                                            AS `Τιμή Πώλησης`,

                @Pos_Ananewshs := (SELECT SUM(posothta)
                    FROM [DEM_DB].m0_syndromes_ananewseis
                    WHERE nr01_syndromhs = Syndromes.nr01
                      AND Hm_lhkshs = (SELECT MAX(Hm_lhkshs)
                                            FROM [DEM_DB].m0_syndromes_ananewseis
                                            WHERE nr01_syndromhs = Syndromes.nr01))                                                     AS `Πρόβλεψη Ποσότητας Ανανέωσης`,  

                CAST((Syndromes.timh_pwlhshs * @Pos_Ananewshs) AS DECIMAL(7,2))                                                         AS `Πρόβλεψη Τιμής Ανανέωσης`, 
                COUNT(IF(Typos_Ananewshs = 'Ανανέωση', Ananewseis.nr01, NULL))                                                          AS `Σύνολο Ανανεώσεων`,
                    
                CAST(
                    IF(Syndromes.energh = '1',
                        IFNULL(
                            (SELECT DATE_ADD(MAX(Hm_Lhkshs), INTERVAL 1 DAY) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = Syndromes.nr01),
                            IF(Syndromes.Schedule_Enabled = TRUE, Syndromes.Schedule_Date, '')
                        ),
                    '')
                AS DATETIME)                                                                                                    AS `Ημ. Επόμενης Ανανέωσης`,


                CAST(CONCAT(Syndromes.remfdate, ' ', Syndromes.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                Syndromes.remfuser														AS `Χρήστης Καταχώρησης`,
                CAST(CONCAT(Syndromes.remdate, ' ', Syndromes.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
                Syndromes.remuser														AS `Χρήστης Τελευταίας Τροποποίησης`

            FROM [DEM_DB].m0_syndromes_automations_to_send
            LEFT JOIN [DEM_DB].m0_syndromes                                  AS `Syndromes`   ON m0_syndromes_automations_to_send.nr01_syndromhs = syndromes.nr01
            LEFT JOIN [PEG_DB].a01                                                            ON Syndromes.nr01_pelath = a01.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_yphresies                        AS `Yphresies`   ON Syndromes.nr01_yphresias = Yphresies.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou             AS `Eidh_K`      ON Yphresies.nr01_eidous_katakermatismou = Eidh_K.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_ananewseis                       AS `Ananewseis`  ON Syndromes.nr01 = Ananewseis.nr01_syndromhs
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous AS `Times_Etous` ON Eidh_K.nr01 = Times_Etous.nr01_eidous AND Times_Etous.etos = YEAR(Ananewseis.Hm_Ananewshs)

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

        ' GROUP BY Syndromes.nr01 collapses the repeated rows from the renewals join back to one
        ' row per subscription. This is also what keeps the `Κωδ.` column unique for the relation
        ' added at the end.
        Dim substitutedQuery As String = Query_GV_List

        substitutedQuery = substitutedQuery.Replace("[%%WHERE%%]", "")
        substitutedQuery = substitutedQuery.Replace("[%%HAVING%%]", "")
        substitutedQuery = substitutedQuery.Replace("[%%GROUP%%]", "GROUP BY Syndromes.nr01")
        substitutedQuery = substitutedQuery.Replace("[%%ORDER%%]", "ORDER BY `Ημ. Επόμενης Ανανέωσης`")

        ' DataSet.Tables.Add rejects a second table with the same name, so any table left from the
        ' previous load is removed first.
        If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")

        TMP_DataSet.Tables.Add(RETURN_TABLE(substitutedQuery, "View_Main"))


        ' The grid is bound to the table's DefaultView, so row filters set on the grid act on this
        ' table's data.
        Dim DV_View_Main As DataView = TMP_DataSet.Tables("View_Main").DefaultView

        Grid_List.DataSource = DV_View_Main
        GV_List.RefreshData()


        ' The purchase price and purchase total depend on katakermatismos_enabled. When it is 0,
        ' the stored Timh_Agoras and Synolo_Agoras are used. Otherwise kostos_tem comes from the
        ' row in Times_Etous for the renewal start year, and the total is periodos_num × posothta
        ' × kostos_tem, for example 12 × 2 × 1.50 = 36.00. Any NULL becomes 0.
        Query_GV_Ananewseis = "SELECT
                ananewseis.nr01                                                     AS `Κωδ.`,
                ananewseis.nr01_syndromhs                                           AS `Κωδ. Συνδρομής`,
                ananewseis.Hm_Ananewshs                                             AS `Ημ. Έναρξης`,
                ananewseis.Hm_Lhkshs                                                AS `Ημ. Λήξης`,
                ananewseis.Typos_Ananewshs                                          AS `Τύπος Ανανέωσης`,
                CONCAT(ananewseis.periodos_num, 'x  ', ananewseis.periodos_type)    AS `Χρόνος Ανανέωσης`,
                ananewseis.Posothta                                                 AS `Ποσότητα`,
                ananewseis.sxolia                                                   AS `Σχόλια`,

                CAST(
                IF(yphresies.katakermatismos_enabled = 0,
                    IFNULL(ananewseis.Timh_Agoras, 0),
                    IFNULL(Times_Etous.kostos_tem, 0)
                ) AS DECIMAL (7,2))                                                 AS `Τιμή Αγοράς`,
    
                CAST(ananewseis.Timh_Pwlhshs AS DECIMAL(7,2))                       AS `Τιμή Πώλησης`,

                CAST(
                IF(yphresies.katakermatismos_enabled = 0,
                    IFNULL(ananewseis.Synolo_Agoras, 0),
                    (IFNULL(ananewseis.periodos_num, 0) * IFNULL(ananewseis.posothta, 0) * IFNULL(Times_Etous.kostos_tem, 0))
                ) AS DECIMAL (7,2))                                                                                                                                         AS `Σύνολο Αγοράς`,
    
                CAST(IFNULL(ananewseis.Synolo_Pwlhshs, 0) AS DECIMAL(7,2))                                                                                                  AS `Σύνολο Πώλησης`,

                CAST(CONCAT(ananewseis.remfdate, ' ', ananewseis.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
	    		ananewseis.remfuser														AS `Χρήστης Καταχώρησης`,
	            CAST(CONCAT(ananewseis.remdate, ' ', ananewseis.remtime) AS DATETIME)	AS `Ημ. Τελευταίας Τροποποίησης`,
		        ananewseis.remuser														AS `Χρήστης Τελευταίας Τροποποίησης`

            FROM [DEM_DB].m0_syndromes_ananewseis                            AS `ananewseis`
            LEFT JOIN [DEM_DB].m0_syndromes_automations_to_send                               ON ananewseis.nr01_syndromhs = m0_syndromes_automations_to_send.nr01_syndromhs
            LEFT JOIN [DEM_DB].m0_syndromes                                  AS `syndromes`   ON m0_syndromes_automations_to_send.nr01_syndromhs = syndromes.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_yphresies                        AS `yphresies`   ON syndromes.nr01_yphresias  = yphresies.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou             AS `Eidh_K`      ON Yphresies.nr01_eidous_katakermatismou = Eidh_K.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous AS `Times_Etous` ON Eidh_K.nr01 = Times_Etous.nr01_eidous AND Times_Etous.etos = YEAR(Ananewseis.Hm_Ananewshs)

            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUP%%]
            [%%ORDER%%]"

        Dim substitutedQuery_ananewseis As String = Query_GV_Ananewseis

        ' FIND_IN_SET keeps only renewals whose subscription code is in the comma-separated list
        ' built by GROUP_CONCAT over the send table. The length of that list is bounded by
        ' group_concat_max_len in the session that runs this query.
        substitutedQuery_ananewseis = substitutedQuery_ananewseis.Replace("[%%WHERE%%]", "WHERE FIND_IN_SET (ananewseis.nr01_Syndromhs,  (SELECT GROUP_CONCAT(nr01_syndromhs) FROM [DEM_DB].m0_syndromes_automations_to_send)) ")
        substitutedQuery_ananewseis = substitutedQuery_ananewseis.Replace("[%%HAVING%%]", "")
        substitutedQuery_ananewseis = substitutedQuery_ananewseis.Replace("[%%GROUP%%]", "")
        ' Renewals are sorted by start date, with the code as tie-breaker for renewals starting on
        ' the same day.
        substitutedQuery_ananewseis = substitutedQuery_ananewseis.Replace("[%%ORDER%%]", "ORDER BY ananewseis.Hm_Ananewshs, ananewseis.nr01")

        If TMP_DataSet.Tables.Contains("View_Ananewseis") = True Then TMP_DataSet.Tables.Remove("View_Ananewseis")

        TMP_DataSet.Tables.Add(RETURN_TABLE(substitutedQuery_ananewseis, "View_Ananewseis"))

        ' Creates the relation named "Ananewseis". It lets the banded grid show each
        ' subscription's renewals beneath its row, matching View_Ananewseis `Κωδ. Συνδρομής`
        ' against View_Main `Κωδ.`.
        TMP_DataSet.Relations.Add("Ananewseis", TMP_DataSet.Tables("View_Main").Columns("Κωδ."), TMP_DataSet.Tables("View_Ananewseis").Columns("Κωδ. Συνδρομής"))
    End Sub

    ''' <summary>
    ''' Restores the default layout. It switches off the find panel and row filters, deletes the
    ''' saved layout of every view in Grid_List, runs both initialisation routines, and then
    ''' triggers a refresh. All of this runs behind the wait form.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            ' DoEvents lets the wait form paint its description before the blocking work starts.
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...") : Application.DoEvents()


            ' Unchecking these boxes fires their CheckedChanged handlers, which clear the find
            ' text and the column filters before the layouts are deleted.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            For Each Grid_View As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, Grid_View.Name)
            Next

            Fr_Arxikopoihsh_View_Main()
            Fr_Grid_Arxikopoihsh_Analysis()

            BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' The wait form is closed before the error box so it does not cover the message. The
            ' visibility check in Finally prevents a second close.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' IsChecked is a constant True used as the case value. Checking the box shows the find panels
    ''' of both grids and the Find_Type selector.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Dim IsChecked As Boolean = True
        Try
            Select Case Chk_Show_Find.Checked
                Case IsChecked
                    GV_List.OptionsFind.AlwaysVisible = True
                    GV_Ananewseis.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case Else
                    ' The find text is cleared before the panel is hidden, so a hidden search no
                    ' longer narrows or highlights rows.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    GV_Ananewseis.FindFilterText = ""
                    GV_Ananewseis.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Find_Type "1" makes the find panels of both grids only highlight matches, and "2" makes them
    ''' hide rows that do not match. Any other value leaves the behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString()
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
                GV_Ananewseis.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
                GV_Ananewseis.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    ''' <summary>
    ''' This toggle only affects GV_List; the renewals grid keeps its own filters. When it is
    ''' switched on, the filter currently chosen in the lookup is applied again.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Dim IsChecked As Boolean = True
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case IsChecked
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always

                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    If LUE_Row_Filter.EditValue Is Nothing = False Then
                        Dim DR_Selected_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = DR_Selected_Filter("Filter").ToString
                    End If
                Case Else
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' Turning the toggle off removes every column filter as well as the
                    ' auto-filter row, so the list shows all loaded rows.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the filter lookup. The list always starts with a fixed row whose key is '-1' and
    ''' whose filter string is ''. The UNION adds the filters stored for the current user and this
    ''' form.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim Query_Filters As String =
                "SELECT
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
                  AND Form_Name = '" & Me.Name & "'"

            If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Filters, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()

            ' Typing in the lookup searches the name column. The code column stays narrow, and the
            ' Filter column is hidden but remains in the data source for the handlers that read
            ' it.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Resetting to Nothing leaves no filter selected after each reload. Callers that need
            ' a specific filter must set EditValue again afterwards.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the chosen filter by finding the row that matches the key in the Filters table and
    ''' copying its Filter string to GV_List. Choosing the '-1' row applies '', and Nothing removes
    ''' the active filter.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim DR_Selected_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = DR_Selected_Filter("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the grid's current filter under a name the user types. It rejects an empty filter,
    ''' and a Nothing result from the input box skips the save. The name is shortened by
    ''' String_Limit to 50 characters.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                Dim TE As New TextEdit()
                Dim args As New DevExpress.XtraEditors.XtraInputBoxArgs()
                Dim ANS As Object
                args.Caption = "Νέο Φίλτρο"
                args.Prompt = "Όνομα Φίλτρου:"
                args.Editor = TE
                args.DefaultButtonIndex = 0
                ANS = XtraInputBox.Show(args)
                If ANS Is Nothing = False Then
                    ANS = String_Limit(ANS.ToString, 50)
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(ANS.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                    ' The reload resets the selection to Nothing. The row that Newest_Filter_Row
                    ' returns for the new name is then selected, which reapplies the saved filter
                    ' through EditValueChanged.
                    Fr_Load_Row_Filters()

                    Dim DR_Selected_Filter As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), ANS)
                    LUE_Row_Filter.EditValue = CULng(DR_Selected_Filter("Κωδ."))

                    XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' After the user confirms by the filter's shown name, the stored row with the selected key is
    ''' deleted. The grid's column filters are cleared, and the reload leaves nothing selected.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)("Όνομα Φίλτρου").ToString & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The '-1' row is rejected because it has no stored row to update. Otherwise the stored value
    ''' is overwritten with the grid's current filter string.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim Query_Selected_Filter As String = LUE_Row_Filter.EditValue.ToString
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Query_Selected_Filter & "'")

                ' The key is kept as text before the reload, because the reload sets EditValue to
                ' Nothing. Setting it back through CULng reselects the updated filter and
                ' reapplies it.
                Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = CULng(Query_Selected_Filter)

                XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
