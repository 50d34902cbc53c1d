' Rebuilds the data behind the services grid and handles restoring its default layout. The refresh
' composes four MySQL-style queries from templates and fills their placeholders; the main query's
' filter depends on the active-state radio group. It loads each result into TMP_DataSet under a
' fixed table name, then links the tables with three relations keyed on View_Main's code columns.
' The steps run in a set order: constraints and relations are cleared before tables are replaced,
' and relations are added only after all four tables exist. Restoring the layout deletes saved
' layouts, re-initialises every view and triggers the refresh.
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports Microsoft.Win32.TaskScheduler

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads View_Main as the grid's own data source, through a sorted DefaultView. It also loads
    ''' three detail tables (fragmented services, purchases, per-year figures), which the grid
    ''' reaches through the relations added at the end.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()

        ' ADO.NET refuses to remove a table that still takes part in constraints or relations, so
        ' both are cleared here; otherwise the Tables.Remove calls below would throw on every
        ' refresh after the first.
        For i As Integer = 0 To TMP_DataSet.Tables.Count - 1
            TMP_DataSet.Tables(i).Constraints.Clear()
        Next

        TMP_DataSet.Relations.Clear()

#Region "Query_GV_List"
        ' Two branches joined by UNION give every row a unique code. Plain services keep their
        ' positive nr01, with the fragmentation code set to minus their own code. Fragmentation
        ' items get -nr01 as the code and their positive nr01 as the fragmentation code. Example:
        ' service 12 gives (12, -12) and item 5 gives (-5, 5). The relations at the end depend on
        ' this sign convention. IF(Enabled = '0', ...) shows any value other than '0' as active. A
        ' missing warehouse item counts as inactive and gets the '[Δεν Βρέθηκε]' text, because a
        ' NULL name fails the <> '' test. The profit ratio is (sales - purchases) / sales: 200
        ' sold and 150 bought gives 0.25000, and zero sales gives a NULL quotient that IFNULL
        ' turns into 0. The item branch stores purchases, sales and profit in session variables
        ' that later columns of the same row read.
        Query_GV_List = "SELECT
                Yphresies.nr01     	                                            AS `Κωδ.`,
		        IF(Yphresies.Enabled = '0', '0', '1')                           AS `Ενεργή`,
        		Yphresies.perigrafh								                AS `Περιγραφή Υπηρεσίας`,
                IFNULL(i00.nr01, '')                     			            AS `ΜΚ Είδους Αποθήκης`,
		        IFNULL(i00.pno, '')                     				        AS `Κωδ. Είδους Αποθήκης`,
		        IF(i00.name <> '', i00.name, '[Δεν Βρέθηκε]')		            AS `Περιγραφή Είδους Αποθήκης`,
                IF(IFNULL(i00.p203, True) = True, '0', '1')                     AS `Ενεργό Είδος Αποθήκης`,
        		ROUND(IFNULL(i00.Timh1, 0), 2)					                AS `Τιμή Αγοράς Είδους Αποθήκης`,
		        ROUND(IFNULL(i00.Timh3, 0), 2)					                AS `Τιμή Πώλησης Είδους Αποθήκης`,        
                CONCAT(Yphresies.periodos_pos, 'x  ', Yphresies.periodos_Type)  AS `Περιοδικότητα Ανανέωσης`,
                '0'                                                             AS `Πώληση με Κατακερματισμό`,
                Yphresies.nr01 * -1                                             AS `Κωδ. Υπηρεσίας Κατακερματισμού`,
                ''                                                              AS `Περιγραφή Υπηρεσίας Κατακερματισμού`,

                (SELECT COUNT(*)
                    FROM [DEM_DB].m0_syndromes
                    WHERE m0_syndromes.energh = True AND nr01_Yphresias = Yphresies.nr01 )                      AS `Ενεργές Συνδρομές`,

                (SELECT COUNT(*)
                    FROM [DEM_DB].m0_syndromes
                    WHERE m0_syndromes.energh = FALSE AND nr01_Yphresias = Yphresies.nr01 )                                                                                 AS `Ανενεργές Συνδρομές`,

                ROUND(IFNULL(SUM(Ananewseis.Synolo_Agoras), 0), 2)                                                                                                          AS `Αγορές`,
                ROUND(IFNULL(SUM(Ananewseis.Synolo_pwlhshs), 0), 2)                                                                                                         AS `Πωλήσεις`,
                ROUND(IFNULL(SUM(Ananewseis.Synolo_pwlhshs), 0) - IFNULL(SUM(Ananewseis.Synolo_Agoras), 0), 2)                                                              AS `Κέρδος`,
                ROUND(IFNULL((SUM(IFNULL(ananewseis.synolo_pwlhshs, 0)) - SUM(IFNULL(ananewseis.synolo_agoras, 0))) / SUM(IFNULL(ananewseis.synolo_pwlhshs, 0)), 0), 5)     AS `Ποσοστό Κέρδους`,


                CAST(CONCAT(Yphresies.remfdate, ' ', Yphresies.remftime) AS DATETIME)                           AS `Ημ. Καταχώρησης`,
                Yphresies.remfuser							                                                    AS `Χρήστης Καταχώρησης`,
                CAST(CONCAT(Yphresies.remdate, ' ', Yphresies.remtime) AS DATETIME)	                            AS `Ημ. Τελευταίας Τροποποίησης`,
		        Yphresies.remuser								                                                AS `Χρήστης Τελευταίας Τροποποίησης`
					
            FROM [DEM_DB].m0_syndromes_yphresies        AS `Yphresies`
		    LEFT JOIN [PEG_DB].i00                                      ON Yphresies.nr01_i00 = i00.nr01
            LEFT JOIN [DEM_DB].m0_syndromes             AS `Syndromes`  ON Yphresies.nr01 = Syndromes.nr01_yphresias
		    LEFT JOIN [DEM_DB].m0_syndromes_ananewseis  AS `Ananewseis` ON Syndromes.nr01 = Ananewseis.nr01_syndromhs

            [%%WHERE_1%%]
            [%%HAVING_1%%]
            [%%GROUPBY_1%%]
            [%%ORDER_1%%]

            UNION SELECT
                Eidh_K.nr01 * -1        AS `Κωδ.`,
        		''                      AS `Ενεργή`,
		        ''						AS `Περιγραφή Υπηρεσίας`,
		        ''                    	AS `ΜΚ Είδους Αποθήκης`,
        		''                     	AS `Κωδ. Είδους Αποθήκης`,
        		''		                AS `Περιγραφή Είδους Αποθήκης`,
                ''                      AS `Ενεργό Είδος Αποθήκης`,
		        NULL					AS `Τιμή Αγοράς Είδους Αποθήκης`,
        		NULL					AS `Τιμή Πώλησης Είδους Αποθήκης`, 
                '...'               	AS `Περιοδικότητα Ανανέωσης`,
                '1'                     AS `Πώληση με Κατακερματισμό`,
                Eidh_K.nr01             AS `Κωδ. Υπηρεσίας Κατακερματισμού`,
                Eidh_K.perigrafh        AS `Περιγραφή Υπηρεσίας Κατακερματισμού`,

                (SELECT COUNT(*)
                    FROM [DEM_DB].m0_syndromes AS `Syndromes_2`
                    LEFT JOIN [DEM_DB].m0_syndromes_yphresies AS `Yphresies_2` ON Syndromes_2.nr01_Yphresias = Yphresies_2.nr01
                    WHERE Syndromes_2.energh = True AND Yphresies_2.nr01_eidous_katakermatismou = Eidh_K.nr01)                      AS `Ενεργές Συνδρομές`,
                
                (SELECT COUNT(*)
                    FROM [DEM_DB].m0_syndromes AS `Syndromes_2`
                    LEFT JOIN [DEM_DB].m0_syndromes_yphresies AS `Yphresies_2` ON Syndromes_2.nr01_Yphresias = Yphresies_2.nr01
                    WHERE Syndromes_2.energh = FALSE AND Yphresies_2.nr01_eidous_katakermatismou = Eidh_K.nr01)                     AS `Ανενεργές Συνδρομές`,

                @agores :=
                    IFNULL((SELECT IFNULL(SUM(timh_agoras), 0)
                    FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores WHERE nr01_eidous = Eidh_K.nr01), 0)                     AS `Αγορές`,

                @pwlhseis :=
                    IFNULL((SELECT IFNULL(SUM(Ananewseis.Synolo_Pwlhshs), 0)
                    FROM [DEM_DB].m0_syndromes_ananewseis AS `Ananewseis`
                    LEFT JOIN [DEM_DB].m0_syndromes AS `Syndromes` ON Ananewseis.nr01_Syndromhs = Syndromes.nr01
                    LEFT JOIN [DEM_DB].m0_syndromes_yphresies AS `Yphresies` ON Syndromes.nr01_Yphresias = Yphresies.nr01
                    WHERE Yphresies.nr01_eidous_katakermatismou = Eidh_K.nr01), 0)                                                  AS `Πωλήσεις`,

                @kerdos := IFNULL(@pwlhseis - @agores, 0)                                                                           AS `Κέρδος`,

                ROUND(IFNULL(@kerdos / @pwlhseis, 0), 5)                                                                            AS `Ποσοστό Κέρδους`,

        
                CAST(CONCAT(Eidh_K.remfdate, ' ', Eidh_K.remftime) AS DATETIME)                                                     AS `Ημ. Καταχώρησης`,
                Eidh_K.remfuser														                                                AS `Χρήστης Καταχώρησης`,
                CAST(CONCAT(Eidh_K.remdate, ' ', Eidh_K.remtime) AS DATETIME)	                                                    AS `Ημ. Τελευταίας Τροποποίησης`,
                Eidh_K.remuser														                                                AS `Χρήστης Τελευταίας Τροποποίησης`

            FROM [DEM_DB].m0_syndromes_eidh_katakermatismou AS `Eidh_K`

            [%%WHERE_2%%]
            [%%HAVING_2%%]
            [%%GROUPBY_2%%]
            [%%ORDER_2%%]"

        ' Works on a copy so the field keeps the template with its placeholders.
        Dim TMP_Query_GV_List As String
        TMP_Query_GV_List = Query_GV_List

        ' Value 1 lists active and inactive services, 2 lists only active ('1'), and any other
        ' value lists only inactive ('0'). Every case also excludes fragmented services, because
        ' those appear as details under their fragmentation item instead.
        If RDG_Energa.EditValue.ToString = CStr(1) Then

            TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%WHERE_1%%]", "WHERE yphresies.katakermatismos_enabled = False AND Yphresies.enabled IN ('0', '1')")

        ElseIf RDG_Energa.EditValue.ToString = CStr(2) Then

            TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%WHERE_1%%]", "WHERE yphresies.katakermatismos_enabled = False AND Yphresies.enabled IN ('1')")

        Else

            TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%WHERE_1%%]", "WHERE yphresies.katakermatismos_enabled = False AND Yphresies.enabled IN ('0')")

        End If

        ' GROUP BY Yphresies.nr01 is needed because the joins to subscriptions and renewals
        ' multiply rows; without it the SUMs would collapse every service into a single row.
        TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%HAVING_1%%]", "")
        TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%GROUPBY_1%%]", "GROUP BY Yphresies.nr01")
        TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%ORDER_1%%]", "")

        ' The item branch gets no WHERE, so fragmentation items are always listed whatever the
        ' radio selection. This matters because the detail relations need every item code to exist
        ' in View_Main.
        TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%WHERE_2%%]", "")
        TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%HAVING_2%%]", "")
        TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%GROUPBY_2%%]", "GROUP BY Eidh_k.nr01")
        TMP_Query_GV_List = TMP_Query_GV_List.Replace("[%%ORDER_2%%]", "")
#End Region

        ' Table names must be unique in a DataSet, so the stale table is dropped before the fresh
        ' one is added.
        If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query_GV_List, "View_Main"))
        Dim TMP_DataView_View_Main As DataView
        TMP_DataView_View_Main = TMP_DataSet.Tables("View_Main").DefaultView
        ' Sorting by code puts fragmentation items, which have negative codes, ahead of services.
        ' Example order: -5, -2, 1, 12.
        TMP_DataView_View_Main.Sort = "[Κωδ.] ASC"
        ' The grid is bound to the DataView rather than the table so that the sort above applies.
        Grid_List.DataSource = TMP_DataView_View_Main
        GV_List.RefreshData()

#Region "Query_GV_Katakermatismenes_Yphresies"
        ' One row per fragmented service, carrying its item code so the row can link under that
        ' item in View_Main. Πωλήσεις is this service's own sales. Αγορές, Pwlhseis_All, Κέρδος
        ' and the ratio are item-level totals, repeated on each service of the same item. Example:
        ' item purchases of 100 and two services selling 80 and 70 give Pwlhseis_All 150, profit
        ' 50 and ratio about 0.333.
        Query_GV_Katakermatismenes_Yphresies = "SELECT
                Yphresies.nr01     	                                            AS `Κωδ.`,
                Yphresies.nr01_eidous_katakermatismou                           AS `Κωδ. Υπηρεσίας Κατακερματισμού`,            
        		IF(Yphresies.Enabled = '0', '0', '1')                           AS `Ενεργή`,
		        Yphresies.perigrafh								                AS `Περιγραφή Υπηρεσίας`,
                IFNULL(i00.nr01, 0)                     			            AS `ΜΚ Είδους Αποθήκης`,
        		IFNULL(i00.pno, 0)                     				            AS `Κωδ. Είδους Αποθήκης`,
        		IF(i00.name <> '', i00.name, '[Δεν Βρέθηκε]')		            AS `Περιγραφή Είδους Αποθήκης`,
                IF(IFNULL(i00.p203, True) = True, '0', '1')                     AS `Ενεργό Είδος Αποθήκης`,
        		ROUND(IFNULL(i00.Timh3, 0), 2)					                AS `Τιμή Πώλησης Είδους Αποθήκης`,        
                CONCAT(Yphresies.periodos_pos, 'x  ', Yphresies.periodos_Type)	AS `Περιοδικότητα Ανανέωσης`,

                (SELECT COUNT(*)
                    FROM [DEM_DB].m0_syndromes
                    WHERE m0_syndromes.energh = True AND nr01_Yphresias = Yphresies.nr01)                                               AS `Ενεργές Συνδρομές`,

                (SELECT COUNT(*)
                    FROM [DEM_DB].m0_syndromes
                    WHERE m0_syndromes.energh = FALSE AND nr01_Yphresias = Yphresies.nr01)                                              AS `Ανενεργές Συνδρομές`,

                @agores := (SELECT ROUND(IFNULL(SUM(Timh_Agoras), 0) ,2)
                    FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores WHERE nr01_eidous = Yphresies.nr01_eidous_katakermatismou)   AS `Αγορές`,

                ROUND(IFNULL(SUM(Ananewseis.Synolo_pwlhshs), 0), 2)                                                                     AS `Πωλήσεις`,

                @pwlhseis_all := (SELECT
                        SUM(synolo_pwlhshs)
                    FROM [DEM_DB].m0_syndromes_ananewseis       AS `sa`
                    LEFT JOIN [DEM_DB].m0_syndromes             AS `s`  ON sa.nr01_Syndromhs = s.nr01
                    LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `sy` ON s.nr01_yphresias  = sy.nr01
                    WHERE sy.nr01_eidous_katakermatismou = Yphresies.nr01_eidous_katakermatismou)                                       AS `Pwlhseis_All`, 
                    
                @kerdos := @pwlhseis_all - @agores                                                                                      AS `Κέρδος`,

                @kerdos / @pwlhseis_all                                                                                                 AS `Ποσοστό Κέρδους`,

                CAST(CONCAT(Yphresies.remfdate, ' ', Yphresies.remftime) AS DATETIME)       AS `Ημ. Καταχώρησης`,
                Yphresies.remfuser														AS `Χρήστης Καταχώρησης`,
                CAST(CONCAT(Yphresies.remdate, ' ', Yphresies.remtime) AS DATETIME)	        AS `Ημ. Τελευταίας Τροποποίησης`,
        		Yphresies.remuser														AS `Χρήστης Τελευταίας Τροποποίησης`
					
		        FROM [DEM_DB].m0_syndromes_yphresies AS `Yphresies`
        		LEFT JOIN [PEG_DB].i00 ON Yphresies.nr01_i00 = i00.nr01
                LEFT JOIN [DEM_DB].m0_syndromes                             AS `Syndromes`  ON Yphresies.nr01 = Syndromes.nr01_yphresias
        		LEFT JOIN [DEM_DB].m0_syndromes_ananewseis                  AS `Ananewseis` ON Syndromes.nr01 = Ananewseis.nr01_syndromhs

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUPBY%%]
                [%%ORDER%%]"

        Dim TMP_Query_GV_Katakermatismenes_Yphresies As String
        TMP_Query_GV_Katakermatismenes_Yphresies = Query_GV_Katakermatismenes_Yphresies
        ' Only the fragmented flag filters this query; the active-state radio group is not applied
        ' here.
        TMP_Query_GV_Katakermatismenes_Yphresies = TMP_Query_GV_Katakermatismenes_Yphresies.Replace("[%%WHERE%%]", "WHERE yphresies.katakermatismos_Enabled = True")
        TMP_Query_GV_Katakermatismenes_Yphresies = TMP_Query_GV_Katakermatismenes_Yphresies.Replace("[%%HAVING%%]", "")
        TMP_Query_GV_Katakermatismenes_Yphresies = TMP_Query_GV_Katakermatismenes_Yphresies.Replace("[%%GROUPBY%%]", "GROUP BY Yphresies.nr01")
        TMP_Query_GV_Katakermatismenes_Yphresies = TMP_Query_GV_Katakermatismenes_Yphresies.Replace("[%%ORDER%%]", "")
#End Region

        ' Same drop-then-add pattern, so the table name stays unique.
        If TMP_DataSet.Tables.Contains("View_Katakermatismenes_Yphresies") Then TMP_DataSet.Tables.Remove("View_Katakermatismenes_Yphresies")
        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query_GV_Katakermatismenes_Yphresies, "View_Katakermatismenes_Yphresies"))

        ' Lists each purchase of a fragmentation item with its item code, which the Agores
        ' relation uses. The price is cast to two decimals.
        Query_GV_Agores = "SELECT
                Agores.nr01                                AS `Κωδ.`,
                Agores.nr01_eidous                         AS `Κωδ. Υπηρεσίας Κατακερματισμού`,
                Eidh_K.perigrafh                           AS `Περιγραφή Υπηρεσίας Κατακερματισμού`,
                Agores.Hm_Agoras                           AS `Ημερομηνία Αγοράς`,
                CAST(Agores.Timh_Agoras AS DECIMAL (7,2))  AS `Τιμή Αγοράς`,

		        CAST(CONCAT(Agores.remfdate, ' ', Agores.remftime) AS DATETIME)     AS `Ημ. Καταχώρησης`,
        		Agores.remfuser											            AS `Χρήστης Καταχώρησης`,
	            CAST(CONCAT(Agores.remdate, ' ', Agores.remtime) AS DATETIME)	    AS `Ημ. Τελευταίας Τροποποίησης`,
        		Agores.remuser												        AS `Χρήστης Τελευταίας Τροποποίησης`

            FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores  AS `Agores`
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou    AS `Eidh_K` ON Agores.nr01_eidous = Eidh_K.nr01

            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUPBY%%]
            [%%ORDER%%]"

        Dim TMP_Query_GV_Agores As String
        TMP_Query_GV_Agores = Query_GV_Agores
        TMP_Query_GV_Agores = TMP_Query_GV_Agores.Replace("[%%WHERE%%]", "")
        TMP_Query_GV_Agores = TMP_Query_GV_Agores.Replace("[%%HAVING%%]", "")
        TMP_Query_GV_Agores = TMP_Query_GV_Agores.Replace("[%%GROUPBY%%]", "")
        ' No filter is applied, so every purchase is loaded; they come back ordered by purchase
        ' date.
        TMP_Query_GV_Agores = TMP_Query_GV_Agores.Replace("[%%ORDER%%]", "ORDER BY Hm_Agoras")

        If TMP_DataSet.Tables.Contains("View_Agores") Then TMP_DataSet.Tables.Remove("View_Agores")
        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query_GV_Agores, "View_Agores"))

#Region "Query_GV_Ananewseis_Yphresiwn_Ana_Etos"
        ' Builds per-year figures in two parts. Table1 groups renewals of plain services by
        ' service and year, and adds the average profit per renewal. The second part unions item
        ' renewal sales with item purchases, both grouped by item and year. It then sums them per
        ' item and year and negates the code so the rows match the negative item codes in
        ' View_Main. Example: a year with 300 of purchases and no renewals gives renewals 0, sales
        ' 0, profit -300, and average 0, because the NULL from dividing by zero is replaced.
        Query_GV_Ananewseis_Yphresiwn_Ana_Etos = "SELECT
                Table1.*,
                IFNULL(Table1.`Κέρδος` / Table1.`Ανανεώσεις`, 0)    AS `Μέσος Όρος Κέρδους`
            FROM
                
                (SELECT
                    yphresies.nr01                                                                          AS `Κωδ.`,
                    YEAR(ananewseis.Hm_Ananewshs)                                                           AS `Έτος`,
                    SUM(ananewseis.Posothta)                                                                AS `Ανανεώσεις`,
                    IFNULL(SUM(ananewseis.Synolo_Agoras), 0)                                                AS `Αγορές`,
                    IFNULL(SUM(ananewseis.Synolo_Pwlhshs), 0)                                               AS `Πωλήσεις`,
                    IFNULL(SUM(ananewseis.Synolo_Pwlhshs), 0) - IFNULL(SUM(ananewseis.Synolo_Agoras), 0)    AS `Κέρδος`

                FROM [DEM_DB].m0_syndromes_ananewseis       AS `ananewseis`
                LEFT JOIN [DEM_DB].m0_syndromes             AS `syndromes`   ON ananewseis.nr01_syndromhs = syndromes.nr01
                LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `yphresies`   ON syndromes.nr01_yphresias  = yphresies.nr01

                [%%WHERE_1%%]
                GROUP BY yphresies.nr01, YEAR(ananewseis.Hm_Ananewshs)
                ) Table1
                
                
            UNION SELECT
                `Κωδ.` * -1 AS `Κωδ`,
                `Έτος`,
                SUM(`Ανανεώσεις`)	                                                AS `Ανανεώσεις`,
                SUM(`Αγορές`)		                                                AS `Αγορές`,
                SUM(`Πωλήσεις`)	                                                    AS `Πωλήσεις`,
                SUM(`Πωλήσεις`) - SUM(`Αγορές`)                                     AS `Κέρδος`,
                IFNULL((SUM(`Πωλήσεις`) - SUM(`Αγορές`)) / SUM(`Ανανεώσεις`), 0)    AS `Μέσος Όρος Κέρδους`
            FROM

                (SELECT
                    eidh_k.nr01									AS `Κωδ.`,
                    YEAR(ananewseis.hm_ananewshs)				AS `Έτος`,
                    IFNULL(SUM(ananewseis.Posothta)	, 0)		AS `Ανανεώσεις`,
                    0											AS `Αγορές`,
                    IFNULL(SUM(ananewseis.Synolo_Pwlhshs), 0)   AS `Πωλήσεις`

                FROM [DEM_DB].m0_syndromes_eidh_katakermatismou AS `Eidh_K`
                LEFT JOIN [DEM_DB].m0_syndromes_yphresies		AS `yphresies` 	ON eidh_k.nr01    = yphresies.nr01_eidous_katakermatismou
                LEFT JOIN [DEM_DB].m0_syndromes					AS `syndromes`	ON yphresies.nr01 = syndromes.nr01_yphresias
                LEFT JOIN [DEM_DB].m0_syndromes_ananewseis		AS `ananewseis` ON syndromes.nr01 = ananewseis.nr01_syndromhs

                GROUP BY eidh_k.nr01, YEAR(ananewseis.hm_ananewshs)


                UNION SELECT 
                    eidh_k.nr01							AS `Κωδ.`,
                    YEAR(Agores.hm_agoras)				AS `Έτος`,
                    0									AS `Ανανεώσεις`,
                    IFNULL(SUM(Agores.Timh_Agoras), 0)  AS `Αγορές`,
                    0									AS `Πωλήσεις`

                    FROM [DEM_DB].m0_syndromes_eidh_katakermatismou				AS `Eidh_K`
                    LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou_agores	AS `Agores` ON Eidh_K.nr01 = agores.nr01_eidous

                    [%%WHERE_2%%]                    
                    GROUP BY eidh_k.nr01, YEAR(Agores.hm_agoras)
                    ) `Table2`

            GROUP BY `Κωδ`, `Έτος`
            ORDER BY `Έτος`"

        Dim TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos As String
        TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos = Query_GV_Ananewseis_Yphresiwn_Ana_Etos


        ' Uses the same radio mapping as the main query. WHERE_1 filters services; WHERE_2 filters
        ' items by their Enabled flag and drops the NULL purchase dates that the LEFT JOIN
        ' produces for items with no purchases. The item renewal subquery has no placeholder, so
        ' it is not filtered.
        If RDG_Energa.EditValue.ToString = CStr(1) Then

            TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos = TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos.Replace("[%%WHERE_1%%]", "WHERE  yphresies.katakermatismos_Enabled = False AND Yphresies.enabled IN ('0', '1')")
            TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos = TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos.Replace("[%%WHERE_2%%]", "WHERE  agores.hm_agoras IS NOT NULL AND Eidh_K.Enabled IN ('0', '1')")

        ElseIf RDG_Energa.EditValue.ToString = CStr(2) Then

            TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos = TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos.Replace("[%%WHERE_1%%]", "WHERE  yphresies.katakermatismos_Enabled = False AND Yphresies.enabled IN ('1')")
            TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos = TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos.Replace("[%%WHERE_2%%]", "WHERE  agores.hm_agoras IS NOT NULL AND Eidh_K.Enabled IN ('1')")

        Else

            TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos = TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos.Replace("[%%WHERE_1%%]", "WHERE  yphresies.katakermatismos_Enabled = False AND Yphresies.enabled IN ('0')")
            TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos = TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos.Replace("[%%WHERE_2%%]", "WHERE  agores.hm_agoras IS NOT NULL AND Eidh_K.Enabled IN ('0')")

        End If

        TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos = TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos.Replace("[%%HAVING%%]", "")
#End Region
        ' Drops and re-adds the table, as with the other views.
        If TMP_DataSet.Tables.Contains("View_Yphresies_Ana_Etos") Then TMP_DataSet.Tables.Remove("View_Yphresies_Ana_Etos")
        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query_GV_Ananewseis_Yphresiwn_Ana_Etos, "View_Yphresies_Ana_Etos"))

        ' By default each relation also creates a unique constraint on the parent column and a
        ' foreign-key constraint on the child. Parent values must therefore be distinct and every
        ' child value must exist in View_Main. Any change to a child query's filter has to stay in
        ' step with View_Main's. This relation matches service rows by positive code and item rows
        ' by negative code.
        TMP_DataSet.Relations.Add("Yphresies_Ana_Etos", TMP_DataSet.Tables("View_Main").Columns("Κωδ."), TMP_DataSet.Tables("View_Yphresies_Ana_Etos").Columns("Κωδ."))
        ' Item rows carry their positive item code in this column, so their fragmented services
        ' attach beneath them. Plain-service rows hold their own negated code there, so they
        ' normally have no children.
        TMP_DataSet.Relations.Add("Katakermatismenes_Yphresies", TMP_DataSet.Tables("View_Main").Columns("Κωδ. Υπηρεσίας Κατακερματισμού"), TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").Columns("Κωδ. Υπηρεσίας Κατακερματισμού"))
        ' Uses the same parent column as the previous relation, so each fragmentation item row
        ' also shows its purchases.
        TMP_DataSet.Relations.Add("Agores", TMP_DataSet.Tables("View_Main").Columns("Κωδ. Υπηρεσίας Κατακερματισμού"), TMP_DataSet.Tables("View_Agores").Columns("Κωδ. Υπηρεσίας Κατακερματισμού"))

    End Sub

    ''' <summary>
    ''' Shows the wait form and clears the find and row-filter toggles. It then deletes the saved
    ''' layout of every view, re-runs the four view initialisers, and clicks Refresh to reload the
    ''' data into the reset views.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

        Try

            ' The wait form is shown only if it is not already visible, so this also works when
            ' another operation has it open.
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            For Each TMP_GridView As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                ' Saved layouts are keyed by form name plus view name. The For Each casts every
                ' view in the collection to BandedGridView, so any other view type would throw and
                ' land in the Catch.
                Delete_Grid_Layout(Me.Name, TMP_GridView.Name)
            Next

            Fr_Arxikopoihsh_View_Main()
            Fr_Grid_Arxikopoihsh_Yphresies_Me_Katakermatismo()
            Fr_Grid_Arxikopoihsh_Agores()
            Fr_Grid_Arxikopoihsh_Yphresies_Ana_Etos()

            ' PerformClick runs the Refresh button's handler, so the reset views are filled by the
            ' same path as a normal refresh.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the message box so it does not stay above the error
            ' dialog.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." + vbCrLf + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally also closes the form after a successful run. The visibility check stops a
            ' second close when the Catch has already closed it.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub
End Class
