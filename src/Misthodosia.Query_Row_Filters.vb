' Builds and runs the payroll list query for the main grid, and lets the user show, save, update
' and delete named grid filters kept per user and per form. Fr_Load_SQL_Query fills a SQL template
' from the year and date pickers and the type and employee checklists, then loads the result into
' TMP_DataSet as "View_Main". Saved filters are loaded into TMP_DataSet as "Filters" by
' Fr_Load_Row_Filters, which feeds the LUE_Row_Filter lookup. Picking a lookup row copies its
' Filter text into GV_List.ActiveFilterString. The save and update handlers reload the list and
' then select a row again, because a reload clears the selection.
Imports DevExpress.XtraEditors
Partial Public Class Misthodosia
    Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' The Refresh button only re-runs the query. Restore Layout also uses it, through
	''' PerformClick.
	''' </summary>
	Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
		Fr_Load_SQL_Query()
	End Sub

	''' <summary>
	''' Collects the user's choices, fills the query template's placeholders and binds the grid to a
	''' new "View_Main" table. Any failure is shown in a message box and is not thrown on.
	''' </summary>
	Private Sub Fr_Load_SQL_Query()
		Try

			' The four [%%...%%] placeholders are replaced below. The [DEM_DB] and [PEG_DB] tokens
			' are not changed here. Every amount goes through IFNULL(...,0), so one NULL part does
			' not make a whole total NULL. For example, paroxh1 = 10, misthos = 500 and all other
			' parts NULL give 510 for Σύνολο Παροχών & Αποδοχών. Ημερομηνία is the first day of
			' the row's year and month. Μήνας pads the month, so month 3 shows as "03" followed by
			' the month name.
			Query_GV_List = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					misthodosia.nr01														AS `Κωδ.`,
					CAST(CONCAT(YEAR, '-', MONTH, '-01') AS DATE)							AS `Ημερομηνία`,
					misthodosia.year														AS `Έτος`,
					misthodosia.month														AS `ID Μήνα`,
					CONCAT(LPAD(misthodosia.month, 2, '0'), ' ', misthodosia.month_name)    AS `Μήνας`,
					misthodosia.typos														AS `Τύπος`,
					t07.p02																	AS `Κατάστημα Εργασίας`,
                    IF(ergazomenoi.enabled = '1', 'T', 'F')                                 AS `Ενεργός Εργαζόμενος`,
					ergazomenoi.nr01														AS `ID Εργαζόμενου`,
					CONCAT(ergazomenoi.epwnymo, ' ', ergazomenoi.onoma)                     AS `Εργαζόμενος`,

                    IFNULL(misthodosia.paroxh1, 0)											AS `Παροχή 1`,
                    IFNULL(misthodosia.paroxh2, 0)											AS `Παροχή 2`,
                    IFNULL(misthodosia.paroxh3, 0)											AS `Παροχή 3`,
					IFNULL(misthodosia.bonus, 0)											AS `Bonus`,
					IFNULL(misthodosia.misthos, 0)											AS `Μισθός`,
                    IFNULL(misthodosia.ika_ergazomenou, 0)                                  AS `Ι.Κ.Α (Εργαζόμενου)`,
                    IFNULL(misthodosia.ika_ergodoth, 0)                                     AS `Ι.Κ.Α (Εργοδότη)`,
                    IFNULL(misthodosia.efka, 0)                                             AS `Ε.Φ.Κ.Α`,
                    IFNULL(misthodosia.fmy, 0)                                              AS `Φ.Μ.Υ`,
					misthodosia.info														AS 'Παρατηρήσεις',

                    IFNULL(misthodosia.paroxh1, 0) + IFNULL(misthodosia.paroxh2, 0) + IFNULL(misthodosia.paroxh3, 0)                                                                    AS `Σύνολο Παροχών`,
					IFNULL(misthodosia.bonus, 0) + IFNULL(misthodosia.misthos, 0)                                                                                                       AS `Σύνολο Αποδοχών`,  
                    IFNULL(misthodosia.paroxh1, 0) + IFNULL(misthodosia.paroxh2, 0) + IFNULL(misthodosia.paroxh3, 0) + IFNULL(misthodosia.bonus, 0) + IFNULL(misthodosia.misthos, 0)    AS `Σύνολο Παροχών & Αποδοχών`,  

                    IFNULL(misthodosia.ika_ergazomenou, 0) + IFNULL(misthodosia.ika_ergodoth, 0) + IFNULL(misthodosia.efka, 0) + IFNULL(misthodosia.fmy, 0)                             AS `Σύνολο Ασφάλισης`,
                    IFNULL(misthodosia.paroxh1, 0) + IFNULL(misthodosia.paroxh2, 0) + IFNULL(misthodosia.paroxh3, 0) +
                        IFNULL(misthodosia.bonus, 0) + IFNULL(misthodosia.misthos, 0) +
                        IFNULL(misthodosia.ika_ergazomenou, 0) + IFNULL(misthodosia.ika_ergodoth, 0) + IFNULL(misthodosia.efka, 0) + IFNULL(misthodosia.fmy, 0)                         AS `Σύνολο Πληρωμών (Από Εργοδότη)`,

					CAST(CONCAT(misthodosia.remfdate, ' ', misthodosia.remftime) AS DATETIME)					 AS `Ημ. Καταχώρησης`,
					misthodosia.remfuser																	 AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(misthodosia.remdate, ' ', misthodosia.remtime) AS DATETIME)						 AS `Ημ. Τελευταίας Τροποποίησης`,
		            misthodosia.remuser																			 AS `Χρήστης Τελευταίας Τροποποίησης`

				FROM [DEM_DB].m0_ergazomenoi_misthodosia AS `misthodosia`
				LEFT JOIN [DEM_DB].m0_ergazomenoi AS `ergazomenoi` ON misthodosia.ergazomenos_nr01 = ergazomenoi.nr01
				LEFT JOIN [PEG_DB].t07 ON ergazomenoi.katasthma_id = t07.p01
                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

			' Each checked type is quoted, escaped and followed by ", ". The trailing separator is
			' removed when the IN list is built.
			Dim where_str, typos_employee_str, ergazomenos_str As String
			typos_employee_str = ""
			For chk = 0 To REP_Combo_Typos.Items.Count - 1 Step 1
                If REP_Combo_Typos.Items.Item(chk).CheckState = CheckState.Checked Then
                    typos_employee_str = typos_employee_str & "'" & EscapeSTR(REP_Combo_Typos.Items.Item(chk).ToString) & "', "
                End If
            Next

			ergazomenos_str = ""
			' The checked employee ids arrive as one string joined with the control's
			' SeparatorChar and are split back apart. Blank pieces are skipped, so when nothing is
			' checked the result stays "" and no employee condition is added.
			For Each ergazomenos_id As String In REP_Combo_Ergazomenos.GetCheckedItems().ToString().Split(REP_Combo_Ergazomenos.SeparatorChar)
				If ergazomenos_id.Trim() <> "" Then
					ergazomenos_str = ergazomenos_str & "'" & EscapeSTR(ergazomenos_id.Trim()) & "', "
				End If
			Next

			where_str = Query_GV_List
			' WHERE only narrows rows by year. The exact range check is done later, in HAVING.
			' Each IN list drops its last two characters, so "'A', 'B', " becomes "'A', 'B'". An
			' empty list leaves out its whole AND clause, so all types or all employees are kept.
			where_str = where_str.Replace("[%%WHERE%%]", "WHERE misthodosia.year             >= " & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy") & "
                   AND misthodosia.year             <= " & Convert.ToDateTime(DT_Date_Ews.EditValue).ToString("yyyy") & vbNewLine &
				   If(ergazomenos_str = "", "", "AND misthodosia.ergazomenos_nr01 IN (" & ergazomenos_str.Substring(0, ergazomenos_str.Length - 2) & ")") & vbNewLine &
				   If(typos_employee_str = "", "", "AND misthodosia.typos IN (" & If(typos_employee_str.Length > 2, typos_employee_str.Substring(0, typos_employee_str.Length - 2), typos_employee_str) & ")")
			)
            ' HAVING compares the first-of-month Ημερομηνία alias with the two picked dates. If
            ' From is the 15th of a month, that month's rows, dated the 1st, fall before it and
            ' are left out.
            where_str = where_str.Replace("[%%HAVING%%]", "HAVING `Ημερομηνία` >= '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "' AND `Ημερομηνία` <= '" & Convert.ToDateTime(DT_Date_Ews.EditValue).ToString("yyyy/MM/dd") & "'")

			' No grouping is applied, so the placeholder is simply removed.
			where_str = where_str.Replace("[%%GROUP%%]", "")
			where_str = where_str.Replace("[%%ORDER%%]", "ORDER BY `Ημερομηνία`, ergazomenoi.katasthma_id, misthodosia.typos, ergazomenoi.nr01")

			' The old table is removed first, because adding a second table with the same name to
			' a DataSet throws.
			If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
			TMP_DataSet.Tables.Add(RETURN_TABLE(where_str, "View_Main"))

			Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Clears the stored layouts and filters for this form's views, rebuilds the main view and
	''' reloads the data, with a wait form shown throughout.
	''' </summary>
	Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
		Try
			If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
			' Lets the wait form paint before the slower work below starts.
			Application.DoEvents()

			' If these checks were on, unchecking them runs their CheckedChanged handlers. Those
			' hide the find panel and the row-filter controls and clear the column filters.
			Chk_Show_Find.Checked = False
			Chk_Show_Row_Filters.Checked = False

			' Layouts are stored under the form name plus the view name, so each view in the grid
			' is deleted on its own.
			For Each view As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
				Delete_Grid_Layout(Me.Name, view.Name)
			Next
			Fr_Arxikopoihsh_View_Main()

			' Goes through the Refresh handler, so the data is loaded the same way as a manual
			' refresh.
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			' The wait form is closed before the error box appears. Finally closes it on the
			' success path too.
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

	''' <summary>
	''' Switches the grid's find panel on or off and shows the search-mode selector only while the
	''' panel is on.
	''' </summary>
	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		Try
			Select Case Chk_Show_Find.Checked
				Case False
					' The search text is cleared when the panel is hidden, so hidden text cannot
					' go on narrowing the rows.
					GV_List.FindFilterText = ""
					GV_List.OptionsFind.AlwaysVisible = False
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

				Case True
					GV_List.OptionsFind.AlwaysVisible = True
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

			End Select
		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' "1" makes the find panel highlight matches, and "2" makes it hide rows that don't match. Any
	''' other value leaves the behavior as it was.
	''' </summary>
	Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
		Select Case Find_Type.EditValue.ToString
			Case "1"
				GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
			Case "2"
				GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
		End Select
	End Sub

	''' <summary>
	''' Turning row filters off hides their controls, blocks filtering and drops all column filters.
	''' Turning them on shows the controls again and reapplies the saved filter that is still
	''' selected.
	''' </summary>
	Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
		Try
			Select Case Chk_Show_Row_Filters.Checked
				Case False
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					GV_List.ClearColumnsFilter()

				Case True
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					GV_List.OptionsCustomization.AllowFilter = True
					GV_List.OptionsView.ShowAutoFilterRow = True
					If LUE_Row_Filter.EditValue Is Nothing = False Then
						Dim REP_LUE_Row_Filter_DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
						GV_List.ActiveFilterString = REP_LUE_Row_Filter_DRV("Filter").ToString
					End If

			End Select
		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Loads this user's saved filters for this form into the "Filters" table. A first row with key
	''' "-1" and an empty Filter stands for "no filter". Choosing it sets an empty filter string,
	''' which clears the grid filter.
	''' </summary>
	Private Sub Fr_Load_Row_Filters()
		Try
			Dim sql_query As String = "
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
				  AND Form_Name = '" & EscapeSTR(Me.Name) & "'"

			' As with "View_Main", the old table must be removed before a table with the same name
			' can be added.
			If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
			TMP_DataSet.Tables.Add(RETURN_TABLE(sql_query, "Filters"))

			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
			REP_LUE_Row_Filter.ValueMember = "Κωδ."
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
			REP_LUE_Row_Filter.PopulateColumns()
			' Typing in the lookup searches column 1, which holds the filter name, rather than the
			' key.
			REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
			REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
			REP_LUE_Row_Filter.Columns("Filter").Visible = False
			' The selection is reset after every reload. The save and update handlers therefore
			' set EditValue again after calling this.
			LUE_Row_Filter.EditValue = Nothing

		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Applies the Filter text of the chosen lookup row to the grid. With no selection, the grid
	''' filter is removed.
	''' </summary>
	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				GV_List.ActiveFilterString = Nothing
			Else
				Dim REP_LUE_Row_Filter_DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
				GV_List.ActiveFilterString = REP_LUE_Row_Filter_DRV("Filter").ToString
			End If
		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Saves the grid's current filter under a name the user types in, reloads the list and selects
	''' the new entry.
	''' </summary>
	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
		Try
			' An empty filter string means there is nothing to save.
			If GV_List.ActiveFilterString.ToString = "" Then
				XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim textbox_Filter As New TextEdit
			Dim xib_args As New XtraInputBoxArgs()
			xib_args.Caption = "Νέο Φίλτρο"
			xib_args.Prompt = "Όνομα Φίλτρου:"
			xib_args.Editor = textbox_Filter
			xib_args.DefaultButtonIndex = 0
			Dim res As Object = DevExpress.XtraEditors.XtraInputBox.Show(xib_args)

			' If the input dialog gives back Nothing, the save stops with a message.
			If res Is Nothing Then
				XtraMessageBox.Show("Θα πρέπει να συμπληρώσετε όνομα για την αποθήκευση του φίλτρου.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			' String_Limit with 50 is applied before the insert. The same value is later used to
			' find the inserted row, so the stored name and the search name match.
			res = String_Limit(res.ToString, 50)

			DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & EscapeSTR(Me.Name) & "', 
'Filter', 
'" & EscapeSTR(res.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")
			Fr_Load_Row_Filters()
			' The new row is found by its name and the highest key, because the insert does not return its key.
			Dim New_Filter_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), res)
			' If no row matched, the key falls back to zero instead of throwing on a missing row.
			Dim New_Nr01 As ULong = If(New_Filter_Row Is Nothing, 0UL, CULng(New_Filter_Row("Κωδ.")))
			LUE_Row_Filter.EditValue = New_Nr01
			XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Asks for confirmation using the filter's display name, then deletes the stored row by its
	''' key. It then clears the grid's column filters and reloads the list.
	''' </summary>
	Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
		Try

			If LUE_Row_Filter.EditValue Is Nothing Then
				XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			Else
				Dim REP_LUE_Row_Filter_DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
				Dim Filter_Name As String = REP_LUE_Row_Filter_DRV("Όνομα Φίλτρου").ToString

				If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
					DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & EscapeSTR(LUE_Row_Filter.EditValue.ToString) & "'")
					GV_List.ClearColumnsFilter()
					Fr_Load_Row_Filters()
				End If
			End If

		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Overwrites the stored filter text of the selected entry with the grid's current filter. The
	''' "-1" row is refused because it exists only in the query, not in the table.
	''' </summary>
	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
		Try

			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			Else

				Dim Filter_Nr01 As String = LUE_Row_Filter.EditValue.ToString
				DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & EscapeSTR(Filter_Nr01) & "'")
				Fr_Load_Row_Filters()
				' The key is stored as a string, so it is converted back to a number before it is
				' selected again, the same way the save handler sets its key.
				LUE_Row_Filter.EditValue = CULng(Filter_Nr01)
				XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

			End If

		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

End Class
