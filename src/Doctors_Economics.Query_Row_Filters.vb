' Loads one doctor's money movements between the two date pickers into the grid, and manages that
' grid's layout, find panel and saved row filters. The refresh runs a single SQL batch whose first
' row carries the balance from before the start date, followed by the period's movements. Saved
' filters are rows per user and form in m0_settings_layout_filters, cached in the "Filters" table
' of TMP_DataSet. Every save, update or delete writes to the database, then calls
' Fr_Load_Row_Filters to reload the lookup, then reselects an entry where needed.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting

Partial Public Class Doctors_Economics
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' The wait form is shown only if not already visible, so this also works when called from
	''' BTN_Restore_Layout, which already shows one; the Finally block then closes it.
	''' </summary>
	Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
		Try
			'Εμφάνιση της οθόνης αναμονής
			If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

			' Fr_Load_SQL_Query catches its own errors, so a failed load still reaches the footer
			' update.
			Call Fr_Load_SQL_Query()
			Call Fr_Updates_Footer_Texts()

		Catch ex As Exception
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub
	''' <summary>
	''' Builds and runs the batch, then rebinds Grid_List to a freshly created "View_Main" table.
	''' </summary>
	Private Sub Fr_Load_SQL_Query()
		Try
			' Each part is formatted as text and converted back to Integer. TheDate1 is the day
			' before the start date; for example, a start on the first of a month gives the last
			' day of the previous month.
			Dim Year_1 As Integer = Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy")
			Dim Month_1 As Integer = Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("MM")
			Dim Day_1 As Integer = Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("dd")
			Dim TheDate1 As DateTime = New DateTime(Year_1, Month_1, Day_1).AddDays(-1)

			' Opening-balance row: charges (Kathgoria_Kinhshs = 1) minus credits (= 2) for all
			' earlier movements. For example, charges 100 and 50 with a credit of 30 give 120. An
			' aggregate without GROUP BY yields one row even when nothing matches, and IFNULL
			' turns that case into 0. The row is dated the day before the start so that, sorted by
			' date, it comes ahead of the period's rows.
			Dim Pro_Query As String = "
				SELECT
					0																				AS `Κωδ.`,
					CAST('" & TheDate1.ToString("yyyy/MM/dd") & "' AS DATE)	AS `Ημερομηνία`,
					'23:59'																			AS `Ώρα`,
					''																				AS `Ασθενής / Πελάτης`,
					''																				AS `Τύπος`,
					0																				AS `Τεμάχια`,
					'Υπόλοιπο (Από Μεταφορά)'														AS `Σχόλια Κίνησης`,
					0																				AS `Χρέωση`,
					0																				AS `Πίστωση`,
					ROUND(IFNULL(SUM(IF(Kathgoria_Kinhshs = 1, poso, 0)) - SUM(IF(Kathgoria_Kinhshs = 2, poso, 0)), 0), 2) AS `Προοδευτικό Υπόλοιπο`,
					CAST('0' AS DATE)																	AS `Ημ. Καταχώρησης`,
					''																					AS `Χρήστης Καταχώρησης`,
	                CAST('0' AS DATE)																	AS `Ημ. Τελευταίας Τροποποίησης`,
		            ''																					AS `Χρήστης Τελευταίας Τροποποίησης`
				FROM [DEM_DB].m1_doctors_economics
				WHERE doctor_nr01 = '" & EscapeSTR(Doctor_Code) & "' AND
					  p01_date < '" & Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'"

			' Period rows put a charge or a credit in separate columns and leave the running
			' balance at 0. Their 14 columns must match the opening row in count and order, or the
			' UNION ALL fails.
			Query_GV_List = "
				SELECT
					m1_doctors_economics.nr01																				AS `Κωδ.`,
					CAST(m1_doctors_economics.p01_date AS DATE)												AS `Ημερομηνία`,
					m1_doctors_economics.p02_time															AS `Ώρα`,
					CONCAT('(', LPAD(Asthenhs.nr01, 4, 0), ') ', Asthenhs.epwnymo, ' ', Asthenhs.onoma)		AS `Ασθενής / Πελάτης`,
					m1_doctors_economics.typos																AS `Τύπος`,
					m1_doctors_economics.temaxia															AS `Τεμάχια`,
					m1_doctors_economics.sxolia															AS `Σχόλια Κίνησης`,
					IF(m1_doctors_economics.Kathgoria_Kinhshs = 1, ROUND(IFNULL(poso, 0), 2), 0)			AS `Χρέωση`,
					IF(m1_doctors_economics.Kathgoria_Kinhshs = 2, ROUND(IFNULL(poso, 0), 2), 0)			AS `Πίστωση`,
					0																						AS `Προοδευτικό Υπόλοιπο`,
					CAST(CONCAT(m1_doctors_economics.remfdate, ' ', m1_doctors_economics.remftime) AS DATETIME)		AS `Ημ. Καταχώρησης`,
					m1_doctors_economics.remfuser															AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(m1_doctors_economics.remdate, ' ', m1_doctors_economics.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
		            m1_doctors_economics.remuser																AS `Χρήστης Τελευταίας Τροποποίησης`
				FROM [DEM_DB].m1_doctors_economics
				LEFT JOIN [DEM_DB].m1_b2b_astheneis AS `Asthenhs` ON m1_doctors_economics.nr01_Asthenhs = Asthenhs.nr01

				[%%WHERE%%]
				[%%HAVING%%]
				[%%GROUP%%]
				[%%ORDER%%]"

			' The session setting is sent as a separate statement ahead of the union in the same
			' batch.
			Dim Settings_Query As String = "SET SESSION group_concat_max_len = 1000000;
" & Pro_Query & "
UNION ALL 
" & Query_GV_List

			' The start date is inclusive here but exclusive in the opening-balance query, so each
			' earlier movement is counted once, in the balance only.
			Settings_Query = Settings_Query.Replace("[%%WHERE%%]", "WHERE doctor_nr01 = '" & EscapeSTR(Doctor_Code) & "' AND
												        p01_date >= '" & Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "' AND
														p01_date <= '" & Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd") & "'")
			Settings_Query = Settings_Query.Replace("[%%HAVING%%]", "")
			' Gives one row per movement key.
			Settings_Query = Settings_Query.Replace("[%%GROUP%%]", "GROUP BY m1_doctors_economics.nr01")
			' Sorts by the Greek output aliases, so renaming those columns means changing this
			' too.
			Settings_Query = Settings_Query.Replace("[%%ORDER%%]", "ORDER BY `Ημερομηνία`, `Ώρα`")

			' A DataSet cannot hold two tables of the same name, so the old one is removed before
			' adding the new one.
			If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")
			TMP_DataSet.Tables.Add(RETURN_TABLE(Settings_Query, "View_Main"))
			Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
		Catch ex As Exception
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Resets the grid to its default look: the find panel and row filters are turned off, stored
	''' layouts are deleted, the views are rebuilt and the data reloaded.
	''' </summary>
	Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
		Try
			'Εμφάνιση της οθόνης αναμονής
			If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
			' Lets the wait form paint before the work blocks the UI thread.
			Application.DoEvents()

			' Unchecking raises the CheckedChanged handlers, which hide the panels and clear the
			' find text and column filters.
			Chk_Show_Find.Checked = False
			Chk_Show_Row_Filters.Checked = False

			' Deletes the saved layout of every view in the grid, keyed by form name and view
			' name.
			For Each settings_GridView As BandedGridView In Grid_List.ViewCollection
				Call Delete_Grid_Layout(Me.Name, settings_GridView.Name)
			Next

			'Αρχικοποίηση των Views (GVs)
			Call Fr_Arxikopoihsh_View_Main()
			' The refresh handler reuses the wait form already shown. Its Finally closes it, and
			' the visibility check in this Finally prevents a second close.
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

	''' <summary>
	''' Showing the find panel also shows the Find_Type choice next to it.
	''' </summary>
	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		Try
			Select Case Chk_Show_Find.Checked
				Case True
					GV_List.OptionsFind.AlwaysVisible = True
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

				Case False
					' The find text is cleared before hiding, so a hidden panel does not keep
					' narrowing the rows.
					GV_List.FindFilterText = ""
					GV_List.OptionsFind.AlwaysVisible = False
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

			End Select

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' "1" makes the find panel highlight matches, and "2" makes it hide non-matching rows. Other
	''' values leave the behaviour unchanged.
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
	''' Turning row filters on reapplies the filter chosen in the lookup, if any. Turning them off
	''' hides the filter controls and removes all column filters.
	''' </summary>
	Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
		Try
			Select Case Chk_Show_Row_Filters.Checked
				Case True
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					GV_List.OptionsCustomization.AllowFilter = True
					GV_List.OptionsView.ShowAutoFilterRow = True

					If LUE_Row_Filter.EditValue Is Nothing = False Then
						Dim drv_Row As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
						GV_List.ActiveFilterString = drv_Row.Item("Filter").ToString
					End If

				Case False
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					GV_List.ClearColumnsFilter()

			End Select
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' The fixed "[Χωρίς Φίλτρο]" row with key '-1' and an empty filter is always listed first,
	''' followed by this user's saved filters for this form.
	''' </summary>
	Private Sub Fr_Load_Row_Filters()
		Try
			Dim Filters_Query As String = "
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

			' The "Filters" table is replaced in the same way as "View_Main".
			If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")
			TMP_DataSet.Tables.Add(RETURN_TABLE(Filters_Query, "Filters"))

			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
			REP_LUE_Row_Filter.ValueMember = "Κωδ."
			' The lookup stores the key and shows the name. The hidden Filter column stays in the
			' data source so handlers can read the filter text from the selected row.
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

			REP_LUE_Row_Filter.PopulateColumns()
			' Typing in the lookup searches the name column, not the key.
			REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
			REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
			REP_LUE_Row_Filter.Columns("Filter").Visible = False
			' Clears the selection after every reload, so callers that need an entry selected must
			' set it afterwards.
			LUE_Row_Filter.EditValue = Nothing

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Applies the selected entry's filter text to the grid. The "[Χωρίς Φίλτρο]" entry carries an
	''' empty string, which removes the filter, as clearing the selection does.
	''' </summary>
	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
		Try
			If LUE_Row_Filter.EditValue Is Nothing = True Then
				GV_List.ActiveFilterString = Nothing
			Else
				Dim drv_Row As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
				GV_List.ActiveFilterString = drv_Row.Item("Filter").ToString
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
		Try
			' Only a non-empty active filter can be saved.
			If GV_List.ActiveFilterString.ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			Else
				Dim Edit As New TextEdit
				Dim args As New XtraInputBoxArgs
				args.Caption = "Νέο Φίλτρο"
				args.Prompt = "Όνομα Φίλτρου:"
				args.Editor = Edit
				args.DefaultButtonIndex = 0

				' The input box returns Nothing when cancelled, and then nothing is saved.
				Dim Filter_Name = XtraInputBox.Show(args)
				If Not Filter_Name Is Nothing Then
					' The name is passed through String_Limit with 50 before it is stored.
					Filter_Name = String_Limit(Filter_Name.ToString, 50)

					'Επανεγγραφή του map
					DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Filter_Name.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

					'Επαναφόρτωση την layout
					Call Fr_Load_Row_Filters()
					' After the reload the new row is found by its name (of rows with that name the
					' highest key, the newest), and it becomes the selection.
					LUE_Row_Filter.EditValue = CULng(Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Filter_Name)("Κωδ."))
					' Reached only after the insert, reload and reselection all succeeded; an
					' exception on the way shows the error box instead.
					XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Uses the selected entry's name in the confirmation, then deletes the row by its key.
	''' </summary>
	Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing = True Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			Else
				Dim drv_Row As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
				Dim Filter_Name As String = drv_Row.Item("Όνομα Φίλτρου").ToString

				If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
					DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
					' The deleted filter's conditions are removed from the grid before the lookup
					' is reloaded; the reload then clears the selection.
					GV_List.ClearColumnsFilter()
					Call Fr_Load_Row_Filters()
				End If
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' The "[Χωρίς Φίλτρο]" placeholder has no database row, so it is rejected together with an
	''' empty selection.
	''' </summary>
	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing = True OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			Else
				Dim Selected_Filter As String = LUE_Row_Filter.EditValue.ToString
				' Overwrites only the stored filter text of the selected row; its name is kept.
				DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Selected_Filter & "'")
				' The key is saved beforehand because the reload clears the selection. It is then
				' reassigned as ULong, the same conversion used after saving a new filter.
				Call Fr_Load_Row_Filters()
				LUE_Row_Filter.EditValue = CULng(Selected_Filter)
				XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & ControlChars.NewLine &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

End Class
