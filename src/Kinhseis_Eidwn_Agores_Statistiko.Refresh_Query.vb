' Builds five SQL reports over the same filtered purchase data, loads them into TMP_DataSet and
' links them so the grid can drill down from a per-year summary into months, days, single lines
' and per-item totals. Fr_Run_Refresh_Query assembles every query from a shared FROM/JOIN/WHERE
' tail, inserts the date range, and replaces each result table under a fixed name. It then
' rebuilds the DataRelations between those tables. BTN_Layout_Restore_ItemClick wipes the saved
' grid layouts, re-initialises the five views and reloads the data by clicking BTN_Refresh.
' Chk_Show_Find_CheckedChanged turns the find panel on or off on three of the views.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Html
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

#Region " DATASETS "

#End Region

#Region " FUNCTIONS & PROCEDURES "

    ''' <summary>
    ''' Runs on every refresh; any exception, including one from a bad query, ends up in the single
    ''' catch below, so no table or relation is left half-built without the user seeing a message.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()

        Try

            '================================================= Ορισμός Queries ==================================================

            Dim Param_Query As String
            Dim Mhnes_Query As String
            Dim Days_Query As String
            Dim Analysis_K_Query As String
            Dim Analysis_E_Query As String

            ' Param_Query starts with Έτος only; its remaining columns are appended by the
            ' Ypoomades loop and the totals block, so the trailing comma here is needed.
            Param_Query = "SELECT CAST(YEAR(a56.p01) AS CHAR) AS `Έτος`, " & vbNewLine

            Mhnes_Query = "SELECT CAST(YEAR(a56.p01) AS CHAR) AS `Έτος`, " & vbNewLine
            ' LPAD keeps months two digits wide, so month 3 becomes '03' and text sorting of
            ' months matches numeric order.
            Mhnes_Query += "LPAD(MONTH(a56.p01), 2, 0) AS `Μήνας`, " & vbNewLine
            ' Key_For_Date is the parent key of the Level_Days relation; it must be built exactly
            ' like Key_For_Month in Days_Query or the day rows will not attach to their month.
            Mhnes_Query += "CONCAT(YEAR(a56.p01), '-', LPAD(MONTH(a56.p01), 2, 0)) AS `Key_For_Date`, " & vbNewLine


            ' Every query casts YEAR to CHAR the same way, because a DataRelation requires its
            ' parent and child columns to have the same type.
            Days_Query = "SELECT CAST(YEAR(a56.p01) AS CHAR) AS `Έτος`, " & vbNewLine
            Days_Query += "LPAD(MONTH(a56.p01), 2, 0) AS `Μήνας`, " & vbNewLine
            Days_Query += "a56.p01 AS `Ημερομηνία`, " & vbNewLine
            Days_Query += "CONCAT(YEAR(a56.p01), '-', LPAD(MONTH(a56.p01), 2, 0))  AS `Key_For_Month`, " & vbNewLine

            ' One row per joined line, with no aggregation; each IFNULL turns a missing joined
            ' value into '' or 0. For example, a line with p012 = 2, i15.p05 = 1 and p022 = 10.5
            ' gives a Καθαρή Αξία of 21, and a line with no i15 match gives 0.
            Analysis_K_Query = "SELECT
					CAST(YEAR(a56.p01) AS CHAR)											AS `Έτος`,
					LPAD(MONTH(a56.p01), 2, 0)											AS `Μήνας`,
					a56.p01																AS `Ημερομηνία`,
					CONCAT(IFNULL(a11.p02, ''), ' (', IFNULL(a56.p05, ''), ')')			AS `Τύπος Παραστατικού`,
					TRIM(CONCAT(IFNULL(a56.p701, ''), ' ', IFNULL(a56.p06, '')))		AS `Αριθμός Παραστατικού`,
					IFNULL(TRIM(a00.p19), '')											AS `Προμηθευτής`,
					IFNULL(t07.p02, '')													AS `Κατάστημα`,
					IFNULL(i16.p01, '')													AS `Αποθήκη`,
					IFNULL(i01.p01, '') 												AS `Κωδικός Είδους`,
					IFNULL(i01.p02, '') 												AS `Περιγραφή Είδους`,
					IFNULL(i01.p0601, '')												AS `Αιτιολογία`,
			        IFNULL(i49.p02, '')													AS `Κατασκευαστής`,
				    IFNULL(i21.p00, '')													AS `Ομάδα`, 
					IFNULL(i22.p00, '') 												AS `Υποομάδα`, 
		            IFNULL(i00.p9001, '') 												AS `Κωδικός Εργοστασίου`,

					ROUND(IFNULL(i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0), 3)													AS `Καθαρή Αξία`,
					ROUND(IFNULL(i01.p012 * IFNULL(i15.p05, 0) * i01.fp011, 0), 3)													AS `Φ.Π.Α`,
					ROUND(IFNULL((i01.p012 * IFNULL(i15.p05, 0) * i01.p022) + (i01.p012 * IFNULL(i15.p05, 0) * i01.fp011), 0), 2)	AS `Τελική Αξία`,
					ROUND(IFNULL(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p03, 0) ,0) ,2)											AS `Ποσότητα (Τεμαχιακή)`,
					ROUND(IFNULL(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p05, 0) ,0) ,2)											AS `Ποσότητα (Αξιακή)`"

            ' Uses the same formulas as Analysis_K_Query wrapped in SUM, so each row is the total
            ' for one i01.p01 value within one year.
            Analysis_E_Query = "SELECT
					CAST(YEAR(a56.p01) AS CHAR)											AS `Έτος`,
					IFNULL(i01.p01, '') 												AS `Κωδικός Είδους`,
					IFNULL(i01.p02, '') 												AS `Περιγραφή Είδους`,
					IFNULL(i01.p0601, '')												AS `Αιτιολογία`,
			        IFNULL(i49.p02, '')													AS `Κατασκευαστής`,
				    IFNULL(i21.p00, '')													AS `Ομάδα`, 
					IFNULL(i22.p00, '') 												AS `Υποομάδα`, 
		            IFNULL(i00.p9001, '') 												AS `Κωδικός Εργοστασίου`,
					ROUND(SUM(IFNULL(i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0)), 3)													AS `Καθαρή Αξία`,
					ROUND(SUM(IFNULL(i01.p012 * IFNULL(i15.p05, 0) * i01.fp011, 0)), 3)													AS `Φ.Π.Α`,
					ROUND(IFNULL(SUM((i01.p012 * IFNULL(i15.p05, 0) * i01.p022) + (i01.p012 * IFNULL(i15.p05, 0) * i01.fp011)), 0), 2)	AS `Τελική Αξία`,
					ROUND(IFNULL(SUM(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p03, 0)) ,0) ,2)										AS `Ποσότητα (Τεμαχιακή)`,
					ROUND(IFNULL(SUM(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p05, 0)) ,0) ,2)										AS `Ποσότητα (Αξιακή)`"

            '================================================== Ενημέρωση Query με Progress Ypoomades ==================================================

            Dim Lista_Ypoomades As New List(Of String)

            ' The Ypoomades table must already be in TMP_DataSet; each checked row adds one column
            ' to the three summary queries but none to the two analysis queries.
            For Each Row_Ypoomades As DataRow In TMP_DataSet.Tables("Ypoomades").Rows

                ' Only rows whose Check_State text is exactly "T" are included.
                If Row_Ypoomades("Check_State").ToString() = "T" Then

                    ' Doubling backticks keeps a description that contains one from ending the
                    ' quoted column alias early.
                    Dim YpoomadaText As String = Row_Ypoomades("Περιγραφή").ToString().Trim().Replace("`", "``")
                    ' Κωδικός is placed as-is inside IN(...), so it must already be valid SQL list
                    ' text.
                    Dim YpoomadaValue As String = Row_Ypoomades("Κωδικός").ToString()

                    Lista_Ypoomades.Add(YpoomadaValue)

                    ' Each per-subgroup column sums Καθαρή Αξία only for lines whose i00.p9902
                    ' matches that code; the trailing comma is needed because the totals block
                    ' always follows.
                    Param_Query += "ROUND(SUM(if(i00.p9902 IN(" & YpoomadaValue & "), i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0)), 3)	AS `" & YpoomadaText & "`, " & vbNewLine
                    Mhnes_Query += "ROUND(SUM(if(i00.p9902 IN(" & YpoomadaValue & "), i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0)), 3) AS `" & YpoomadaText & "`, " & vbNewLine
                    Days_Query += "ROUND(SUM(if(i00.p9902 IN(" & YpoomadaValue & "), i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0)), 3)	AS `" & YpoomadaText & "`, " & vbNewLine

                End If

            Next

            ' This is the comma-separated list of the checked subgroup codes, e.g. "3, 7", or NULL
            ' when none is checked. The
            ' total columns below sum only these subgroups, so each total equals the sum of the
            ' per-subgroup columns beside it.
            Dim ypoomades As String = If(Lista_Ypoomades.Count = 0, "NULL", String.Join(", ", Lista_Ypoomades.ToArray()))

            '================================================== Γραμμές Φίλτρων Ypoomades ==================================================

            Param_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), (i01.p012 * IFNULL(i15.p05, 0) * i01.p041 * i01.p03) + (i01.p012 * IFNULL(i15.p05, 0) * i01.p616 * i01.p03), 0)), 3)	AS `Εισφ. Ανακ + ΕΦΚ`," & vbNewLine
            ' With "NULL" in the list, IN (NULL) is never true, so IF takes its 0 branch and every
            ' total in this block comes out as 0 when nothing is checked.
            Param_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0)), 3)																	AS `Καθαρή Αξία`," & vbNewLine
            Param_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), i01.p012 * IFNULL(i15.p05, 0) * i01.fp011, 0)), 3)																AS `Φ.Π.Α`," & vbNewLine
            Param_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), (i01.p012 * IFNULL(i15.p05, 0) * i01.p022) + (i01.p012 * IFNULL(i15.p05, 0) * i01.fp011), 0)), 2)						AS `Τελική Αξία`," & vbNewLine
            Param_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), IFNULL(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p03, 0) ,0), 0)), 2)												AS `Ποσότητα (Τεμαχιακή)`," & vbNewLine
            ' The last column has no trailing comma because the FROM clause is appended next.
            Param_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), IFNULL(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p05, 0) ,0), 0)), 2)												AS `Ποσότητα (Αξιακή)`" & vbNewLine

            ' Mhnes_Query receives the same total columns as Param_Query, so month rows show the
            ' same figures as their year row.
            Mhnes_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), (i01.p012 * IFNULL(i15.p05, 0) * i01.p041 * i01.p03) + (i01.p012 * IFNULL(i15.p05, 0) * i01.p616 * i01.p03), 0)), 3)	AS `Εισφ. Ανακ + ΕΦΚ`," & vbNewLine
            Mhnes_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0)), 3)																	AS `Καθαρή Αξία`," & vbNewLine
            Mhnes_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), i01.p012 * IFNULL(i15.p05, 0) * i01.fp011, 0)), 3)																AS `Φ.Π.Α`," & vbNewLine
            Mhnes_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), (i01.p012 * IFNULL(i15.p05, 0) * i01.p022) + (i01.p012 * IFNULL(i15.p05, 0) * i01.fp011), 0)), 2)					AS `Τελική Αξία`," & vbNewLine
            Mhnes_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), IFNULL(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p03, 0) ,0), 0)), 2)												AS `Ποσότητα (Τεμαχιακή)`," & vbNewLine
            Mhnes_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), IFNULL(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p05, 0) ,0), 0)), 2)												AS `Ποσότητα (Αξιακή)`" & vbNewLine

            ' Days_Query receives the same total columns as well, so all three drill levels have
            ' matching column names.
            Days_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), (i01.p012 * IFNULL(i15.p05, 0) * i01.p041 * i01.p03) + (i01.p012 * IFNULL(i15.p05, 0) * i01.p616 * i01.p03), 0)), 3)	AS `Εισφ. Ανακ + ΕΦΚ`," & vbNewLine
            Days_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0)), 3)																	AS `Καθαρή Αξία`," & vbNewLine
            Days_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), i01.p012 * IFNULL(i15.p05, 0) * i01.fp011, 0)), 3)																AS `Φ.Π.Α`," & vbNewLine
            Days_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), (i01.p012 * IFNULL(i15.p05, 0) * i01.p022) + (i01.p012 * IFNULL(i15.p05, 0) * i01.fp011), 0)), 2)						AS `Τελική Αξία`," & vbNewLine
            Days_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), IFNULL(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p03, 0) ,0), 0)), 2)												AS `Ποσότητα (Τεμαχιακή)`," & vbNewLine
            Days_Query += "ROUND(SUM(if(i00.p9902 IN (" & ypoomades & "), IFNULL(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p05, 0) ,0), 0)), 2)												AS `Ποσότητα (Αξιακή)`" & vbNewLine

            '================================================== Κομμάτι του Query από το FROM/JOIN/WHERE ==================================================

            Dim Arxiko_Join_Where As String = vbNewLine &
        "				FROM [PEG_DB].a56
				LEFT JOIN [PEG_DB].a11      ON a56.p05   = a11.p01					/* Ορισμός Παραστατικών Προμηθευτών*/
				LEFT JOIN [PEG_DB].i01      ON a56.nr01  = i01.p06 AND i01.p07 = 1	/* Κινήσεις Ειδών Αποθήκης -- Μόνο από Αγορές */
				LEFT JOIN [PEG_DB].i15      ON i01.p05   = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
				LEFT JOIN [PEG_DB].i00		ON i01.p01	 = i00.pno
				LEFT JOIN [PEG_DB].i21		ON i00.p9901 = i21.nr01
				LEFT JOIN [PEG_DB].i22		ON i00.p9902 = i22.nr01
				LEFT JOIN [PEG_DB].i16		ON i01.p610	 = i16.p00					/*Αποθηκευτικοί Χώροι*/
				LEFT JOIN [PEG_DB].i49      ON i00.p9907 = i49.p01					/*Κατασκευαστές Ειδών Αποθήκης*/
				LEFT JOIN [PEG_DB].t07		ON i01.p023	 = t07.p01					/*Καταστήματα Επιχείρισης*/
				LEFT JOIN [PEG_DB].a00		ON a56.p03	 = a00.nr01					/*Προμηθευτές*/
	
				WHERE (a56.p01 >='[%%HM_APO%%]' AND a56.p01 <='[%%HM_EWS%%]') " & vbNewLine

            ' An empty Tag means no filter for that popup, so its AND clause is left out.
            If Popup_Promhtheytes.Tag.ToString() <> "" Then Arxiko_Join_Where &= " AND a56.p03 IN (" & Popup_Promhtheytes.Tag.ToString & ") " & vbNewLine
            If Popup_Kataskeyastes.Tag.ToString() <> "" Then Arxiko_Join_Where &= " AND i00.p9907 IN (" & Popup_Kataskeyastes.Tag.ToString & ") " & vbNewLine
            If Popup_Typoi_Eidwn.Tag.ToString() <> "" Then Arxiko_Join_Where &= " AND i00.p62 IN (" & Popup_Typoi_Eidwn.Tag.ToString & ") " & vbNewLine
            If Popup_Ypoomades.Tag.ToString() <> "" Then Arxiko_Join_Where &= " AND i00.p9902 IN (" & Popup_Ypoomades.Tag.ToString & ") " & vbNewLine

            ' These two filters are always added, so both Tags must hold at least one value;
            ' otherwise the SQL has an empty IN () and the query fails into the catch.
            Arxiko_Join_Where &= " AND a56.p0121 IN (" & Popup_Katasthmata.Tag.ToString & ")" & vbNewLine
            Arxiko_Join_Where &= " AND a56.p703 IN (" & Popup_Apothikes.Tag.ToString & ")" & vbNewLine

            ' The same tail goes into all five queries, so every level and analysis table covers
            ' the same set of rows.
            Param_Query &= Arxiko_Join_Where
            Mhnes_Query &= Arxiko_Join_Where
            Days_Query &= Arxiko_Join_Where
            Analysis_K_Query &= Arxiko_Join_Where
            Analysis_E_Query &= Arxiko_Join_Where

            ' One row per year, which gives View_Main a unique Έτος, as the relations added later
            ' require of a parent column.
            Param_Query &= "  GROUP BY year(a56.p01) ASC "
            ' One row per year and month, so Key_For_Date is unique within View_Mhnes.
            Mhnes_Query &= " GROUP BY year(a56.p01), month(a56.p01) ASC "
            ' One row per distinct a56.p01 value; day rows attach to their month through
            ' Key_For_Month.
            Days_Query &= "  GROUP BY a56.p01 ASC "
            ' No grouping here, only date order, so every joined line stays a separate row.
            Analysis_K_Query &= " ORDER BY a56.p01"
            ' One row per year and i01.p01, matching the SUM columns of Analysis_E_Query.
            Analysis_E_Query &= " GROUP BY year(a56.p01), i01.p01 ASC "

            '================================================== Αντικατάσταση Φίλτρων στα Queries, Προετοιμασία --> Εκτέλεση Query ==================================================

            Param_Query = Param_Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            ' The placeholders live in Arxiko_Join_Where, so the replacement can only happen after
            ' the tail has been appended. Both bounds are inclusive (>= and <=).
            Param_Query = Param_Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            ' Each query gets the same two replacements from the same two date editors, so all
            ' tables span an identical range.
            Mhnes_Query = Mhnes_Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            Mhnes_Query = Mhnes_Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            Days_Query = Days_Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            Days_Query = Days_Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            Analysis_K_Query = Analysis_K_Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            Analysis_K_Query = Analysis_K_Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            Analysis_E_Query = Analysis_E_Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            Analysis_E_Query = Analysis_E_Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            ' Relations.Add below creates unique and foreign-key constraints, and the DataSet
            ' refuses to remove a table that still takes part in one, so constraints and relations
            ' are cleared before any table is swapped.
            For i = 0 To TMP_DataSet.Tables.Count - 1
                TMP_DataSet.Tables(i).Constraints.Clear()
            Next
            ' Without this, the Relations.Add calls below would fail on the second refresh because
            ' the relation names would already exist.
            TMP_DataSet.Relations.Clear()


            ' Each result replaces the previous table of the same name, so grids and relations
            ' always find the latest data under a fixed name.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Param_Query, "View_Main"))
            ' The master grid is rebound to the new View_Main, because the old table object has
            ' just been removed from the DataSet.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
            GV_List.RefreshData()


            ' The detail tables must all be added before any relation that names them is created.
            If TMP_DataSet.Tables.Contains("View_Mhnes") Then TMP_DataSet.Tables.Remove("View_Mhnes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Mhnes_Query, "View_Mhnes"))

            If TMP_DataSet.Tables.Contains("View_Days") Then TMP_DataSet.Tables.Remove("View_Days")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Days_Query, "View_Days"))

            If TMP_DataSet.Tables.Contains("View_Analysis_Kinhsh") Then TMP_DataSet.Tables.Remove("View_Analysis_Kinhsh")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Analysis_K_Query, "View_Analysis_Kinhsh"))

            If TMP_DataSet.Tables.Contains("View_Analysis_Eidos") Then TMP_DataSet.Tables.Remove("View_Analysis_Eidos")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Analysis_E_Query, "View_Analysis_Eidos"))

            ' Each View_Mhnes row becomes a child of the View_Main row with the same Έτος; a child
            ' Έτος with no parent row would make this Add throw.
            TMP_DataSet.Relations.Add("Level_Mhnes", TMP_DataSet.Tables("View_Main").Columns("Έτος"), TMP_DataSet.Tables("View_Mhnes").Columns("Έτος"))
            ' Links each day row to its month through the two matching year-month keys.
            TMP_DataSet.Relations.Add("Level_Days", TMP_DataSet.Tables("View_Mhnes").Columns("Key_For_Date"), TMP_DataSet.Tables("View_Days").Columns("Key_For_Month"))

            ' Both analysis tables hang directly off the year row, next to the month level.
            TMP_DataSet.Relations.Add("Level_Analysis_Kinhsh", TMP_DataSet.Tables("View_Main").Columns("Έτος"), TMP_DataSet.Tables("View_Analysis_Kinhsh").Columns("Έτος"))
            TMP_DataSet.Relations.Add("Level_Analysis_Eidos", TMP_DataSet.Tables("View_Main").Columns("Έτος"), TMP_DataSet.Tables("View_Analysis_Eidos").Columns("Έτος"))

        Catch ex As Exception

            ' The message shows the exception text and, when present, the full inner exception.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Restores the default layout by deleting the saved layout of each grid view and then
    ''' rebuilding and reloading the views.
    ''' </summary>
    Private Sub BTN_Layout_Restore_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Layout_Restore.ItemClick

        Try

            ' ShowWaitForm
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            ' DoEvents lets the wait form paint before the slower work below blocks the UI thread.
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()


            ' Unchecking these fires their CheckedChanged handlers, so the find panels are hidden
            ' and their find text is cleared before the layouts are reset.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' The loop variable is typed as BandedGridView, so every view in ViewCollection has to
            ' be of that type for the cast to succeed.
            For Each Grid_View As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, Grid_View.Name)
            Next

            ' Rebuilds all five views from code once their saved layouts have been deleted.
            Fr_Arxikopoihsh_View_Main()
            Fr_Arxikopoihsh_View_Month()
            Fr_Arxikopoihsh_View_Days()
            Fr_Arxikopoihsh_View_Analysis_Kinhsh()
            Fr_Arxikopoihsh_View_Analysis_Eidos()

            ' Reloads the data through the refresh button's own handler, so the rebuilt views are
            ' filled.
            BTN_Refresh.PerformClick()

        Catch ex As Exception

            ' The wait form is closed before the message box so the error dialog is not hidden
            ' behind it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)

        Finally
            ' The IsSplashFormVisible check keeps this from closing the wait form a second time
            ' after the catch has already closed it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        End Try

    End Sub

    ''' <summary>
    ''' Applies the find-panel setting only to GV_List and the two analysis views; the month and day
    ''' views are not changed.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged

        Try

            Select Case Chk_Show_Find.Checked
                Case True

                    ' AlwaysVisible keeps the find panel open, and Find_Type is shown together
                    ' with it.
                    GV_List.OptionsFind.AlwaysVisible = True
                    View_Analysis_Kinhsh.OptionsFind.AlwaysVisible = True
                    View_Analysis_Eidos.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always

                Case False

                    ' The find text is cleared before the panel is hidden, so a filter the user
                    ' can no longer see does not keep hiding rows.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    View_Analysis_Kinhsh.FindFilterText = ""
                    View_Analysis_Kinhsh.OptionsFind.AlwaysVisible = False
                    View_Analysis_Eidos.FindFilterText = ""
                    View_Analysis_Eidos.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never

            End Select

        Catch ex As Exception

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine _
                                & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)

        End Try

    End Sub

End Class
