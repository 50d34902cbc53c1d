Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraExport
Imports DevExpress.Utils
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraGrid.Views.Base
Imports System.Net.Mail

Partial Public Class Kinhseis_Eidwn_Agores
	Inherits DevExpress.XtraEditors.XtraForm

#Region "Κουμπιά Λειτουργιών Φόρμας"

	'Ανανέωση Λίστας Δεδομένων (Παραμονή Στις Φιλτραρισμένες Εγγραφές)
	Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
		' The wait form is open for the whole refresh, and the Finally closes it on every path.
		Try
			' The guard stops a second wait form from opening when the restore-layout handler has
			' already shown one and then calls this handler through PerformClick.
			If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
			' The text is replaced even when the wait form was opened by the caller.
			SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")
			
			' Failures inside the query method are caught and shown there, so they do not reach
			' the Catch below.
			Fr_Run_Refresh_Query()
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' This also closes a wait form that the restore-layout handler opened. That handler's
			' own Finally then finds nothing visible to close.
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

	''' <summary>
	''' Builds the purchase movement query from the chosen date range, supplier codes and item
	''' subgroups. It then replaces the View_Main table in TMP_DataSet and binds the grid to it. Its
	''' own errors are shown in its own dialog.
	''' </summary>
	Private Sub Fr_Run_Refresh_Query()
		Try
			' The SET SESSION statement runs first and raises the GROUP_CONCAT length cap, so long
			' joined lists in one row are less likely to be cut short. GROUP BY i01.nr01 gives one
			' row per movement line. In the price columns, the average of the grouped values is
			' compared with the list of distinct values. For example, prices 5 and 5 give an
			' average of 5 and a list of "5", so the price is shown; prices 4 and 6 give an
			' average of 5 and a list of "4,6", so the column gets 0.
			Dim SQL_Query_Main As String = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					IFNULL(a00.nr01, '')												AS `Κωδ. Προμηθευτή`,
					IFNULL(a00.p19, '')													AS `Επωνυμία Προμηθευτή`,
					IFNULL(a00.p20, '')													AS `Α.Φ.Μ. Προμηθευτή`,
					IFNULL(a00.p8, '')													AS `Τηλέφωνο 1 Προμηθευτή`,
					IFNULL(a00.p9, '')													AS `Τηλέφωνο 2 Προμηθευτή`,
					IFNULL(a00.p01, '')													AS `Email Προμηθευτή`,
					CAST(i01.p013 AS DATETIME)											AS `Ημ. Κίνησης`,
					a56.nr01															AS `ΜΚ Παραστατικού Κίνησης`,
					CONCAT(IFNULL(a11.p02, ''), ' (', IFNULL(a56.p05, ''), ')')			AS `Τύπος Παραστατικού Κίνησης`,
					TRIM(CONCAT(IFNULL(a56.p701, ''), ' ', IFNULL(a56.p06, '')))		AS `Αριθμός Παραστατικού Κίνησης`,
					IFNULL(t07.p02, '')													AS `Κατάστημα Κίνησης`,
					IFNULL(i16.p01, '')													AS `Αποθήκη Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p01, '') SEPARATOR ' [] ')			AS `Κωδικός Είδους Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p02, '') SEPARATOR ' [] ')			AS `Περιγραφή Είδους Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p0601, '') SEPARATOR '\r\n')		AS `Αιτιολογία Είδους Κίνησης`,

					ROUND(IFNULL(SUM(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p03, 0)) ,0) ,3)													AS `Ποσότητα Κίνησης (Τεμαχιακή)`,
					ROUND(IFNULL(SUM(IFNULL(i01.p03, 0) * i01.p012 * IFNULL(i15.p05, 0)) ,0) ,3)													AS `Ποσότητα Κίνησης (Αξιακή)`, 
					ROUND(SUM(IFNULL(i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0)), 3)														AS `Αξία Κίνησης (Με Φόρους)`,
					ROUND(SUM(IFNULL(i01.p012 * IFNULL(i15.p05, 0) * i01.fp011, 0)), 3)														AS `Φ.Π.Α Κίνησης`, 
					ROUND(SUM(IFNULL(i01.p012 * IFNULL(i15.p05, 0) * i01.p022, 0)) + SUM(IFNULL(i01.p012 * IFNULL(i15.p05, 0) * i01.fp011, 0)), 3)	AS `Τελική Αξία Κίνησης`,

					GROUP_CONCAT(DISTINCT IFNULL(i00.pno, '') SEPARATOR ' [] ')                                       AS `Κωδικός`,
	                GROUP_CONCAT(DISTINCT IFNULL(i00.name, '') SEPARATOR ' [] ')									  AS `Περιγραφή`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9000, '') SEPARATOR ' [] ')									  AS `Δεύτερη Περιγραφή`,
			        GROUP_CONCAT(DISTINCT IFNULL(i49.p02, '') SEPARATOR ' [] ')										  AS `Κατασκευαστής`,
				    GROUP_CONCAT(DISTINCT IFNULL(i21.p00, '') SEPARATOR ' [] ')										  AS `Ομάδα`, 
					GROUP_CONCAT(DISTINCT IFNULL(i22.p00, '') SEPARATOR ' [] ')										  AS `Υποομάδα`, 
	                GROUP_CONCAT(DISTINCT IFNULL(i00.p01, '') SEPARATOR ' [] ')										  AS `Barcode`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9001, '') SEPARATOR ' [] ')									  AS `Κωδικός Εργοστασίου`,
			        GROUP_CONCAT(DISTINCT IFNULL(i10.p02, '') SEPARATOR ' [] ')										  AS `Τύπος`,
				    ROUND(IFNULL(i13.p03, 0), 2)										                              AS `Φ.Π.Α (%)`,
					IF( SUM(i00.timh1) / COUNT(i00.timh1) = GROUP_CONCAT(DISTINCT i00.timh1), ROUND(i00.timh1, 3), 0) AS `Τιμή Κόστους`,
	                IF( SUM(i00.p610)  / COUNT(i00.p610)  = GROUP_CONCAT(DISTINCT i00.p610),  ROUND(i00.p610,  3), 0) AS `Τιμή Αγοράς`,
		            IF( SUM(i00.timh4) / COUNT(i00.timh4) = GROUP_CONCAT(DISTINCT i00.timh4), ROUND(i00.timh4, 3), 0) AS `Τιμή Υπερχονδρικής`,
			        IF( SUM(i00.timh3) / COUNT(i00.timh3) = GROUP_CONCAT(DISTINCT i00.timh3), ROUND(i00.timh3, 3), 0) AS `Τιμή Χονδρικής`,
				    IF( SUM(i00.timh2) / COUNT(i00.timh2) = GROUP_CONCAT(DISTINCT i00.timh2), ROUND(i00.timh2, 3), 0) AS `Τιμή Λιανικής`,
                    IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')												  AS `Παρακολουθεί Serial Number`,
	                IF(IFNULL(i00.p904, 'F') IN ('F','0'), 'F', 'T')												  AS `Παρακολουθεί Παρτίδες`,
		            IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F')												  AS `Ενεργό Για Πωλήσεις`,

					CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)										  AS `Ημ. Καταχώρησης`,
				    i00.remfuser																					  AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)											  AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser																						  AS `Χρήστης Τελευταίας Τροποποίησης`

	            FROM [PEG_DB].a56											/* Παραστατικά Προμηθευτών */
				LEFT JOIN [PEG_DB].a11      ON a56.p05   = a11.p01					/* Ορισμός Παραστατικών Προμηθευτών */
		        LEFT JOIN [PEG_DB].a00      ON a56.p03   = a00.nr01					/* Προμηθευτές */
				LEFT JOIN [PEG_DB].i01      ON a56.nr01  = i01.p06 AND i01.p07 = 1	/* Κινήσεις Ειδών Αποθήκης */
				LEFT JOIN [PEG_DB].i15      ON i01.p05   = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
				LEFT JOIN [PEG_DB].i00      ON i01.p01   = i00.pno					/* Αποθήκη Ειδών */
	            LEFT JOIN [PEG_DB].i13      ON i00.fpa   = i13.p01					/* Κατηγορίες ΦΠΑ */
		        LEFT JOIN [PEG_DB].i10      ON i00.p62   = i10.p01					/* Τύποι Ειδών Αποθήκης */
			    LEFT JOIN [PEG_DB].i49      ON i00.p9907 = i49.p01					/* Κατασκευαστές Ειδών Αποθήκης */
				LEFT JOIN [PEG_DB].i21      ON i00.p9901 = i21.nr01					/* Ομάδες Ειδών Αποθήκης */
	            LEFT JOIN [PEG_DB].i22      ON i00.p9902 = i22.nr01					/* Υποομάδες Ειδών Αποθήκης */
				LEFT JOIN [PEG_DB].i16		ON i01.p610	 = i16.p00					/* Αποθηκευτικοί Χώροι */
				LEFT JOIN [PEG_DB].t07		ON i01.p023	 = t07.p01					/* Καταστήματα Επιχείρισης */
	
		        WHERE (a56.p01 >='[%%HM_APO%%]' AND a56.p01 <='[%%HM_EWS%%]')
				  AND a00.nr01 IN ([%%Kwdikoi_Promhtheytwn%%])
				  AND i22.nr01 IN ([%%Ypoomades_Eidwn%%])
	            GROUP BY i01.nr01 
				ORDER BY i01.nr01"

			' Only the date part is kept, in yyyy/MM/dd form. For example, an end value of 15
			' March at 14:30 becomes the text for 15 March, and the time of day is dropped before
			' the comparison with a56.p01.
			SQL_Query_Main = SQL_Query_Main.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
			SQL_Query_Main = SQL_Query_Main.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))
			' Tag holds the supplier code list that is pasted inside IN (...). An empty list
			' becomes '' so the SQL stays valid. Tag must be set before a refresh, because
			' ToString is called on it directly.
			SQL_Query_Main = SQL_Query_Main.Replace("[%%Kwdikoi_Promhtheytwn%%]", If(Popup_Promhtheytes.Tag.ToString <> "", Popup_Promhtheytes.Tag.ToString, "''"))
			' This works the same way as the supplier list. Because i22.nr01 is compared in the
			' WHERE clause, rows whose item has no subgroup match only if the list allows a NULL
			' comparison, and IN never does.
			SQL_Query_Main = SQL_Query_Main.Replace("[%%Ypoomades_Eidwn%%]", If(CHK_YpoOmades_Eidwn.EditValue.ToString <> "", CHK_YpoOmades_Eidwn.EditValue.ToString, "''"))

			' The grid still points at the old table until the DataSource assignment below rebinds
			' it.
			If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
			TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SQL_Query_Main, "View_Main"))
			
			' Rebinding is what makes the new rows appear, because the previous table object has
			' been removed from the set.
			Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
		Catch ex As Exception
			XtraMessageBox.Show("Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'Επαναφορά Layout Στην Προεπιλεγμένη Μορφή (Επαναφέρει Columns Στο Original Τους Σχήμα Και Διαγράφει Όλα Τα Ενεργά Φίλτρα Της Φόρμας)
	Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
		' Turns off the find panel and the named filters, deletes the saved layout of each grid
		' view, sets up the main view again and then reloads the data.
		Try
			If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
			' DoEvents lets the wait form paint before the layout work blocks the UI thread.
			Application.DoEvents()

			'Επαναφορά Layout Showfind Και Showrowfilters
			Chk_Show_Find.Checked = False
			' Unchecking raises the CheckedChanged handlers when these were on. Those handlers
			' clear the find text and the column filters and hide their bar items.
			Chk_Show_Row_Filters.Checked = False

			'Επαναφορά Layout
			For Each item As BandedGridView In Grid_List.ViewCollection
				' Each saved layout is deleted by form name plus view name. The typed For Each
				' variable casts each view, so every view in the collection must be a
				' BandedGridView.
				Mod_SQL_Functions.Delete_Grid_Layout(Name, item.Name)
			Next

			'Arxikopoihsh View Main
			Fr_Arxikopoihsh_View_Main()

			' The refresh handler's Finally closes the wait form opened above.
			Call BTN_Refresh.PerformClick()
		Catch ex As Exception
			' The wait form is closed before the dialog, so the message is not hidden behind it.
			' The Finally then finds nothing to close.
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

#End Region

#Region "Ρυθμίσεις Φίλτρων Πλέγματος Δεδομένων"

	'Άνοιγμα/Κλείσιμο Find Panel Στο Πέρας Των Δεδομένων
	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		' Showing the panel also shows the search-mode selector. Hiding it first empties the
		' search text, so hidden text cannot keep filtering the rows.
		Try
			Select Case Chk_Show_Find.Checked
				Case True
					GV_List.OptionsFind.AlwaysVisible = True
					Find_Type.Visibility = BarItemVisibility.Always
				Case False
					GV_List.FindFilterText = ""
					GV_List.OptionsFind.AlwaysVisible = False
					Find_Type.Visibility = BarItemVisibility.Never
			End Select
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'Allagh Eidous Eurethriou Anazhthshs
	Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
		' EditValue must not be Nothing, because ToString is called on it and this handler has no
		' Try. "1" highlights matches without hiding rows, "2" hides rows that do not match, and
		' any other value leaves the behavior unchanged.
		Select Case Find_Type.EditValue.ToString()
			Case "1"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
			Case "2"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
		End Select
	End Sub

	'Άνοιγμα/Κλείσιμο Ρυθμίσεων Φίλτρων Με Όνομα (Συγκεντρωτικό Φίλτρο)
	Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
		' Hiding the filter tools also clears the column filters. Showing them again therefore
		' reapplies the saved filter still selected in the lookup, if there is one.
		Try
			Select Case Chk_Show_Row_Filters.Checked
				Case True
					LUE_Row_Filter.Visibility = BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
					GV_List.OptionsCustomization.AllowFilter = True
					GV_List.OptionsView.ShowAutoFilterRow = True

					If LUE_Row_Filter.EditValue IsNot Nothing Then
						' The key returns the bound row of the Filters table. The "-1" placeholder
						' row has an empty Filter value, so choosing it sets an empty filter
						' string.
						Dim myrow As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
						GV_List.ActiveFilterString = myrow("Filter").ToString() 'Φορτώνω την τιμή του επιλεγμένου ActiveFilterString
					End If
				Case False
					LUE_Row_Filter.Visibility = BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					' The lookup keeps its selection, so turning the tools back on can restore
					' that filter.
					GV_List.ClearColumnsFilter()
			End Select
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'Αρχική Φόρτωση Φίλτρων
	Private Sub Fr_Load_Row_Filters()
		' Lists the saved filters of the current user for this form only, plus the "-1"
		' placeholder row for no filter. The Type 'Filter' condition matches the value written by
		' the save handler, so newly saved rows appear here.
		Try
			Dim SQL_Query As String = "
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
				  AND User = '" & Mod_Functions.EscapeSTR(MainForm.Username) & "'
				  AND Form_Name = '" & Me.Name & "'"

			If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
			TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SQL_Query, "Filters"))

			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
			REP_LUE_Row_Filter.ValueMember = "Κωδ."
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
			' PopulateColumns creates the three columns from the table. It must run before the
			' Columns lookups below, which find columns by caption name.
			REP_LUE_Row_Filter.PopulateColumns()
			' Index 1 is the filter name column, so typing in the lookup searches by name rather
			' than by key.
			REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
			REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
			' The raw filter expression is kept in the data source for the lookups above but is
			' not shown to the user.
			REP_LUE_Row_Filter.Columns("Filter").Visible = False
			
			' When a filter was selected, clearing it raises EditValueChanged, which also clears
			' the grid's active filter.
			LUE_Row_Filter.EditValue = Nothing
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'Εμφάνιση Επιλεγμένου Συγκεντρωτικού Φίλτρου
	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
		' No selection removes the grid filter. Otherwise the stored expression of the chosen row
		' replaces whatever filter is active.
		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				GV_List.ActiveFilterString = Nothing
			Else
				Dim myrow As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
				GV_List.ActiveFilterString = myrow("Filter").ToString() 'Φορτώνω την τιμή του επιλεγμένου ActiveFilterString
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'Αποθήκευση Νέου Συγκεντρωτικού Φίλτρου
	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
		' Saves the grid's current filter under a name the user enters, reloads the list and
		' selects the new entry.
		Try
			'Έλεγχος Για Το Αν Υπάρχει Ορίσμένο Φίλτρο
			If GV_List.ActiveFilterString.ToString() = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Else
				' DefaultButtonIndex 0 makes the first button respond to Enter.
				Dim edit_name = New DevExpress.XtraEditors.TextEdit
				Dim input_args = New XtraInputBoxArgs With {
					.Caption = "Νέο Φίλτρο",
					.Prompt = "Όνομα Φίλτρου:",
					.Editor = edit_name,
					.DefaultButtonIndex = 0
				}
				' A cancelled input box gives Nothing, and the check below then skips the save.
				Dim nf As Object = XtraInputBox.Show(input_args)

				If nf IsNot Nothing Then
					' The name is passed through String_Limit with 50 before it is stored. The
					' same value is used to find the new row after the reload, so the lookup
					' matches the stored name.
					nf = Mod_Functions.String_Limit(nf.ToString(), 50)
					' Username, name and filter text are passed through EscapeSTR before they are
					' placed in the quoted SQL values.
					Mod_SQL_Functions.DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & Mod_Functions.EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & Mod_Functions.EscapeSTR(nf.ToString()) & "', 
'" & Mod_Functions.EscapeSTR(GV_List.ActiveFilterString) & "')")

					' Reloading brings in the new row with its database-assigned key, which the
					' lookup below needs in order to select it.
					Fr_Load_Row_Filters()

					' Of the filters with this name, the one with the highest key, the newest, is taken.
					Dim myrow As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), nf)

					' Setting the key raises EditValueChanged, which applies the stored expression
					' to the grid. That expression is the same one that was active when it was
					' saved.
					LUE_Row_Filter.EditValue = myrow("Κωδ.")

					XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

#End Region

End Class
