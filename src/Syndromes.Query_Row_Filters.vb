' Loads the subscription list and each subscription's renewals from MySQL into TMP_DataSet, links
' the two tables for Grid_List, and handles the grid's find panel, saved row filters and layout
' reset. Fr_Load_SQL_Query fills the WHERE, HAVING, GROUP and ORDER markers of two query templates
' from the RDG_Energa choice. It then replaces the View_Main and View_Ananewseis tables with the
' results and relates them by subscription key. Saved filters are rows of
' m0_settings_layout_filters for the current user and form. Fr_Load_Row_Filters puts them in the
' lookup, picking one writes its text into GV_List.ActiveFilterString, and saving inserts a row,
' reloads the list and selects the new entry. The find and row-filter toggles show or hide their
' bar items, and turning them off clears what they applied.
Imports DevExpress.ClipboardSource.SpreadsheetML
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports MySql.Data.MySqlClient

Partial Public Class Syndromes
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Function - Query Loading"
    ''' <summary>
    ''' Rebuilds both grid tables from the same RDG_Energa choice. View_Main must exist before
    ''' View_Ananewseis is added, because the relation at the end needs both tables.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        ' The relation from the previous load ties the two tables together, and a table still in a
        ' relation cannot be removed from the DataSet. Constraints and relations are therefore
        ' dropped first, or the Remove calls below would fail on a second load.
        For i = 0 To TMP_DataSet.Tables.Count - 1
            TMP_DataSet.Tables(i).Constraints.Clear()
        Next
        TMP_DataSet.Relations.Clear()

        ' Main query, one row per subscription. The LEFT JOIN to renewals repeats a subscription
        ' once per renewal, and GROUP BY Syndromes.nr01 folds them back, so SUM and COUNT run over
        ' that subscription's renewals. @Pos_Ananewshs takes the summed posothta of the renewals
        ' with the latest Hm_lhkshs, and the next column multiplies it by timh_pwlhshs: quantities
        ' 3 and 2 at price 10.00 give 5 and 50.00. With katakermatismos enabled, purchases are
        ' periodos_num × posothta × that year's kostos_tem (12 × 2 × 1.50 = 36.00) instead of
        ' Synolo_Agoras.
        Query_GV_List = "SET SESSION group_concat_max_len = 1000000;
            SET @Pos_Ananewshs = 0;
            SELECT
                Syndromes.nr01                                                                                                  AS `Κωδ.`,
                IF(Syndromes.energh = '0', '0', '1')                                                                            AS `Ενεργή Συνδρομή`,
                Syndromes.nr01_Pelath                                                                                           AS `Κωδ. Πελάτη`,
                IF(a01.p0400 = '0', '1', IF(a01.p0400 = '1', '0', 'Pending'))                                                   AS `Ενεργός Πελάτης`,
                IFNULL(a01.p19, '[Δεν Βρέθηκε]')                                                                                AS `Πελάτης`,
                Syndromes.nr01_yphresias                                                                                        AS `Κωδ. Υπηρεσίας`,
                IF(Yphresies.Enabled = '1', '1', IF(Yphresies.Enabled = '0', '0', 'Pending'))                                           AS `Ενεργή Υπηρεσία`,
                IFNULL(Yphresies.perigrafh, '[Δεν Βρέθηκε]')                                                                            AS `Περιγραφή Υπηρεσίας`,
                Syndromes.sxolia                                                                                                        AS `Σχόλια`,
                IF(ISNULL(Yphresies.Periodos_Type)=1, '[Δεν Βρέθηκε]', CONCAT(Yphresies.Periodos_Pos, 'x ', Yphresies.Periodos_Type))   AS `Περιοδικότητα Ανανέωσης`,
                IF(Yphresies.Katakermatismos_Enabled = '0', '0', IF(Yphresies.Katakermatismos_Enabled = '1', '1', 'Pending'))           AS `Πώληση με Κατακερματισμό`,
                CAST(Syndromes.timh_agoras AS DECIMAL(7,2))                                                                             AS `Τιμή Αγοράς`,
                CAST(Syndromes.timh_pwlhshs AS DECIMAL(7,2))                                                                            AS `Τιμή Πώλησης`,

                @Pos_Ananewshs := (SELECT SUM(posothta)
                    FROM [DEM_DB].m0_syndromes_ananewseis
                    WHERE nr01_syndromhs = Syndromes.nr01
                      AND Hm_lhkshs = (SELECT MAX(Hm_lhkshs)
                                            FROM [DEM_DB].m0_syndromes_ananewseis
                                            WHERE nr01_syndromhs = Syndromes.nr01))                                                     AS `Πρόβλεψη Ποσότητας Ανανέωσης`,  

                CAST((Syndromes.timh_pwlhshs * @Pos_Ananewshs) AS DECIMAL(7,2))                                                         AS `Πρόβλεψη Τιμής Ανανέωσης`, 
                COUNT(IF(Typos_Ananewshs = 'Ανανέωση', Ananewseis.nr01, NULL))                                                          AS `Σύνολο Ανανεώσεων`,
                    
                (SELECT MIN(Hm_Ananewshs)
                    FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = Syndromes.nr01)                                        AS `Ημ. Έναρξης`,
                    
                (SELECT MAX(Hm_Ananewshs)
                    FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = Syndromes.nr01)                                        AS `Ημ. Τελευταίας Ανανέωσης`,

                CAST(
                    IF(Syndromes.energh = '1',
                        IFNULL(
                            (SELECT DATE_ADD(MAX(Hm_Lhkshs), INTERVAL 1 DAY) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = Syndromes.nr01),
                            IF(Syndromes.Schedule_Enabled = TRUE, Syndromes.Schedule_Date, '')
                        ),
                    '')
                AS DATETIME)                                                                                                    AS `Ημ. Επόμενης Ανανέωσης`,

                CAST(
                    IF(Syndromes.energh = '1',
                        IFNULL(
                            (SELECT CONCAT(EXTRACT(YEAR FROM CURDATE()),
                                           '-',
                                           EXTRACT(MONTH FROM DATE_ADD(hm_lhkshs, INTERVAL 1 DAY)),
                                           '-',
                                           EXTRACT(DAY FROM DATE_ADD(hm_lhkshs, INTERVAL 1 DAY))
                                           )
                                FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = Syndromes.nr01
                                ORDER BY Hm_Lhkshs DESC
                                LIMIT 1),
                            IF(Syndromes.Schedule_Enabled = TRUE, Syndromes.Schedule_Date, '')
                            )
                    , '')
                AS DATETIME)                                                                                                    AS `Μήνας Ανανέωσης`, 

                CAST(
                    IF(Yphresies.katakermatismos_enabled = 0,
                        SUM(IFNULL(Ananewseis.Synolo_Agoras, 0)),
                        SUM((IFNULL(Ananewseis.periodos_num, 0) * IFNULL(Ananewseis.posothta, 0) * IFNULL(Times_Etous.kostos_tem, 0)))
                        )
                AS DECIMAL (7,2))                                                                                               AS `Αγορές`,

                CAST(SUM(IFNULL(Ananewseis.Synolo_Pwlhshs, 0)) AS DECIMAL (7,2))                                                AS `Πωλήσεις`,

                CAST(
                    IF(Yphresies.katakermatismos_enabled = 0,
                    SUM(IFNULL(Ananewseis.Synolo_Pwlhshs, 0) - IFNULL(Ananewseis.Synolo_Agoras, 0)),
                    SUM(IFNULL(ananewseis.Synolo_Pwlhshs, 0) - (IFNULL(ananewseis.periodos_num, 0) * IFNULL(ananewseis.posothta, 0) * IFNULL(Times_Etous.kostos_tem, 0)))  
                    )
                AS DECIMAL (7,2))                                                                                               AS `Κέρδος`,

                CAST(CONCAT(Syndromes.remfdate, ' ', Syndromes.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                Syndromes.remfuser														AS `Χρήστης Καταχώρησης`,
                CAST(CONCAT(Syndromes.remdate, ' ', Syndromes.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
                Syndromes.remuser														AS `Χρήστης Τελευταίας Τροποποίησης`

            FROM [DEM_DB].m0_syndromes                                       AS `Syndromes`
            LEFT JOIN [PEG_DB].a01                                                            ON Syndromes.nr01_pelath = a01.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_yphresies                        AS `Yphresies`   ON Syndromes.nr01_yphresias = Yphresies.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou             AS `Eidh_K`      ON Yphresies.nr01_eidous_katakermatismou = Eidh_K.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_ananewseis                       AS `Ananewseis`  ON Syndromes.nr01 = Ananewseis.nr01_syndromhs
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous AS `Times_Etous` ON Eidh_K.nr01 = Times_Etous.nr01_eidous AND Times_Etous.etos = YEAR(Ananewseis.Hm_Ananewshs)

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

        ' Working on a copy keeps the markers in Query_GV_List. In that template, the next-renewal
        ' date is the day after the latest Hm_Lhkshs, or Schedule_Date when there are no renewals,
        ' and only for active subscriptions. The renewal-month column keeps that month and day but
        ' uses the current year. The status columns show 'Pending' for any value other than '0' or
        ' '1', NULL from a missing customer or service included.
        Dim Final_Query As String = Query_GV_List
        ' RDG_Energa "1" keeps energh '0' and '1', "2" keeps only '1', and any other value keeps
        ' only '0'. Filtering in WHERE, before grouping, drops subscriptions of the other state
        ' together with their renewals.
        Final_Query = Final_Query.Replace("[%%WHERE%%]", "WHERE Syndromes.energh IN (" + If(RDG_Energa.EditValue.ToString = "1", "'0', '1'", If(RDG_Energa.EditValue.ToString = "2", "'1'", "'0'")) + ")")
        ' The HAVING marker is emptied. Ordering by the next-renewal alias puts the earliest
        ' upcoming renewal first, and rows whose date cast to NULL sort ahead of them in MySQL's
        ' ascending order.
        Final_Query = Final_Query.Replace("[%%HAVING%%]", "")
        Final_Query = Final_Query.Replace("[%%GROUP%%]", "GROUP BY Syndromes.nr01")
        Final_Query = Final_Query.Replace("[%%ORDER%%]", "ORDER BY `Ημ. Επόμενης Ανανέωσης`")

        ' The old table is dropped and the fresh result is added under the same name, so the grid
        ' binding and the relation below find the new data by name.
        If TMP_DataSet.Tables.Contains("View_Main") Then
            TMP_DataSet.Tables.Remove("View_Main")
        End If
        TMP_DataSet.Tables.Add(RETURN_TABLE(Final_Query, "View_Main"))

        ' The grid binds to the table's DefaultView, and RefreshData redraws it with the reloaded
        ' rows.
        Dim Dv_View_Main As DataView = TMP_DataSet.Tables("View_Main").DefaultView
        Grid_List.DataSource = Dv_View_Main
        GV_List.RefreshData()

        ' Detail query, one row per renewal with no grouping. Its purchase, sale and profit follow
        ' the same katakermatismos rule as the main query, but per row instead of summed, so a
        ' subscription's Σύνολο Αγοράς values add up to its Αγορές. With katakermatismos enabled,
        ' Τιμή Αγοράς shows the unit cost for the renewal's year.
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

                CAST(
                IF(yphresies.katakermatismos_enabled = 0,
                    (IFNULL(ananewseis.Synolo_Pwlhshs, 0) - IFNULL(ananewseis.Synolo_Agoras, 0)),
                    IFNULL(ananewseis.Synolo_Pwlhshs, 0) - (IFNULL(ananewseis.periodos_num, 0) * IFNULL(ananewseis.posothta, 0) * IFNULL(Times_Etous.kostos_tem, 0))
                    ) AS DECIMAL (7,2))                                                                                                                                     AS `Σύνολο Κέρδους`,

                CAST(CONCAT(ananewseis.remfdate, ' ', ananewseis.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
	    		ananewseis.remfuser														AS `Χρήστης Καταχώρησης`,
	            CAST(CONCAT(ananewseis.remdate, ' ', ananewseis.remtime) AS DATETIME)	AS `Ημ. Τελευταίας Τροποποίησης`,
		        ananewseis.remuser														AS `Χρήστης Τελευταίας Τροποποίησης`

            FROM [DEM_DB].m0_syndromes_ananewseis                            AS `ananewseis`
            LEFT JOIN [DEM_DB].m0_syndromes                                  AS `syndromes`   ON ananewseis.nr01_syndromhs = syndromes.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_yphresies                        AS `yphresies`   ON syndromes.nr01_yphresias  = yphresies.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou             AS `Eidh_K`      ON Yphresies.nr01_eidous_katakermatismou = Eidh_K.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous AS `Times_Etous` ON Eidh_K.nr01 = Times_Etous.nr01_eidous AND Times_Etous.etos = YEAR(Ananewseis.Hm_Ananewshs)

            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUP%%]
            [%%ORDER%%]"

        ' Uses the same energh filter as the main list. A renewal whose subscription row is
        ' missing has a NULL Syndromes.energh, which IN never matches. Every remaining renewal
        ' therefore has its parent row in View_Main, which the relation below requires.
        Final_Query = Query_GV_Ananewseis
        Final_Query = Final_Query.Replace("[%%WHERE%%]", "WHERE Syndromes.energh IN (" + If(RDG_Energa.EditValue.ToString = "1", "'0', '1'", If(RDG_Energa.EditValue.ToString = "2", "'1'", "'0'")) + ")")
        Final_Query = Final_Query.Replace("[%%HAVING%%]", "")
        Final_Query = Final_Query.Replace("[%%GROUP%%]", "")
        ' Ordering by renewal date and then by key gives renewals on the same date a fixed order.
        Final_Query = Final_Query.Replace("[%%ORDER%%]", "ORDER BY ananewseis.Hm_Ananewshs, ananewseis.nr01")

        If TMP_DataSet.Tables.Contains("View_Ananewseis") Then
            TMP_DataSet.Tables.Remove("View_Ananewseis")
        End If
        TMP_DataSet.Tables.Add(RETURN_TABLE(Final_Query, "View_Ananewseis"))

        ' Links each View_Main row to its renewal rows by subscription key. Creating the relation
        ' also adds a unique constraint on Κωδ. and a foreign key on Κωδ. Συνδρομής, which is why
        ' constraints are cleared at the top of the next load.
        TMP_DataSet.Relations.Add("Ananewseis", TMP_DataSet.Tables("View_Main").Columns("Κωδ."), TMP_DataSet.Tables("View_Ananewseis").Columns("Κωδ. Συνδρομής"))

    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Resets the grid layout and reloads the data while a wait form is shown.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            ' Shows the wait form only when it is not already up. DoEvents lets it paint before
            ' the work below blocks the UI thread.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            ' If these items were checked, unchecking them raises their CheckedChanged handlers
            ' below, which clear the find text and the column filters.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Each view in Grid_List is cast to BandedGridView and passed to Delete_Grid_Layout
            ' with the form's name. A view of another type would throw here and land in the Catch.
            For Each g As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, g.Name)
            Next

            ' After the two setup routines run, the refresh button's click handler reloads the
            ' data.
            Fr_Arxikopoihsh_View_Main()
            Fr_Grid_Arxikopoihsh_Analysis()

            BTN_Refresh.PerformClick()


        Catch ex As Exception
            ' The wait form is closed before the message box so it does not cover it. Finally
            ' checks visibility again, so the form is not closed twice.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα:" & " " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides the find panel on both the list view and the renewals view.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    GV_Ananewseis.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    ' The find text is cleared before the panel is hidden. Otherwise a search in
                    ' filter mode would keep hiding rows with no visible panel to explain it.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    GV_Ananewseis.FindFilterText = ""
                    GV_Ananewseis.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα:" & " " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' "1" makes the find panel highlight matches and "2" hides rows that do not match, on both
    ''' views. Any other value leaves the behavior as it was.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
                GV_Ananewseis.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
                GV_Ananewseis.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub
    ''' <summary>
    ''' Row filters apply to GV_List only.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    ' Turning filters off cleared the column filter, so turning them back on
                    ' reapplies the saved filter still selected in the lookup, found by its key in
                    ' the lookup's data source.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim drv As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = drv("Filter").ToString()

                    End If
                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' Clearing the column filters on switch-off keeps rows from staying hidden
                    ' behind a filter row the user can no longer see.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα:" & " " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the current user's saved filters for this form into the lookup.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            ' The fixed first row, key '-1' with an empty filter, lets the user pick no filter:
            ' choosing it writes an empty string to ActiveFilterString. The username is escaped
            ' before it goes into the query text.
            Dim Query As String = "SELECT
					'-1'                AS `Κωδ.`,
					'[Χωρίς Φίλτρο]'    AS `Όνομα Φίλτρου`,
					''                  AS `Filter`
				UNION SELECT
                    nr01                AS 'Κωδ.',
                    name                AS `Όνομα Φίλτρου`,
                    Value               AS `Filter`
                FROM [DEM_DB].m0_settings_layout_filters
                WHERE Type = 'Filter'
                  AND User = '" + EscapeSTR(MainForm.Username) + "'
                  AND Form_Name = '" + Me.Name + "'"

            ' The previous Filters table is replaced so the lookup always lists the current rows.
            If TMP_DataSet.Tables.Contains("Filters") Then
                TMP_DataSet.Tables.Remove("Filters")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query, "Filters"))

            ' The lookup shows the filter name and keys on Κωδ. Incremental search uses column
            ' index 1, the name. The Filter text stays in the data source but is hidden.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' If an entry was selected, clearing the selection raises EditValueChanged, which
            ' removes the grid filter.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα:" & " " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the selected saved filter. Nothing clears the grid filter; otherwise the row whose
    ''' key matches supplies the Filter text.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim drv As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                GV_List.ActiveFilterString = drv("Filter").ToString()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα:" & " " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the current GV_List filter under a name the user types.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' An empty filter string is refused with a message, and nothing is stored.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The input box uses a plain TextEdit as its editor, and button index 0 is the
            ' default.
            Dim Edit As New TextEdit
            Dim Args As New XtraInputBoxArgs()

            Args.Caption = "Νέο Φίλτρο"
            Args.Prompt = "Όνομα Φίλτρου:"
            Args.Editor = Edit
            Args.DefaultButtonIndex = 0

            Dim retval As Object = XtraInputBox.Show(Args)

            ' A Nothing result means the box was dismissed, so nothing is saved.
            If retval IsNot Nothing Then
                ' The name goes through String_Limit with 50 before the insert. User, name and
                ' filter text are escaped, and the type is stored as 'Filter'.
                retval = String_Limit(retval.ToString(), 50)
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" + EscapeSTR(MainForm.Username) + "', 
'" + Me.Name + "', 
'Filter', 
'" + EscapeSTR(retval.ToString()) + "', 
'" + EscapeSTR(GV_List.ActiveFilterString) + "')")

                ' Reloading rebuilds Filters with the new row and resets the lookup, which clears
                ' the grid filter until the new entry is selected below.
                Fr_Load_Row_Filters()

                ' The new filter is found by its name. If this user already saved a filter with
                ' the same name on this form, the row with the highest key, the newest, is taken.
                Dim drv As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), retval)
                ' Setting the lookup's key raises EditValueChanged, which applies the selected
                ' row's filter text to the grid again.
                LUE_Row_Filter.EditValue = CULng(drv.Item("Κωδ."))
                XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα:" & " " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region
End Class
