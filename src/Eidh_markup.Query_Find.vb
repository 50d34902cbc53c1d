' Builds and runs the query behind the markup price list grid, and handles the ribbon buttons and
' toggles around that grid. Refresh and Restore Layout both refuse to run while CHK_Enable_Edit is
' checked, and both share one wait form. Both end in Fr_Run_Refresh_Query, which fills the
' placeholder tokens of one SQL text from the filter editors and from the rows DR_Timok_L,
' DR_Timok_X and DR_Timok_Y, one per price level, then swaps the "List" table of TMP_DataSet into
' Grid_List. Restore Layout also deletes saved layouts and unchecks the find and row filter
' toggles, whose CheckedChanged handlers show or hide the GV_List search panel and auto filter
' row.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class Eidh_markup
	Inherits DevExpress.XtraEditors.XtraForm

	' TMP DataSet

	'United States Culture

	' Datarows me Stoixeia Timo8imhs Lianikhs

	Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
		' A reload would replace the grid's table, so it is refused while price editing is
		' switched on and the user is told why.
		If CHK_Enable_Edit.Checked Then
			XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε ανανέωση λίστας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Exit Sub
		End If


		Try
			' The wait form may already be open when this runs through PerformClick from Restore
			' Layout; it is reused then, and this handler's Finally closes it for both.
			If Not SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.ShowWaitForm()
			End If
			SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

			' Fr_Run_Refresh_Query catches its own exceptions, so this Catch mostly sees failures
			' of the wait form itself.
			Fr_Run_Refresh_Query()

		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.CloseWaitForm()
			End If
		End Try

	End Sub

	' Ανανέωση Δεδομένων Gridview
	Private Sub Fr_Run_Refresh_Query()
		Try
			' The priority markup columns use the item's own markup when it is above zero, else
			' the value of the matching type from m0_eidh_markup_settings. A new price is computed
			' only when the item's markup is enabled, its purchase value is above zero and that
			' priority markup is above zero. Otherwise the current price rounded to 2 places is
			' kept. The result is then rounded in three tiers by price bounds. Placeholders in
			' [%%...%%] are replaced below before the text is run.
			Dim _sSQLQuery As String = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					i00.nr01	AS `ΜΚ`,
					IF(IFNULL(i00.p203, '0') = '0', '1', '0')	AS `Ενεργό`,
					CAST(i00.pno AS CHAR)						AS `Κωδικός`,
					i00.p9001									AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
					i00.name									AS `Περιγραφή`,
					i00.p9000									AS `Δεύτερη Περιγραφή`,
					i00.px01									AS `Συνοπτική Περιγραφή Gr`,
					i00.p01										AS `Barcode`,
					a00.p19 									AS `Προμηθευτής`,
					ROUND(i00.timh1, 2)							AS `Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)`,
					ROUND(i00.p610, 2)							AS `Τιμή Αγοράς`,
					ROUND(i00.timh4, 2)							AS `Τιμή Υπερχονδρικής`,
					ROUND(i00.timh3, 2)							AS `Τιμή Χονδρικής`,
					ROUND(i00.timh2, 2)							AS `Τιμή Λιανικής`,
                    CAST(i13.p03 AS DECIMAL(5,2))               AS `Φ.Π.Α`, 
					i24_1.p02									AS `Μονάδα Μέτρησης`,
					i24_2.p02									AS `Δευτερεύουσα Μονάδα Μέτρησης`,
					IF(IFNULL(i00.p202, '0') = '0', '1', '0')	AS `Συμμετέχει σε Απογραφή`,
					i10.p02                 					AS `Τύπος Είδους`,
					i49.p02                     				AS `Κατασκευαστής`,
					i21.p00									    AS `Ομάδα`,
					i22.p00									    AS `Υποομάδα`,
					i29.p00									    AS `Οικογένεια`,
					i30.p00									    AS `Υποοικογένεια`,

					IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	AS `Παρακολουθεί Serial Number`,
					IF(IFNULL(i00.p904, '0') = '0', '0', '1')	AS `Παρακολουθεί Παρτίδες`,

                    ROUND(IFNULL(m0_eidh_markup.markup_L, 0), 2)                AS `Markup Λιανικής`,                    
                    ROUND(IFNULL(m0_eidh_markup.markup_X, 0), 2)                AS `Markup Χονδρικής`,
                    ROUND(IFNULL(m0_eidh_markup.markup_Y, 0), 2)                AS `Markup Υπερχονδρικής`,

                    IF(IFNULL(m0_eidh_markup.enabled, '0') = '0', '0', '1')     AS `Υπολογισμός Τιμών από Markup`,

                    @Priority_Markup_L := IF(m0_eidh_markup.markup_L > 0, m0_eidh_markup.markup_L, (SELECT Markup FROM [DEM_DB].m0_eidh_markup_settings WHERE TYPE= 'Λιανική'))         AS `Priority Markup L`,
                    @Priority_Markup_X := IF(m0_eidh_markup.markup_X > 0, m0_eidh_markup.markup_X, (SELECT Markup FROM [DEM_DB].m0_eidh_markup_settings WHERE TYPE= 'Χονδρική'))        AS `Priority Markup X`,
                    @Priority_Markup_Y := IF(m0_eidh_markup.markup_Y > 0, m0_eidh_markup.markup_Y, (SELECT Markup FROM [DEM_DB].m0_eidh_markup_settings WHERE TYPE= 'Υπερχονδρική'))    AS `Priority Markup Y`,

                    @Tim_L := IF(IF(IFNULL(m0_eidh_markup.enabled, '0') = '0', '0', '1') = 1 AND [[%%Pedio_Agoras_L%%] > 0 AND @Priority_Markup_L > 0,
                        [%%Ypologismos_Lianikhs%%],
                        ROUND(i00.timh2, 2))               AS `Tim_Lianikhs`,

                    @Tim_X := IF(IF(IFNULL(m0_eidh_markup.enabled, '0') = '0', '0', '1') = 1 AND [[%%Pedio_Agoras_X%%] > 0 AND @Priority_Markup_X > 0,
                        [%%Ypologismos_Xondrikhs%%],
                        ROUND(i00.timh3, 2))               AS `Tim_Xondrikhs`,

                    @Tim_Y := IF(IF(IFNULL(m0_eidh_markup.enabled, '0') = '0', '0', '1') = 1 AND [[%%Pedio_Agoras_Y%%] > 0 AND @Priority_Markup_Y > 0,
                        [%%Ypologismos_Yperxondrikhs%%],
                        ROUND(i00.timh4, 2))               AS `Tim_Yperxondrikhs`,

                    IF(@Tim_L < [%%L_Max_Price_1%%], ROUND(@Tim_L, [%%L_Round_Decimals_1%%]), if(@Tim_L < [%%L_Max_Price_2%%], ROUND(@Tim_L, [%%L_Round_Decimals_2%%]), ROUND(@Tim_L, [%%L_Round_Decimals_3%%])))   AS `Νέα Τιμή Λιανικής`, 
                    IF(@Tim_X < [%%X_Max_Price_1%%], ROUND(@Tim_X, [%%X_Round_Decimals_1%%]), if(@Tim_X < [%%X_Max_Price_2%%], ROUND(@Tim_X, [%%X_Round_Decimals_2%%]), ROUND(@Tim_X, [%%X_Round_Decimals_3%%])))   AS `Νέα Τιμή Χονδρικής`,
                    IF(@Tim_Y < [%%Y_Max_Price_1%%], ROUND(@Tim_Y, [%%Y_Round_Decimals_1%%]), if(@Tim_Y < [%%Y_Max_Price_2%%], ROUND(@Tim_Y, [%%Y_Round_Decimals_2%%]), ROUND(@Tim_Y, [%%Y_Round_Decimals_3%%])))   AS `Νέα Τιμή Υπερχονδρικής`,

					CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)				AS `Ημ. Καταχώρησης`,
				    i00.remfuser																AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)					AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser																AS `Χρήστης Τελευταίας Τροποποίησης`

				FROM [PEG_DB].i00
				LEFT JOIN [DEM_DB].m0_eidh_markup     ON [PEG_DB].i00.nr01  = m0_eidh_markup.nr01_eidous 
                LEFT JOIN [PEG_DB].i13                ON [PEG_DB].i00.fpa   = i13.p01
                LEFT JOIN [PEG_DB].a00                ON [PEG_DB].i00.p602  = a00.nr01
                LEFT JOIN [PEG_DB].i24 AS `i24_1`     ON [PEG_DB].i00.ths   = i24_1.p01     /* Μονάδα Μέτρησης */
                LEFT JOIN [PEG_DB].i24 AS `i24_2`     ON [PEG_DB].i00.p200  = i24_2.p01     /* Δευτερεύουσα Μονάδα Μέτρησης */
                LEFT JOIN [PEG_DB].i10                ON [PEG_DB].i00.p62   = i10.p01       /* Τύπος Είδους */
                LEFT JOIN [PEG_DB].i49                ON [PEG_DB].i00.p9907 = i49.p01       /* Κατασκευαστές Ειδών */
                LEFT JOIN [PEG_DB].i21                ON [PEG_DB].i00.p9901 = i21.nr01      /* Ομάδες Ειδών */
                LEFT JOIN [PEG_DB].i22                ON [PEG_DB].i00.p9902 = i22.nr01      /* ΥποΟμάδες Ειδών */
                LEFT JOIN [PEG_DB].i29                ON [PEG_DB].i00.p910  = i29.nr01      /* Οικογένειες Ειδών */
                LEFT JOIN [PEG_DB].i30                ON [PEG_DB].i00.p911  = i30.nr01      /* ΥποΟικογένειες Ειδών */

				WHERE i00.p602  IN ([%%Promhtheytes%%])
				  AND i00.p62   IN ([%%Typoi%%])
				  AND i00.p9907 IN ([%%Kataskeyastes%%])
				  AND i00.p9901 IN ([%%Omades%%])
				  AND i00.p9902 IN ([%%Ypoomades%%])
				  AND IFNULL(i00.p203, '0') IN ([%%Energo%%])

                GROUP BY i00.pno				
                ORDER BY i00.pno DESC"

			' Each filter editor's value is spliced in as an IN list. An empty selection becomes
			' IN (''), which keeps the SQL valid where an empty IN () would be a syntax error.
			_sSQLQuery = _sSQLQuery.Replace("[%%Promhtheytes%%]", If(CHK_Promhtheytes.EditValue.ToString() <> "", CHK_Promhtheytes.EditValue.ToString, "''"))
			_sSQLQuery = _sSQLQuery.Replace("[%%Typoi%%]", If(CHK_Typoi_Eidwn.EditValue.ToString() <> "", CHK_Typoi_Eidwn.EditValue.ToString, "''"))
			_sSQLQuery = _sSQLQuery.Replace("[%%Kataskeyastes%%]", If(CHK_Kataskeyastes.EditValue.ToString() <> "", CHK_Kataskeyastes.EditValue.ToString, "''"))
			_sSQLQuery = _sSQLQuery.Replace("[%%Omades%%]", If(CHK_Omades_Eidwn.EditValue.ToString() <> "", CHK_Omades_Eidwn.EditValue.ToString, "''"))
			_sSQLQuery = _sSQLQuery.Replace("[%%Ypoomades%%]", If(CHK_YpoOmades_Eidwn.EditValue.ToString() <> "", CHK_YpoOmades_Eidwn.EditValue.ToString, "''"))
			' "1" keeps both '0' and '1', "2" keeps '0', and any other value keeps '1'. A NULL
			' p203 is compared as '0', matching the query, which shows such items as active.
			_sSQLQuery = _sSQLQuery.Replace("[%%Energo%%]", If(RDG_Energa.EditValue.ToString() = "1", "'0', '1'", If(RDG_Energa.EditValue.ToString() = "2", "'0'", "'1'")))

			' The key includes the extra leading bracket, so the whole [[%%...%%] token is
			' consumed. Pedio_Timhs_Agoras is inserted as raw SQL text and is compared with zero
			' in the query, so it must hold a column or expression valid there.
			_sSQLQuery = _sSQLQuery.Replace("[[%%Pedio_Agoras_L%%]", DR_Timok_L("Pedio_Timhs_Agoras").ToString)             ' Πεδίο Τιμής Αγοράς
			_sSQLQuery = _sSQLQuery.Replace("[[%%Pedio_Agoras_X%%]", DR_Timok_X("Pedio_Timhs_Agoras").ToString)             ' Πεδίο Τιμής Αγοράς
			_sSQLQuery = _sSQLQuery.Replace("[[%%Pedio_Agoras_Y%%]", DR_Timok_Y("Pedio_Timhs_Agoras").ToString)             ' Πεδίο Τιμής Αγοράς

			' Builds purchase + purchase × markup / 100, using the item's markup_L when it is
			' neither NULL nor zero, else the Markup of DR_Timok_L formatted with a dot decimal.
			' When Me_FPA is true, the result is multiplied by 1 + VAT/100. Example: purchase 10,
			' markup 25 gives 10 + 2.5 = 12.5; with Me_FPA and i13.p03 = 24 this becomes 12.5 ×
			' 1.24 = 15.5.
			_sSQLQuery = _sSQLQuery.Replace("[%%Ypologismos_Lianikhs%%]", "( " & DR_Timok_L("Pedio_Timhs_Agoras").ToString & " + (" & DR_Timok_L("Pedio_Timhs_Agoras").ToString & " * IF(ISNULL(m0_eidh_markup.markup_L) OR m0_eidh_markup.markup_L = 0, " & CDbl(DR_Timok_L("Markup")).ToString("F2", US_Culture.NumberFormat) & ", m0_eidh_markup.markup_L) / 100)" & If(Not CBool(DR_Timok_L("Me_FPA")), ")", ") * (1 + i13.p03/100)"))
			_sSQLQuery = _sSQLQuery.Replace("[%%Ypologismos_Xondrikhs%%]", "( " & DR_Timok_X("Pedio_Timhs_Agoras").ToString & " + (" & DR_Timok_X("Pedio_Timhs_Agoras").ToString & " * IF(ISNULL(m0_eidh_markup.markup_X) OR m0_eidh_markup.markup_X = 0, " & CDbl(DR_Timok_X("Markup")).ToString("F2", US_Culture.NumberFormat) & ", m0_eidh_markup.markup_X) / 100)" & If(Not CBool(DR_Timok_X("Me_FPA")), ")", ") * (1 + i13.p03/100)"))
			_sSQLQuery = _sSQLQuery.Replace("[%%Ypologismos_Yperxondrikhs%%]", "( " & DR_Timok_Y("Pedio_Timhs_Agoras").ToString & " + (" & DR_Timok_Y("Pedio_Timhs_Agoras").ToString & " * IF(ISNULL(m0_eidh_markup.markup_Y) OR m0_eidh_markup.markup_Y = 0, " & CDbl(DR_Timok_Y("Markup")).ToString("F2", US_Culture.NumberFormat) & ", m0_eidh_markup.markup_Y) / 100)" & If(Not CBool(DR_Timok_Y("Me_FPA")), ")", ") * (1 + i13.p03/100)"))

			' The bounds and decimals are written with US_Culture so the SQL gets a dot decimal
			' separator whatever the machine's culture is. Example: Max_Price_1 = 10 and
			' Max_Price_2 = 100 mean that 15.5 fails the first test, passes the second, and is
			' rounded with Round_Decimals_2.
			_sSQLQuery = _sSQLQuery.Replace("[%%L_Max_Price_1%%]", CDbl(DR_Timok_L("Max_Price_1")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%L_Round_Decimals_1%%]", CDbl(DR_Timok_L("Round_Decimals_1")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%L_Max_Price_2%%]", CDbl(DR_Timok_L("Max_Price_2")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%L_Round_Decimals_2%%]", CDbl(DR_Timok_L("Round_Decimals_2")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%L_Round_Decimals_3%%]", CDbl(DR_Timok_L("Round_Decimals_3")).ToString("F2", US_Culture.NumberFormat))

			_sSQLQuery = _sSQLQuery.Replace("[%%X_Max_Price_1%%]", CDbl(DR_Timok_X("Max_Price_1")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%X_Round_Decimals_1%%]", CDbl(DR_Timok_X("Round_Decimals_1")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%X_Max_Price_2%%]", CDbl(DR_Timok_X("Max_Price_2")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%X_Round_Decimals_2%%]", CDbl(DR_Timok_X("Round_Decimals_2")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%X_Round_Decimals_3%%]", CDbl(DR_Timok_X("Round_Decimals_3")).ToString("F2", US_Culture.NumberFormat))

			_sSQLQuery = _sSQLQuery.Replace("[%%Y_Max_Price_1%%]", CDbl(DR_Timok_Y("Max_Price_1")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%Y_Round_Decimals_1%%]", CDbl(DR_Timok_Y("Round_Decimals_1")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%Y_Max_Price_2%%]", CDbl(DR_Timok_Y("Max_Price_2")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%Y_Round_Decimals_2%%]", CDbl(DR_Timok_Y("Round_Decimals_2")).ToString("F2", US_Culture.NumberFormat))
			_sSQLQuery = _sSQLQuery.Replace("[%%Y_Round_Decimals_3%%]", CDbl(DR_Timok_Y("Round_Decimals_3")).ToString("F2", US_Culture.NumberFormat))

			' A DataTableCollection does not accept a second table with the same name, so the
			' previous "List" is removed before the new result is added.
			If TMP_DataSet.Tables.Contains("List") Then
				TMP_DataSet.Tables.Remove("List")
			End If
			' RETURN_TABLE receives the finished SQL and the table name "List", and the table it
			' returns becomes the new "List".
			TMP_DataSet.Tables.Add(RETURN_TABLE(_sSQLQuery, "List"))

			' The grid is rebound to the new table object; otherwise it would still show the
			' removed one.
			Grid_List.DataSource = TMP_DataSet.Tables("List")
		Catch ex As Exception
			' The grid is emptied on failure, so it never shows rows from a query that did not
			' complete.
			Grid_List.DataSource = Nothing
			XtraMessageBox.Show("Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

	''' <summary>
	''' Resets every grid view to its default layout, then rebuilds the grid and reloads the data.
	''' </summary>
	Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

		If CHK_Enable_Edit.Checked Then
			XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε Επαναφορά Layout.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Exit Sub
		End If

		Try
			If Not SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.ShowWaitForm()
			End If
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
			' Lets the wait form paint before the loop, which can take a while.
			Application.DoEvents()


			' Διαγραφή όλων των views και επαναφορά βασικού layout
			For Each item As BandedGridView In Grid_List.ViewCollection
				' Each view has its own Try, so a failure on one view is reported and the loop
				' goes on to the remaining views.
				Try
					Delete_Grid_Layout(Me.Name, item.Name)           ' Διαγραφή Αποθηκευμένου Layout
					CType(item, GridView).ClearGrouping()               ' Αφαίρεση Ομαδοποιήσεων
					CType(item, GridView).ClearSorting()                ' Αφαίρεση Ταξινόμησης
					item.ClearColumnsFilter()                           ' Αφαίρεση Φίλτρων Στηλών
				Catch ex As Exception
					XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Layout_Restore_ItemClick). // Αδύνατη διαγραφή View Layout [" & item.Name & "]" & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				End Try
			Next

			' Reset στα Show Find και Show Row Filter
			Chk_Show_Find.Checked = False
			' Unchecking fires the toggles' CheckedChanged handlers, which hide the find panel,
			' clear its text, hide the auto filter row and clear the column filters. This has to
			' happen before the grid is set up again and reloaded.
			Chk_Show_Row_Filters.Checked = False

			' Επανάφερε το GridView
			Fr_Grid_Arxikopoihsh()

			' Κάνε Refresh List
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			' The wait form is closed before the error box is shown so it does not cover the box.
			' The Finally checks visibility again, so the form is not closed twice.
			If SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.CloseWaitForm()
			End If
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' Normally the refresh started by PerformClick has already closed the form, and this
			' check then does nothing.
			If SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.CloseWaitForm()
			End If
		End Try

	End Sub

	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		Try
			' Showing the find panel unchecks CHK_Show_Changed, so the two views of the list are
			' not active together.
			Select Case Chk_Show_Find.Checked
				Case True
					GV_List.OptionsFind.AlwaysVisible = True
					Find_Type.Visibility = BarItemVisibility.Always
					CHK_Show_Changed.Checked = False
				Case False
					' The search text is cleared before the panel is hidden, because otherwise a
					' hidden search could keep narrowing the rows.
					GV_List.FindFilterText = ""
					GV_List.OptionsFind.AlwaysVisible = False
					Find_Type.Visibility = BarItemVisibility.Never
			End Select
		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
		' "1" makes the find panel only highlight matches, and "2" hides rows that do not match.
		' Any other value leaves the current behavior unchanged.
		Select Case Find_Type.EditValue.ToString
			Case "1"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
			Case "2"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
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

					' When a saved filter is already chosen, its data row is looked up by key and
					' its "Filter" text is applied again as the grid's active filter.
					If LUE_Row_Filter.EditValue IsNot Nothing Then
						Dim _DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
						GV_List.ActiveFilterString = _DRV("Filter").ToString
					End If

				Case False
					LUE_Row_Filter.Visibility = BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					' Turning filters off also removes any filters already applied, so rows are
					' not left hidden by a filter row the user can no longer see.
					GV_List.ClearColumnsFilter()
			End Select
		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub


End Class
