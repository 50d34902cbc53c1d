' Builds and runs the SQL behind a sales statistics form and binds the results into a
' DataSet-backed master-detail grid. It also handles restoring the grid layout, the find panel and
' row filters. Fr_Run_Refresh_Query builds five SELECT statements that share one FROM/WHERE block.
' It rebuilds the five tables in TMP_DataSet and then links them with relations keyed on year and
' year-month, so that month, day and analysis rows sit under each year row. The toolbar handlers
' only change how GV_List and the two analysis views search and filter the loaded data; they never
' query the database.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits XtraForm

    '---- Συνάρτηση Ανάγνωσης Δεδομένων της SQL ----
    Private Sub Fr_Run_Refresh_Query()

        ' Every step runs inside one Try, so a failure part way shows a message and leaves
        ' TMP_DataSet as far as it got. For example, tables may already be removed or replaced
        ' while the relations are still missing.
        Try

            '---- Αρχικοποίηση Παραμέτρων ----

            Dim Str_Query_Year As String =
                "SELECT CAST(YEAR(a55.p01) AS CHAR) AS `Έτος`, " & vbCrLf

            ' Each statement starts with its key columns and ends with a comma, so that the
            ' subgroup columns and totals added below can follow directly. Year, month and day all
            ' cast or pad to text so the keys match across tables.
            Dim Str_Query_Mhnes As String =
            "SELECT CAST(YEAR(a55.p01) AS CHAR) AS `Έτος`, " & vbCrLf &
            "LPAD(MONTH(a55.p01), 2, 0) AS `Μήνας`, " & vbCrLf &
            "CONCAT(YEAR(a55.p01), '-', LPAD(MONTH(a55.p01), 2, 0)) AS `Key_For_Date`, " & vbCrLf

            ' Key_For_Month repeats the month query's Key_For_Date expression, so a day row joins
            ' its month row by equal text. For year Y and month 3, LPAD gives "03" and both keys
            ' are "Y-03".
            Dim Str_Query_Days As String =
            "SELECT CAST(YEAR(a55.p01) AS CHAR) AS `Έτος`, " & vbCrLf &
            "LPAD(MONTH(a55.p01), 2, 0) AS `Μήνας`, " & vbCrLf &
            "a55.p01 AS `Ημερομηνία`, " & vbCrLf &
            "CONCAT(YEAR(a55.p01), '-', LPAD(MONTH(a55.p01), 2, 0))  AS `Key_For_Month`, " & vbCrLf

            ' The per-movement detail query: descriptive columns from the joined tables with empty
            ' strings in place of NULLs, followed by the aggregate columns appended below.
            Dim Str_Query_Main As String = "SELECT
					CAST(YEAR(a55.p01) AS CHAR)										AS `Έτος`,
					LPAD(MONTH(a55.p01), 2, 0)										AS `Μήνας`,
					a55.p01															AS `Ημερομηνία`,
					CONCAT(IFNULL(a10.p02, ''), ' (', IFNULL(a55.p05, ''), ')')		AS `Τύπος Παραστατικού`,
					TRIM(CONCAT(IFNULL(a55.p701, ''), ' ', IFNULL(a55.p06, '')))	AS `Αριθμός Παραστατικού`,
					IFNULL(TRIM(a01.p19), '')										AS `Πελάτης`,
					IFNULL(t07.p02, '')												AS `Κατάστημα`,
					IFNULL(i16.p01, '')												AS `Αποθήκη`,
					IFNULL(i01.p01, '') 											AS `Κωδικός Είδους`,
					IFNULL(i01.p02, '') 											AS `Περιγραφή Είδους`,
					IFNULL(i01.p0601, '')											AS `Αιτιολογία`,
			        IFNULL(i49.p02, '')												AS `Κατασκευαστής`,
				    IFNULL(i21.p00, '')												AS `Ομάδα`, 
					IFNULL(i22.p00, '') 											AS `Υποομάδα`, 
		            IFNULL(i00.p9001, '') 											AS `Κωδικός Εργοστασίου`,"

            ' The per-item analysis: year plus item attributes, aggregated below by year and item
            ' code.
            Dim Str_Query_Analysis_Eidos As String = "SELECT
					CAST(YEAR(a55.p01) AS CHAR)										AS `Έτος`,
					IFNULL(i01.p01, '') 											AS `Κωδικός Είδους`,
					IFNULL(i01.p02, '') 											AS `Περιγραφή Είδους`,
					IFNULL(i01.p0601, '')											AS `Αιτιολογία`,
			        IFNULL(i49.p02, '')												AS `Κατασκευαστής`,
				    IFNULL(i21.p00, '')												AS `Ομάδα`, 
					IFNULL(i22.p00, '') 											AS `Υποομάδα`, 
		            IFNULL(i00.p9001, '') 											AS `Κωδικός Εργοστασίου`,"

            ' Shared aggregate tail for the detail and item queries; unlike the subgroup totals it
            ' sums every joined row, with no subgroup condition. It has no trailing comma because
            ' the FROM block follows it.
            Dim Str_Query_Epilogikes_Stiles As String = "
					ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0)), 3)																	AS `Καθαρή Αξία`,
					ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.fp011, 0)), 3)																	AS `Φ.Π.Α`,
					ROUND(SUM((IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0)) + (IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.fp011, 0))), 3)	AS `Τελική Αξία`,
					ROUND(SUM(IFNULL(i01.p03, 0) * IFNULL(i01.p012, 0) * IFNULL(i15.p04, 0)), 3)																	AS `Ποσότητα (Τεμαχιακή)`,
					ROUND(SUM(IFNULL(i01.p03, 0) * IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0)), 3)																	AS `Ποσότητα (Αξιακή)`"

            ' Appending here, before FROM/WHERE is added, keeps the SELECT list in the right place
            ' in the final statement.
            Str_Query_Main += Str_Query_Epilogikes_Stiles

            Str_Query_Analysis_Eidos += Str_Query_Epilogikes_Stiles

            '---- Δημιουργία Query των Υποομάδων ----
            Dim Subgroup_List As New List(Of String)
            ' TMP_DataSet must already hold a "Ypoomades" table with Check_State, Περιγραφή and
            ' Κωδικός columns. Each row marked "T" adds one pivot column to the year, month and
            ' day queries.
            For Each Dt_Row As DataRow In TMP_DataSet.Tables("Ypoomades").Rows
                If Dt_Row("Check_State").ToString = "T" Then

                    ' The description becomes the column alias, and therefore the grid column
                    ' caption. Two checked rows with the same description would give two result
                    ' columns of the same name.
                    Dim Str_Ypoomada As String = Dt_Row("Περιγραφή").ToString().Trim()
                    Dim Str_Ypoomada_Key As String = Dt_Row("Κωδικός").ToString()

                    Subgroup_List.Add(Str_Ypoomada_Key)

                    ' Pivot column: a row adds its value only if its subgroup equals this key,
                    ' otherwise 0. With keys 5 and 7 checked there are two such columns, and
                    ' Subgroups below becomes "5, 7".
                    Str_Query_Year &=
                "ROUND(SUM(if(i00.p9902 IN(" & Str_Ypoomada_Key & "), IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0), 0)), 3) AS `" & Str_Ypoomada & "`, " & vbCrLf

                    Str_Query_Mhnes &=
                "ROUND(SUM(if(i00.p9902 IN(" & Str_Ypoomada_Key & "), IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0), 0)), 3) AS `" & Str_Ypoomada & "`, " & vbCrLf

                    Str_Query_Days &=
                "ROUND(SUM(if(i00.p9902 IN(" & Str_Ypoomada_Key & "), IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0), 0)), 3) AS `" & Str_Ypoomada & "`, " & vbCrLf

                End If
            Next

            '---- Δημιουργία Query των Υποομάδων ----
            Dim Subgroups As String = If(Subgroup_List.Count = 0, "NULL", String.Join(", ", Subgroup_List.ToArray()))
            ' These totals count only the checked subgroups, so they can be less than all rows
            ' matching the WHERE clause. With no subgroup checked, Subgroups is NULL inside
            ' IN (...), so it matches nothing.
            Dim Str_Query_Ypoloipa_Stoixeia As String = ""
            '---- Δημιουργία Query των Υποομάδων ----

            Str_Query_Ypoloipa_Stoixeia &= "ROUND(SUM(if(i00.p9902 IN (" & Subgroups & "), (IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p041, 0) * IFNULL(i01.p03, 0)) + (IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p616, 0) * IFNULL(i01.p03, 0)), 0)), 3)	AS `Εισφ. Ανακ + ΕΦΚ`," & vbCrLf
            ' The totals use the joined list of all checked keys, so each total equals the sum of
            ' the pivot columns built above it for the same expression.
            Str_Query_Ypoloipa_Stoixeia &= "ROUND(SUM(if(i00.p9902 IN (" & Subgroups & "), IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0), 0)), 3)																									AS `Καθαρή Αξία`," & vbCrLf
            Str_Query_Ypoloipa_Stoixeia &= "ROUND(SUM(if(i00.p9902 IN (" & Subgroups & "), IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.fp011, 0), 0)), 3)																									AS `Φ.Π.Α`," & vbCrLf
            Str_Query_Ypoloipa_Stoixeia &= "ROUND(SUM(if(i00.p9902 IN (" & Subgroups & "), (IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0)) + (IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.fp011, 0)), 0)), 2)											AS `Τελική Αξία`," & vbCrLf
            Str_Query_Ypoloipa_Stoixeia &= "ROUND(SUM(if(i00.p9902 IN (" & Subgroups & "), IFNULL(i01.p03, 0) * IFNULL(i01.p012, 0) * IFNULL(i15.p04, 0) ,0)), 3)																									AS `Ποσότητα (Τεμαχιακή)`," & vbCrLf
            Str_Query_Ypoloipa_Stoixeia &= "ROUND(SUM(if(i00.p9902 IN (" & Subgroups & "), IFNULL(IFNULL(i01.p03, 0) * IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) ,0), 0)), 2)																		AS `Ποσότητα (Αξιακή)`" & vbCrLf
            '---- Δημιουργία Query των Υποομάδων ----

            Str_Query_Year &= Str_Query_Ypoloipa_Stoixeia
            ' The same subgroup-filtered totals close the SELECT list of all three summary levels,
            ' so the year, month and day rows add up consistently.
            Str_Query_Mhnes &= Str_Query_Ypoloipa_Stoixeia
            Str_Query_Days &= Str_Query_Ypoloipa_Stoixeia
            '---- Δημιουργία Query των Υποομάδων ----

            Dim STR_FROM_WHERE As String = "
				FROM [PEG_DB].a55
				LEFT JOIN [PEG_DB].a10      ON a55.p05   = a10.p01					/* Ορισμός Παραστατικών Πελατών */
				LEFT JOIN [PEG_DB].i01      ON a55.nr01  = i01.p06 AND i01.p07 = 2	/* Κινήσεις Ειδών Αποθήκης */
				LEFT JOIN [PEG_DB].i15      ON i01.p05   = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
				LEFT JOIN [PEG_DB].i00		ON i01.p01	 = i00.pno
				LEFT JOIN [PEG_DB].i21		ON i00.p9901 = i21.nr01
				LEFT JOIN [PEG_DB].i22		ON i00.p9902 = i22.nr01
				LEFT JOIN [PEG_DB].i16		ON i01.p610	 = i16.p00					/* Αποθηκευτικοί Χώροι */
				LEFT JOIN [PEG_DB].i49      ON i00.p9907 = i49.p01					/* Κατασκευαστές Ειδών Αποθήκης */
				LEFT JOIN [PEG_DB].t07		ON i01.p023	 = t07.p01					/* Καταστήματα Επιχείρισης */
				LEFT JOIN [PEG_DB].a01		ON a55.p03	 = a01.nr01					/* Πελάτες */
	
				WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]') " & vbCrLf

            ' The customer, manufacturer, item type and subgroup filters are applied only when
            ' their popup's Tag holds a list. Each Tag must be non-Nothing, because ToString is
            ' called on it.
            If Popup_Pelates.Tag.ToString <> "" Then STR_FROM_WHERE &= " AND a55.p03 IN (" & Popup_Pelates.Tag.ToString & ") " & vbCrLf
            If Popup_Kataskeyastes.Tag.ToString <> "" Then STR_FROM_WHERE &= " AND i00.p9907 IN (" & Popup_Kataskeyastes.Tag.ToString & ") " & vbCrLf
            If Popup_Typoi_Eidwn.Tag.ToString <> "" Then STR_FROM_WHERE &= " AND i00.p62 IN (" & Popup_Typoi_Eidwn.Tag.ToString & ") " & vbCrLf
            If Popup_Ypoomades.Tag.ToString <> "" Then STR_FROM_WHERE &= " AND i00.p9902 IN (" & Popup_Ypoomades.Tag.ToString & ") " & vbCrLf
            ' The store and warehouse conditions are always added. These two Tags must therefore
            ' hold a non-empty list, or the statement becomes "IN ()".
            STR_FROM_WHERE &= " AND a55.p0121 IN (" & Popup_Katasthmata.Tag.ToString & ")" & vbCrLf
            STR_FROM_WHERE &= " AND a55.p703 IN (" & Popup_Apothikes.Tag.ToString & ")" & vbCrLf

            ' One shared FROM/WHERE block guarantees that all five levels cover the same date
            ' range and filters, so detail rows always belong to the year totals above them.
            Str_Query_Year &= STR_FROM_WHERE
            Str_Query_Mhnes &= STR_FROM_WHERE
            Str_Query_Days &= STR_FROM_WHERE
            Str_Query_Main &= STR_FROM_WHERE
            Str_Query_Analysis_Eidos &= STR_FROM_WHERE

            ' Προσθήκη του GROUP BY σε όλα τα επίπεδα
            Str_Query_Year &= "  GROUP BY year(a55.p01) ASC "
            ' The grouping sets the granularity of each table: one row per year, per year-month,
            ' per day, per movement line (i01.nr01) ordered by date, and per year and item code.
            Str_Query_Mhnes &= " GROUP BY year(a55.p01), month(a55.p01) ASC "
            Str_Query_Days &= "  GROUP BY a55.p01 ASC "
            Str_Query_Main &= " GROUP BY i01.nr01 ORDER BY a55.p01"
            Str_Query_Analysis_Eidos &= " GROUP BY year(a55.p01), i01.p01 ASC "

            '---- Αντικατάσταση Ημερομηνίας Από / Έως ----
            Str_Query_Year = Str_Query_Year.Replace("[%%HM_APO%%]", CDate(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            ' The date placeholders are replaced only after FROM/WHERE has been appended, since
            ' the placeholders live in that block. Both combo values must convert to dates, or
            ' CDate throws and the catch shows the error.
            Str_Query_Year = Str_Query_Year.Replace("[%%HM_EWS%%]", CDate(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))
            Str_Query_Mhnes = Str_Query_Mhnes.Replace("[%%HM_APO%%]", CDate(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            Str_Query_Mhnes = Str_Query_Mhnes.Replace("[%%HM_EWS%%]", CDate(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))
            Str_Query_Days = Str_Query_Days.Replace("[%%HM_APO%%]", CDate(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            Str_Query_Days = Str_Query_Days.Replace("[%%HM_EWS%%]", CDate(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))
            Str_Query_Main = Str_Query_Main.Replace("[%%HM_APO%%]", CDate(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            Str_Query_Main = Str_Query_Main.Replace("[%%HM_EWS%%]", CDate(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))
            Str_Query_Analysis_Eidos = Str_Query_Analysis_Eidos.Replace("[%%HM_APO%%]", CDate(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            Str_Query_Analysis_Eidos = Str_Query_Analysis_Eidos.Replace("[%%HM_EWS%%]", CDate(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            '---- Διαγραφή Constraints ----
            For i As Integer = 0 To TMP_DataSet.Tables.Count - 1
                ' Constraints and relations are dropped first, because a table that a relation
                ' still references cannot be removed from the DataSet.
                TMP_DataSet.Tables(i).Constraints.Clear()
            Next

            '---- Διαγραφή Relations ----
            TMP_DataSet.Relations.Clear()


            '---- Διαγραφή / Δημιουργία View_Main ----
            If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")
            ' RETURN_TABLE must return a table carrying the given name, because the lookups by
            ' name below and the relations depend on it.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Str_Query_Year, "View_Main"))
            ' The grid is bound to the new year table; the detail tables and relations are
            ' attached to the same DataSet afterwards.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
            GV_List.RefreshData()

            '---- Διαγραφή / Δημιουργία View_Mhnes (Parent) ----
            If TMP_DataSet.Tables.Contains("View_Mhnes") = True Then TMP_DataSet.Tables.Remove("View_Mhnes")
            ' The month table must exist before the relations are added, since Level_Mhnes and
            ' Level_Days both refer to it.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Str_Query_Mhnes, "View_Mhnes"))

            '---- Διαγραφή / Δημιουργία View_Days (Child)----
            If TMP_DataSet.Tables.Contains("View_Days") = True Then TMP_DataSet.Tables.Remove("View_Days")
            ' Day rows later hang under month rows through Key_For_Month.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Str_Query_Days, "View_Days"))

            '---- Διαγραφή / Δημιουργία View_Analysis_Kinhsh ----
            If TMP_DataSet.Tables.Contains("View_Analysis_Kinhsh") = True Then TMP_DataSet.Tables.Remove("View_Analysis_Kinhsh")
            ' One row per movement line, linked to its year only.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Str_Query_Main, "View_Analysis_Kinhsh"))

            '---- Διαγραφή / Δημιουργία View_Analysis_Eidos ----
            If TMP_DataSet.Tables.Contains("View_Analysis_Eidos") = True Then TMP_DataSet.Tables.Remove("View_Analysis_Eidos")
            ' One row per year and item, linked to its year only.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Str_Query_Analysis_Eidos, "View_Analysis_Eidos"))

            '---- Επανα-προσθήκη Relations ----
            TMP_DataSet.Relations.Add("Level_Mhnes", TMP_DataSet.Tables("View_Main").Columns("Έτος"), TMP_DataSet.Tables("View_Mhnes").Columns("Έτος"))
            ' The day level nests under the month level rather than under the year, giving a
            ' three-level year → month → day chain.
            TMP_DataSet.Relations.Add("Level_Days", TMP_DataSet.Tables("View_Mhnes").Columns("Key_For_Date"), TMP_DataSet.Tables("View_Days").Columns("Key_For_Month"))
            TMP_DataSet.Relations.Add("Level_Analysis_Kinhsh", TMP_DataSet.Tables("View_Main").Columns("Έτος"), TMP_DataSet.Tables("View_Analysis_Kinhsh").Columns("Έτος"))
            TMP_DataSet.Relations.Add("Level_Analysis_Eidos", TMP_DataSet.Tables("View_Main").Columns("Έτος"), TMP_DataSet.Tables("View_Analysis_Eidos").Columns("Έτος"))

        Catch ex As Exception
            ' The inner exception is appended in full after the top message, so the original cause
            ' is still visible.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Resets the grid: clears saved layouts, re-initialises each view and reloads the data. The
    ''' wait form stays up throughout.
    ''' </summary>
    Private Sub BTN_Layout_Restore_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Layout_Restore.ItemClick
        Try

            '---- Show Waiting Form ----
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            ' DoEvents lets the wait form paint before the work below blocks the UI thread.
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            '---- Απενεργοποίηση Φίλτρων ----
            Chk_Show_Find.Checked = False
            ' Turning both toggles off raises their CheckedChanged handlers, which clear find text
            ' and column filters before the layout is rebuilt.
            Chk_Show_Row_Filters.Checked = False

            '---- Διαγραφή Απαντων των Φυλαγμένων Layout για την Grid_List ----
            For Each CRec_GV As BandedGridView In Grid_List.ViewCollection

                ' For Each converts every view in ViewCollection to BandedGridView. The saved
                ' layout is removed per form name and view name, so each view's stored layout is
                ' dropped.
                Call Delete_Grid_Layout(MyBase.Name, CRec_GV.Name)

            Next

            '---- Αρχικοποίηση Views ----
            Fr_Arxikopoihsh_View_Main()
            ' The views are re-initialised after the layouts are deleted, so each one starts from
            ' its default setup; the Refresh click then reloads the data.
            Fr_Arxikopoihsh_View_Month()
            Fr_Arxikopoihsh_View_Days()
            Fr_Arxikopoihsh_View_Analysis_Kinhsh()
            Fr_Arxikopoihsh_View_Analysis_Eidos()
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the message box so the error is not hidden behind it.
            ' Finally checks visibility again, so it is not closed twice.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the find panel on the year view and the two analysis views together. The month and
    ''' day views are not touched.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked

                ' Turning search on also shows the Find_Type selector, which switches between
                ' highlight and filter behaviour.
                Case True

                    '---- View_Main ----
                    CType(GV_List.OptionsFind, GridOptionsFind).AlwaysVisible = True

                    '---- View_Analysis_Kinhsh ----
                    CType(View_Analysis_Kinhsh.OptionsFind, GridOptionsFind).AlwaysVisible = True

                    '---- View_Analysis_Eidos ----
                    CType(View_Analysis_Eidos.OptionsFind, GridOptionsFind).AlwaysVisible = True

                    '---- BarItem Find_Type ----
                    Find_Type.Visibility = BarItemVisibility.Always

                ' The find text is cleared before the panel is hidden, so no hidden search keeps
                ' filtering rows.
                Case False

                    '---- View_Main ----
                    GV_List.FindFilterText = ""
                    CType(GV_List.OptionsFind, GridOptionsFind).AlwaysVisible = False

                    '---- View_Analysis_Kinhsh ----
                    View_Analysis_Kinhsh.FindFilterText = ""
                    CType(View_Analysis_Kinhsh.OptionsFind, GridOptionsFind).AlwaysVisible = False

                    '---- View_Analysis_Eidos ----
                    View_Analysis_Eidos.FindFilterText = ""
                    CType(View_Analysis_Eidos.OptionsFind, GridOptionsFind).AlwaysVisible = False

                    '---- BarItem Find_Type ----
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Switches all three views between highlighting matches ("1") and filtering rows ("2"). Any
    ''' other value changes nothing, and a Nothing EditValue throws, since this handler has no Try.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"    'Highlighted
                CType(GV_List.OptionsFind, GridOptionsFind).Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                CType(View_Analysis_Kinhsh.OptionsFind, GridOptionsFind).Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                CType(View_Analysis_Eidos.OptionsFind, GridOptionsFind).Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
            ' After the switch, the find text of the two analysis views is reset, while GV_List
            ' keeps its own.
            Case "2"    'Filtered
                CType(GV_List.OptionsFind, GridOptionsFind).Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
                CType(View_Analysis_Kinhsh.OptionsFind, GridOptionsFind).Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
                CType(View_Analysis_Eidos.OptionsFind, GridOptionsFind).Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        End Select

        '---- Καθαρισμός Φίλτρων ----
        View_Analysis_Kinhsh.ApplyFindFilter("")
        View_Analysis_Eidos.ApplyFindFilter("")

    End Sub
    ''' <summary>
    ''' Shows or hides the saved-filter lookup, the filter menu and the auto-filter row on GV_List
    ''' only.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    '---- View_Main ----
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    '---- Αποθήκευση Φίλτρου που επιλέχθηκε ----
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' The selected key is looked up in the lookup's data source, and that
                        ' row's Filter column is applied as a filter expression. A key with no
                        ' matching row would make Dta_VW_Filter Nothing.
                        Dim Dta_VW_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = Dta_VW_Filter.Item("Filter").ToString
                    End If

                ' Turning row filters off also clears every column filter, so hidden filters do
                ' not keep narrowing GV_List.
                Case Else
                    '---- View_Main ----
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()

            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
