Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.DataProcessing
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils.Extensions
Imports DevExpress.Spreadsheet

Partial Public Class Esoda_Eksoda
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds both result tables for the dates in DT_Hm_Apo and DT_Hm_Ews. The yearly table is
    ''' bound to Grid_List, and the monthly table is tied to it by year through a DataSet relation.
    ''' Each run replaces both tables and the relation, so calling it again is how the screen
    ''' refreshes.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()

        ' One Try covers both queries and the relation. A failure anywhere ends the refresh in the
        ' Catch, even after the yearly table has already been replaced.
        Try

            '============================================================================ Καθαρισμός DataSet

            For Table_Index As Integer = 0 To TMP_DataSet.Tables.Count - 1 Step 1
                ' Relations.Add at the end puts a unique constraint on View_Main.Έτη and a foreign
                ' key constraint on View_Mhnes.Έτη. These and the relation must be gone before
                ' Tables.Remove below, because a table that a relation or constraint still points
                ' at cannot be removed.
                TMP_DataSet.Tables(Table_Index).Constraints.Clear()
            Next

            ' This also frees the name "Level_Mhnes", since adding a relation under a name already
            ' in the collection throws.
            TMP_DataSet.Relations.Clear()

            '============================================================================ Ετήσια Ανάλυση

            Dim TMP_Sql_Statement As String

            ' The outer SELECT only adds up columns from TABLE2, so every derived figure is built
            ' from the per-year sums. Changing what a total is made of has to be done here and in
            ' the monthly query alike.
            TMP_Sql_Statement = "SET SESSION group_concat_max_len = 1000000;
                SELECT
                    `Έτη`,

                    `Έσοδα Κινήσεις`,
                    `Έσοδα Καθαρά`,
                    `Έσοδα Είσφ. Ανακ.` + `Έσοδα ΕΦΚ`                                                        AS `Έσοδα Είσφ. Ανακ. & ΕΦΚ`,
                    `Έσοδα Κινήσεις` + `Έσοδα Καθαρά` + `Έσοδα Είσφ. Ανακ.` + `Έσοδα ΕΦΚ`                    AS `Έσοδα Σύνολο`,
                    `Έσοδα Φ.Π.Α`,
                    `Έσοδα Κινήσεις` + `Έσοδα Καθαρά` + `Έσοδα Είσφ. Ανακ.` + `Έσοδα ΕΦΚ` + `Έσοδα Φ.Π.Α`    AS `Έσοδα Τελικό Σύνολο`,

                    `Έξοδα Κινήσεις`,
                    `Έξοδα Καθαρά`,
                    `Έξοδα Είσφ. Ανακ.` + `Έξοδα ΕΦΚ`                                                       AS `Έξοδα Είσφ. Ανακ. & ΕΦΚ`,
                    `Έξοδα Κινήσεις` + `Έξοδα Καθαρά` + `Έξοδα Είσφ. Ανακ.` + `Έξοδα ΕΦΚ`                   AS `Έξοδα Σύνολο`,
                    `Έξοδα Φ.Π.Α`,
                    `Έξοδα Κινήσεις` + `Έξοδα Καθαρά` + `Έξοδα Είσφ. Ανακ.` + `Έξοδα ΕΦΚ` + `Έξοδα Φ.Π.Α`   AS `Έξοδα Τελικό Σύνολο`,

                    `Έξοδα Μισθοί`                                                                          AS `Μισθοί`,
                    `Έξοδα Παροχές`                                                                         AS `Παροχές`,
                    `Έξοδα Ταμεία`                                                                          AS `Ταμεία`,
                    `Έξοδα Μισθοί` + `Έξοδα Παροχές` + `Έξοδα Ταμεία`                                       AS `Μισθοδοσία (Σύνολο)`,

                    `Εισπράξεις (Πωλήσεις)`,
                    `Πληρωμές (Αγορές)`,
                    `Πληρωμές (Φ.Π.Α)`,
                    `Πληρωμές (Φόρος)`,
                    `Πληρωμές (Ασφαλιστικά Ταμεία)`,
                    `Πληρωμές (Μισθοδοσία)`,
                    `Πληρωμές (Αγορές)` + `Πληρωμές (Φ.Π.Α)` + `Πληρωμές (Φόρος)` + `Πληρωμές (Ασφαλιστικά Ταμεία)` + `Πληρωμές (Μισθοδοσία)`           AS `Πληρωμές (Σύνολο)`,

                    `Έσοδα Κινήσεις` + `Έσοδα Καθαρά`
                        - (`Έξοδα Κινήσεις` + `Έξοδα Καθαρά`)
                        - (`Έξοδα Μισθοί` + `Έξοδα Ταμεία`)
                        - `Φόρος Περιόδου`                                                                                                              AS `Κέρδος (Καθαρά)`,

                    `Εισπράξεις (Πωλήσεις)`
                        - (`Πληρωμές (Αγορές)` + `Πληρωμές (Φ.Π.Α)` + `Πληρωμές (Φόρος)` + `Πληρωμές (Ασφαλιστικά Ταμεία)` + `Πληρωμές (Μισθοδοσία)`)   AS `Ισοζύγιο`

                FROM (

                    SELECT 
                        CAST(`Έτος` AS CHAR)            AS `Έτη`,

                        SUM(`Έσοδα Κινήσεις`)           AS `Έσοδα Κινήσεις`,
                        SUM(`Έσοδα Καθαρά`)             AS `Έσοδα Καθαρά`,
                        SUM(`Έσοδα Είσφ. Ανακ.`)        AS `Έσοδα Είσφ. Ανακ.`,
                        SUM(`Έσοδα ΕΦΚ`)                AS `Έσοδα ΕΦΚ`,
                        SUM(`Έσοδα Φ.Π.Α`)              AS `Έσοδα Φ.Π.Α`,

                        SUM(`Έξοδα Κινήσεις`)           AS `Έξοδα Κινήσεις`,
                        SUM(`Έξοδα Καθαρά`)             AS `Έξοδα Καθαρά`,
                        SUM(`Έξοδα Είσφ. Ανακ.`)        AS `Έξοδα Είσφ. Ανακ.`,
                        SUM(`Έξοδα ΕΦΚ`)                AS `Έξοδα ΕΦΚ`,
                        SUM(`Έξοδα Φ.Π.Α`)              AS `Έξοδα Φ.Π.Α`,

                        SUM(`Έξοδα Μισθοί`)             AS `Έξοδα Μισθοί`,
                        SUM(`Έξοδα Παροχές`)            AS `Έξοδα Παροχές`,
                        SUM(`Έξοδα Ταμεία`)             AS `Έξοδα Ταμεία`,

                        SUM(`Εισπράξεις (Πωλήσεις)`)    AS `Εισπράξεις (Πωλήσεις)`,
                        SUM(`Πληρωμές (Αγορές)`)        AS `Πληρωμές (Αγορές)`,

                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_fpa_apodosh WHERE typos = '1' AND Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος`)       AS `Φ.Π.Α Περιόδου`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_foros_apodosh WHERE typos = '1' AND Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος`)     AS `Φόρος Περιόδου`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_fpa_apodosh WHERE typos = '2' AND Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος`)       AS `Πληρωμές (Φ.Π.Α)`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_foros_apodosh WHERE typos = '2' AND Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος`)     AS `Πληρωμές (Φόρος)`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_asfalistika_tameia_apodosh WHERE Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος`)        AS `Πληρωμές (Ασφαλιστικά Ταμεία)`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes WHERE Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος`)  AS `Πληρωμές (Μισθοδοσία)`

                FROM (

                        SELECT
                            CAST(YEAR(a55.p01) AS CHAR)                                                                                         AS `Έτος`, 
    
                            (SELECT
                                IFNULL(SUM(t01.p03), 0)
                            FROM [PEG_DB].t01
                            WHERE YEAR(t01.p02) = YEAR(a55.p01)
                              AND t01.p02 >='[%%HM_APO%%]' AND t01.p02 <='[%%HM_EWS%%]'
                              AND t01.p302 = 0
                              AND t01.p03 <> 0
                              AND t01.p01 REGEXP'^30a*'				  
	    			        )                                                                                                                   AS `Έσοδα Κινήσεις`,
		    		   
                            0                                                                                                                   AS `Έξοδα Κινήσεις`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p041, 0) * IFNULL(i01.p03, 0)), 3)				    AS `Έσοδα Είσφ. Ανακ.`,
                            0                                                                                                                   AS `Έξοδα Είσφ. Ανακ.`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p616, 0) * IFNULL(i01.p03, 0)), 3)				    AS `Έσοδα ΕΦΚ`,
                            0                                                                                                                   AS `Έξοδα ΕΦΚ`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0)), 3)										AS `Έσοδα Καθαρά`,
                            0                                                                                                                   AS `Έξοδα Καθαρά`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.fp011, 0)), 3)										AS `Έσοδα Φ.Π.Α`,
                            0                                                                                                                   AS `Έξοδα Φ.Π.Α`,
                            0                                                                                                                   AS `Έξοδα Μισθοί`,
                            0                                                                                                                   AS `Έξοδα Παροχές`,
                            0                                                                                                                   AS `Έξοδα Ταμεία`,
                            (SELECT IFNULL(SUM(t01.p04), 0) FROM [PEG_DB].t01 WHERE YEAR(t01.p02) = YEAR(a55.p01) AND t01.p02 >='[%%HM_APO%%]' AND t01.p02 <='[%%HM_EWS%%]' AND t01.p01 REGEXP'^30a*')    AS `Εισπράξεις (Πωλήσεις)`,
                            (SELECT IFNULL(SUM(t01.p03), 0) FROM [PEG_DB].t01 WHERE YEAR(t01.p02) = YEAR(a55.p01) AND t01.p02 >='[%%HM_APO%%]' AND t01.p02 <='[%%HM_EWS%%]' AND t01.p01 REGEXP'^50a*')    AS `Πληρωμές (Αγορές)`
    
        				FROM [PEG_DB].a55
	        			LEFT JOIN [PEG_DB].a10  ON a55.p05  = a10.p01					/* Ορισμός Παραστατικών Πελατών */
		        		LEFT JOIN [PEG_DB].i01  ON a55.nr01 = i01.p06 AND i01.p07 = 2   /* Κινήσεις Ειδών Αποθήκης */
			        	LEFT JOIN [PEG_DB].i15  ON i01.p05  = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
	
        				WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]') 
                        GROUP BY year(a55.p01)

                        UNION

                        SELECT
                            CAST(YEAR(a56.p01) AS CHAR)                                                                         AS `Έτος`, 
                            0                                                                                                   AS `Έσοδα Κινήσεις`,

                            (SELECT
                                IFNULL(SUM(t01.p04), 0)
                            FROM [PEG_DB].t01
	    		    	    WHERE YEAR(t01.p02) = YEAR(a56.p01)  
                              AND t01.p02 >='[%%HM_APO%%]' AND t01.p02 <='[%%HM_EWS%%]'
		    		          AND t01.p302 = 0
			    	          AND t01.p04 <> 0
    			    	      AND t01.p01 REGEXP'^50a*'				  
	    			       )                                                                                                    AS `Έξοδα Κινήσεις`,

                            0                                                                                                   AS `Έσοδα Είσφ. Ανακ.`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p05, 0) * IFNULL(i01.p041, 0) * IFNULL(i01.p03, 0)), 3)  AS `Έξοδα Είσφ. Ανακ.`,
                            0                                                                                                   AS `Έσοδα ΕΦΚ`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p05, 0) * IFNULL(i01.p616, 0) * IFNULL(i01.p03, 0)), 3)  AS `Έξοδα ΕΦΚ`,
                            0                                                                                                   AS `Έσοδα Καθαρή Αξία`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p05, 0) * IFNULL(i01.p022, 0)), 3)	                    AS `Έξοδα Καθαρή Αξία`,
                            0                                                                                                   AS `Έσοδα Φ.Π.Α`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p05, 0) * IFNULL(i01.fp011, 0)), 3)                      AS `Έξοδα Φ.Π.Α`,
                            0                                                                                                   AS `Έξοδα Μισθοί`,
                            0                                                                                                   AS `Έξοδα Παροχές`,
                            0                                                                                                   AS `Έξοδα Ταμεία`,
                            0                                                                                                   AS `Εισπράξεις (Πωλήσεις)`,
                            0                                                                                                   AS `Πληρωμές (Αγορές)`

        				FROM [PEG_DB].a56
	        			LEFT JOIN [PEG_DB].a10 ON a56.p05  = a10.p01					/* Ορισμός Παραστατικών Πελατών */
		        		LEFT JOIN [PEG_DB].i01 ON a56.nr01 = i01.p06 AND i01.p07 = 1    /* Κινήσεις Ειδών Αποθήκης */
			        	LEFT JOIN [PEG_DB].i15 ON i01.p05  = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
	
    			    	WHERE a56.p01 >='[%%HM_APO%%]' AND a56.p01 <='[%%HM_EWS%%]'
                        GROUP BY year(a56.p01)

                        UNION

                        SELECT
                            CAST(`year` AS CHAR)                                                                                        AS `Έτος`, 
                            0                                                                                                           AS `Έσοδα Κινήσεις`,
                            0                                                                                                           AS `Έξοδα Κινήσεις`,
                            0                                                                                                           AS `Έσοδα Είσφ. Ανακ`,
                            0                                                                                                           AS `Έξοδα Είσφ. Ανακ`,
                            0                                                                                                           AS `Έσοδα ΕΦΚ`,
                            0                                                                                                           AS `Έξοδα ΕΦΚ`,
                            0                                                                                                           AS `Έσοδα Καθαρή Αξία`,
                            0	                                                                                                        AS `Έξοδα Καθαρή Αξία`,
                            0                                                                                                           AS `Έσοδα Φ.Π.Α`,
                            0                                                                                                           AS `Έξοδα Φ.Π.Α`,
                            SUM(IFNULL(bonus, 0)) + SUM(IFNULL(misthos, 0))                                                             AS `Έξοδα Μισθοί`,
                            SUM(IFNULL(paroxh1, 0)) + SUM(IFNULL(paroxh2, 0)) + SUM(IFNULL(paroxh3, 0))                                 AS `Έξοδα Παροχές`,
                            SUM(IFNULL(ika_ergazomenou, 0)) + SUM(IFNULL(ika_ergodoth, 0)) + SUM(IFNULL(EFKA, 0)) + SUM(IFNULL(fmy, 0)) AS `Έξοδα Ταμεία`,
                            0                                                                                                           AS `Εισπράξεις (Πωλήσεις)`,
                            0                                                                                                           AS `Πληρωμές (Αγορές)`

                        FROM [DEM_DB].m0_ergazomenoi_misthodosia
	
        				WHERE CONCAT(CAST(`year` AS CHAR), '/', CAST(LPAD(`month`, 2, 0) AS CHAR), '/01') >= '[%%HM_APO%%]'
		    			  AND CONCAT(CAST(`year` AS CHAR), '/', CAST(LPAD(`month`, 2, 0) AS CHAR), '/01') <= '[%%HM_EWS%%]'

                        GROUP BY `year`

                    ) AS TABLE1
                    GROUP BY `Έτος`

                ) AS TABLE2"

            ' Replace swaps every occurrence of the placeholder, and the text holds many.
            ' Convert.ToDateTime turns an empty EditValue (Nothing) into DateTime.MinValue, which
            ' gives '0001/01/01'.
            TMP_Sql_Statement = TMP_Sql_Statement.Replace("[%%HM_APO%%]", Convert.ToDateTime(DT_Hm_Apo.EditValue).ToString("yyyy/MM/dd"))
            ' Both queries must receive the same bounds. Otherwise a month could fall in a year
            ' that has no row in View_Main, and the relation would fail.
            TMP_Sql_Statement = TMP_Sql_Statement.Replace("[%%HM_EWS%%]", Convert.ToDateTime(DT_Hm_Ews.EditValue).ToString("yyyy/MM/dd"))

            ' Tables.Add throws when a table of that name already exists, so the previous result
            ' is removed first. This only works because the constraints and relations were cleared
            ' above.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            ' "View_Main" is the name the relation and the Contains check look up, so the three
            ' must match.
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Sql_Statement, "View_Main"))

            ' The yearly query turns every year into text with CAST(... AS CHAR), both in each
            ' union branch and again in TABLE2. So the Έτη column that reaches this view, and
            ' later the relation, holds strings, not numbers. Sorting it as text gives the same
            ' order as sorting numbers only because every year has four digits.
            Dim TMP_DataSource As DataView

            ' The grid is bound to the table's DefaultView, not to the table itself.
            TMP_DataSource = TMP_DataSet.Tables("View_Main").DefaultView
            TMP_DataSource = TMP_DataSet.Tables("View_Main").DefaultView

            ' Only the yearly view is bound. Monthly rows reach the grid solely through the
            ' relation added at the end.
            Grid_List.DataSource = TMP_DataSource
            ' The view is refreshed while the DataSet has no relation. The old relation was
            ' cleared at the top, and the new one is only added after View_Mhnes has been rebuilt.
            ' At this moment the yearly rows have no monthly children, and the monthly level
            ' depends on the relation named "Level_Mhnes" that is created last.
            GV_List.RefreshData()

            '============================================================================ Μηνιαία Ανάλυση

            TMP_Sql_Statement = "SET SESSION group_concat_max_len = 1000000;
                SELECT
                    `Έτη`,
                    `Μήνες`,

                    `Έσοδα Κινήσεις`,
                    `Έσοδα Καθαρά`,
                    `Έσοδα Είσφ. Ανακ.` + `Έσοδα ΕΦΚ`                                                        AS `Έσοδα Είσφ. Ανακ. & ΕΦΚ`,
                    `Έσοδα Κινήσεις` + `Έσοδα Καθαρά` + `Έσοδα Είσφ. Ανακ.` + `Έσοδα ΕΦΚ`                    AS `Έσοδα Σύνολο`,
                    `Έσοδα Φ.Π.Α`,
                    `Έσοδα Κινήσεις` + `Έσοδα Καθαρά` + `Έσοδα Είσφ. Ανακ.` + `Έσοδα ΕΦΚ` + `Έσοδα Φ.Π.Α`    AS `Έσοδα Τελικό Σύνολο`,

                    `Έξοδα Κινήσεις`,
                    `Έξοδα Καθαρά`,
                    `Έξοδα Είσφ. Ανακ.` + `Έξοδα ΕΦΚ`                                                       AS `Έξοδα Είσφ. Ανακ. & ΕΦΚ`,
                    `Έξοδα Κινήσεις` + `Έξοδα Καθαρά` + `Έξοδα Είσφ. Ανακ.` + `Έξοδα ΕΦΚ`                   AS `Έξοδα Σύνολο`,
                    `Έξοδα Φ.Π.Α`,
                    `Έξοδα Κινήσεις` + `Έξοδα Καθαρά` + `Έξοδα Είσφ. Ανακ.` + `Έξοδα ΕΦΚ` + `Έξοδα Φ.Π.Α`   AS `Έξοδα Τελικό Σύνολο`,

                    `Έξοδα Μισθοί`                                                                          AS `Μισθοί`,
                    `Έξοδα Παροχές`                                                                         AS `Παροχές`,
                    `Έξοδα Ταμεία`                                                                          AS `Ταμεία`,
                    `Έξοδα Μισθοί` + `Έξοδα Παροχές` + `Έξοδα Ταμεία`                                       AS `Μισθοδοσία (Σύνολο)`,

                    `Εισπράξεις (Πωλήσεις)`,
                    `Πληρωμές (Αγορές)`,
                    `Πληρωμές (Φ.Π.Α)`,
                    `Πληρωμές (Φόρος)`,
                    `Πληρωμές (Ασφαλιστικά Ταμεία)`,
                    `Πληρωμές (Μισθοδοσία)`,
                    `Πληρωμές (Αγορές)` + `Πληρωμές (Φ.Π.Α)` + `Πληρωμές (Φόρος)` + `Πληρωμές (Ασφαλιστικά Ταμεία)` + `Πληρωμές (Μισθοδοσία)`           AS `Πληρωμές (Σύνολο)`,

                    `Έσοδα Κινήσεις` + `Έσοδα Καθαρά`
                        - (`Έξοδα Κινήσεις` + `Έξοδα Καθαρά`)
                        - (`Έξοδα Μισθοί` + `Έξοδα Ταμεία`)
                        - `Φόρος Περιόδου`                                                                                                              AS `Κέρδος (Καθαρά)`,

                    `Εισπράξεις (Πωλήσεις)`
                        - (`Πληρωμές (Αγορές)` + `Πληρωμές (Φ.Π.Α)` + `Πληρωμές (Φόρος)` + `Πληρωμές (Ασφαλιστικά Ταμεία)` + `Πληρωμές (Μισθοδοσία)`)   AS `Ισοζύγιο`

                FROM (

                    SELECT 
                        CAST(`Έτος` AS CHAR)            AS `Έτη`,
                        CAST(`Μήνας` AS CHAR)           AS `Μήνες`,

                        SUM(`Έσοδα Κινήσεις`)           AS `Έσοδα Κινήσεις`,
                        SUM(`Έσοδα Καθαρά`)             AS `Έσοδα Καθαρά`,
                        SUM(`Έσοδα Είσφ. Ανακ.`)        AS `Έσοδα Είσφ. Ανακ.`,
                        SUM(`Έσοδα ΕΦΚ`)                AS `Έσοδα ΕΦΚ`,
                        SUM(`Έσοδα Φ.Π.Α`)              AS `Έσοδα Φ.Π.Α`,

                        SUM(`Έξοδα Κινήσεις`)           AS `Έξοδα Κινήσεις`,
                        SUM(`Έξοδα Καθαρά`)             AS `Έξοδα Καθαρά`,
                        SUM(`Έξοδα Είσφ. Ανακ.`)        AS `Έξοδα Είσφ. Ανακ.`,
                        SUM(`Έξοδα ΕΦΚ`)                AS `Έξοδα ΕΦΚ`,
                        SUM(`Έξοδα Φ.Π.Α`)              AS `Έξοδα Φ.Π.Α`,

                        SUM(`Έξοδα Μισθοί`)             AS `Έξοδα Μισθοί`,
                        SUM(`Έξοδα Παροχές`)            AS `Έξοδα Παροχές`,
                        SUM(`Έξοδα Ταμεία`)             AS `Έξοδα Ταμεία`,

                        SUM(`Εισπράξεις (Πωλήσεις)`)    AS `Εισπράξεις (Πωλήσεις)`,
                        SUM(`Πληρωμές (Αγορές)`)        AS `Πληρωμές (Αγορές)`,

                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_fpa_apodosh WHERE typos = '1' AND Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος` AND MONTH(Hmeromhnia) = `Μήνας`)       AS `Φ.Π.Α Περιόδου`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_foros_apodosh WHERE typos = '1' AND Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος` AND MONTH(Hmeromhnia) = `Μήνας`)     AS `Φόρος Περιόδου`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_fpa_apodosh WHERE typos = '2' AND Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος` AND MONTH(Hmeromhnia) = `Μήνας`)       AS `Πληρωμές (Φ.Π.Α)`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_foros_apodosh WHERE typos = '2' AND Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος` AND MONTH(Hmeromhnia) = `Μήνας`)     AS `Πληρωμές (Φόρος)`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_asfalistika_tameia_apodosh WHERE Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος` AND MONTH(Hmeromhnia) = `Μήνας`)        AS `Πληρωμές (Ασφαλιστικά Ταμεία)`,
                       (SELECT IFNULL(SUM(poso), 0) FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes WHERE Hmeromhnia >='[%%HM_APO%%]' AND Hmeromhnia <='[%%HM_EWS%%]' AND YEAR(Hmeromhnia) = `Έτος` AND MONTH(Hmeromhnia) = `Μήνας`)  AS `Πληρωμές (Μισθοδοσία)`

                FROM (

                        SELECT
                            CAST(YEAR(a55.p01) AS CHAR)                                                                                                                             AS `Έτος`, 
                            LPAD(MONTH(a55.p01), 2, 0)                                                                                                                              AS `Μήνας`, 

                            (SELECT
                                IFNULL(SUM(t01.p03), 0)
                            FROM [PEG_DB].t01
                            WHERE YEAR(t01.p02) = YEAR(a55.p01)
                              AND MONTH(t01.p02) = MONTH(a55.p01)
                              AND t01.p02 >='[%%HM_APO%%]' AND t01.p02 <='[%%HM_EWS%%]'
                              AND t01.p302 = 0
                              AND t01.p03 <> 0
                              AND t01.p01 REGEXP'^30a*'				  
	    			        )                                                                                                                                                       AS `Έσοδα Κινήσεις`,
		    		   
                            0                                                                                                                                                       AS `Έξοδα Κινήσεις`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p041, 0) * IFNULL(i01.p03, 0)), 3)				                                        AS `Έσοδα Είσφ. Ανακ.`,
                            0                                                                                                                                                       AS `Έξοδα Είσφ. Ανακ.`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p616, 0) * IFNULL(i01.p03, 0)), 3)				                                        AS `Έσοδα ΕΦΚ`,
                            0                                                                                                                                                       AS `Έξοδα ΕΦΚ`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0)), 3)										                                    AS `Έσοδα Καθαρά`,
                            0                                                                                                                                                       AS `Έξοδα Καθαρά`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.fp011, 0)), 3)										                                    AS `Έσοδα Φ.Π.Α`,
                            0                                                                                                                                                       AS `Έξοδα Φ.Π.Α`,
                            0                                                                                                                                                       AS `Έξοδα Μισθοί`,
                            0                                                                                                                                                       AS `Έξοδα Παροχές`,
                            0                                                                                                                                                       AS `Έξοδα Ταμεία`,
                            (SELECT IFNULL(SUM(t01.p04), 0) FROM [PEG_DB].t01 WHERE YEAR(t01.p02) = YEAR(a55.p01) AND MONTH(t01.p02) = MONTH(a55.p01) AND t01.p02 >='[%%HM_APO%%]' AND t01.p02 <='[%%HM_EWS%%]' AND t01.p01 REGEXP'^30a*')    AS `Εισπράξεις (Πωλήσεις)`,
                            (SELECT IFNULL(SUM(t01.p03), 0) FROM [PEG_DB].t01 WHERE YEAR(t01.p02) = YEAR(a55.p01) AND MONTH(t01.p02) = MONTH(a55.p01) AND t01.p02 >='[%%HM_APO%%]' AND t01.p02 <='[%%HM_EWS%%]' AND t01.p01 REGEXP'^50a*')    AS `Πληρωμές (Αγορές)`
    
        				FROM [PEG_DB].a55
	        			LEFT JOIN [PEG_DB].a10  ON a55.p05  = a10.p01					/* Ορισμός Παραστατικών Πελατών */
		        		LEFT JOIN [PEG_DB].i01  ON a55.nr01 = i01.p06 AND i01.p07 = 2   /* Κινήσεις Ειδών Αποθήκης */
			        	LEFT JOIN [PEG_DB].i15  ON i01.p05  = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
	
        				WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]') 
                        GROUP BY YEAR(a55.p01), MONTH(a55.p01) ASC 

                        UNION

                        SELECT
                            CAST(YEAR(a56.p01) AS CHAR)                                                                         AS `Έτος`,
                            LPAD(MONTH(a56.p01), 2, 0)                                                                          AS `Μήνας`,

                            0                                                                                                   AS `Έσοδα Κινήσεις`,

                            (SELECT
                                IFNULL(SUM(t01.p04), 0)
                            FROM [PEG_DB].t01
	    		    	    WHERE YEAR(t01.p02) = YEAR(a56.p01)
                              AND MONTH(t01.p02) = MONTH(a56.p01)
                              AND t01.p02 >='[%%HM_APO%%]' AND t01.p02 <='[%%HM_EWS%%]'
		    		          AND t01.p302 = 0
			    	          AND t01.p04 <> 0
    			    	      AND t01.p01 REGEXP'^50a*'				  
	    			       )                                                                                                    AS `Έξοδα Κινήσεις`,

                            0                                                                                                   AS `Έσοδα Είσφ. Ανακ.`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p05, 0) * IFNULL(i01.p041, 0) * IFNULL(i01.p03, 0)), 3)  AS `Έξοδα Είσφ. Ανακ.`,
                            0                                                                                                   AS `Έσοδα ΕΦΚ`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p05, 0) * IFNULL(i01.p616, 0) * IFNULL(i01.p03, 0)), 3)  AS `Έξοδα ΕΦΚ`,
                            0                                                                                                   AS `Έσοδα Καθαρή Αξία`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p05, 0) * IFNULL(i01.p022, 0)), 3)	                    AS `Έξοδα Καθαρή Αξία`,
                            0                                                                                                   AS `Έσοδα Φ.Π.Α`,
                            ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p05, 0) * IFNULL(i01.fp011, 0)), 3)                      AS `Έξοδα Φ.Π.Α`,
                            0                                                                                                   AS `Έξοδα Μισθοί`,
                            0                                                                                                   AS `Έξοδα Παροχές`,
                            0                                                                                                   AS `Έξοδα Ταμεία`,
                            0                                                                                                   AS `Εισπράξεις (Πωλήσεις)`,
                            0                                                                                                   AS `Πληρωμές (Αγορές)`

        				FROM [PEG_DB].a56
	        			LEFT JOIN [PEG_DB].a10 ON a56.p05  = a10.p01					/* Ορισμός Παραστατικών Πελατών */
		        		LEFT JOIN [PEG_DB].i01 ON a56.nr01 = i01.p06 AND i01.p07 = 1    /* Κινήσεις Ειδών Αποθήκης */
			        	LEFT JOIN [PEG_DB].i15 ON i01.p05  = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
	
    			    	WHERE a56.p01 >='[%%HM_APO%%]' AND a56.p01 <='[%%HM_EWS%%]'
                        GROUP BY YEAR(a56.p01), MONTH(a56.p01) ASC 

                        UNION

                        SELECT
                            CAST(`year` AS CHAR)                                                                                        AS `Έτος`, 
                            LPAD(`month`, 2, 0)                                                                                         AS `Μήνας`, 
                            0                                                                                                           AS `Έσοδα Κινήσεις`,
                            0                                                                                                           AS `Έξοδα Κινήσεις`,
                            0                                                                                                           AS `Έσοδα Είσφ. Ανακ`,
                            0                                                                                                           AS `Έξοδα Είσφ. Ανακ`,
                            0                                                                                                           AS `Έσοδα ΕΦΚ`,
                            0                                                                                                           AS `Έξοδα ΕΦΚ`,
                            0                                                                                                           AS `Έσοδα Καθαρή Αξία`,
                            0	                                                                                                        AS `Έξοδα Καθαρή Αξία`,
                            0                                                                                                           AS `Έσοδα Φ.Π.Α`,
                            0                                                                                                           AS `Έξοδα Φ.Π.Α`,
                            SUM(IFNULL(bonus, 0)) + SUM(IFNULL(misthos, 0))                                                             AS `Έξοδα Μισθοί`,
                            SUM(IFNULL(paroxh1, 0)) + SUM(IFNULL(paroxh2, 0)) + SUM(IFNULL(paroxh3, 0))                                 AS `Έξοδα Παροχές`,
                            SUM(IFNULL(ika_ergazomenou, 0)) + SUM(IFNULL(ika_ergodoth, 0)) + SUM(IFNULL(EFKA, 0)) + SUM(IFNULL(fmy, 0)) AS `Έξοδα Ταμεία`,
                            0                                                                                                           AS `Εισπράξεις (Πωλήσεις)`,
                            0                                                                                                           AS `Πληρωμές (Αγορές)`

                        FROM [DEM_DB].m0_ergazomenoi_misthodosia
	
        				WHERE CONCAT(CAST(`year` AS CHAR), '/', CAST(LPAD(`month`, 2, 0) AS CHAR), '/01') >= '[%%HM_APO%%]'
		    			  AND CONCAT(CAST(`year` AS CHAR), '/', CAST(LPAD(`month`, 2, 0) AS CHAR), '/01') <= '[%%HM_EWS%%]'

                        GROUP BY `year`, `month`

                    ) AS TABLE1
                    GROUP BY `Έτος`, `Μήνας`
                    ORDER BY `Μήνας` ASC

                ) AS TABLE2"

            ' Same substitution as for the yearly query, and it must use the same bounds.
            TMP_Sql_Statement = TMP_Sql_Statement.Replace("[%%HM_APO%%]", Convert.ToDateTime(DT_Hm_Apo.EditValue).ToString("yyyy/MM/dd"))
            ' The bounds are written as yyyy/MM/dd text. The payroll branch compares them, as
            ' strings, with keys it builds as year/month/01. In a .NET custom format the slash
            ' stands for the current culture's date separator, so these strings line up only where
            ' that separator is a slash. A payroll month counts only when its first day lies in
            ' the range. For example, a range that starts on day 02 of a month leaves that month's
            ' payroll out, and a range that ends on day 01 keeps it.
            TMP_Sql_Statement = TMP_Sql_Statement.Replace("[%%HM_EWS%%]", Convert.ToDateTime(DT_Hm_Ews.EditValue).ToString("yyyy/MM/dd"))

            ' The name must be free before Add, as with View_Main; clearing the relations above
            ' allows the removal.
            If TMP_DataSet.Tables.Contains("View_Mhnes") Then TMP_DataSet.Tables.Remove("View_Mhnes")
            ' The relation below looks this table up as "View_Mhnes", so the table that comes back
            ' must carry that name. A DataRelation also needs its parent and child columns to have
            ' the same type. Έτη is cast to CHAR in both queries for that match. The LPAD on the
            ' months gives values such as 01 to 12, so their text order follows month order.
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Sql_Statement, "View_Mhnes"))

            ' Parent is View_Main.Έτη and child is View_Mhnes.Έτη. Add creates constraints by
            ' default, so it throws if View_Main has a repeated year or View_Mhnes holds a year
            ' absent from View_Main. Both queries read the same sources over the same range, which
            ' keeps their years aligned.
            TMP_DataSet.Relations.Add("Level_Mhnes", TMP_DataSet.Tables("View_Main").Columns("Έτη"), TMP_DataSet.Tables("View_Mhnes").Columns("Έτη"))

        Catch ex As Exception
            ' Unbinding clears the grid, so figures from an earlier range or a half-finished
            ' refresh do not stay on screen.
            Grid_List.DataSource = Nothing
            ' The message shows ex.Message plus the full text of the inner exception, if there is
            ' one.
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_Grid_ItemClick)." + vbCrLf +
                                "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End Try

    End Sub

End Class
