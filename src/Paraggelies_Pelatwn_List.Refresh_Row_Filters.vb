Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns

Partial Public Class Paraggelies_Pelatwn_List
	Inherits DevExpress.XtraEditors.XtraForm

#Region "Refresh - Layout"
	''' <summary>
	''' Shows the wait form only when it is not already up, so a caller that opened it keeps that
	''' same form. This handler's Finally closes it either way. Query errors are reported inside
	''' Fr_Run_Refresh_Query and do not reach this Catch.
	''' </summary>
	Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
		Try
			If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

			Fr_Run_Refresh_Query()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

	''' <summary>
	''' Rebuilds the list with one row per order line, because a58 is joined to every order. The
	''' order-level columns therefore repeat on each line of an order, which is why CellMerge and
	''' CustomSummaryCalculate compare the order code "Κωδ.". The template is kept in Query_GV_List,
	''' and only a local copy has its placeholders filled.
	''' </summary>
	Private Sub Fr_Run_Refresh_Query()
		Try
			' @aksia is assigned in one column and read in the next, and
			' @aksia_meta_ekp_paraggelias is read in the column after that, so these three columns
			' must keep this order. Example: with p07 <> 0, v107 = 124 and v105 = 24 give 100
			' before VAT. An order discount p0101 = 10 then gives 90, and the VAT after discount
			' is 21.6.
			Query_GV_List = "SET @aksia_meta_ekp=0, @aksia= 0, @aksia_meta_ekp_paraggelias= 0;
				SELECT
					a57.nr01										AS `Κωδ.`,
					CAST(CONCAT(a57.p01, ' ', a57.p02) AS DATETIME)	AS `Ημερομηνία`,
					a57.p016										AS `Κωδ. Πωλητή`,
					IFNULL(us0.p100, '')							AS `Στοιχεία Πωλητή`,
					a57.p590										AS `Κωδ. Κατάστασης`,
					IFNULL(a33.p02, '')								AS `Περιγραφή Κατάστασης`,
					a57.p03											AS `Κωδ. Πελάτη`,
					IFNULL(a01.p19, '')								AS `Επωνυμία Πελάτη`,
					a57.p05											AS `Κωδ. Παραστατικού`,
					IFNULL(a10.p02, '')								AS `Περιγραφή Παραστατικού`, 
					a57.p703										AS `Κωδ. Αποθήκης`,
					IFNULL(i16.p01, '')								AS `Περιγραφή Αποθήκης`,
					a57.p0109 - a57.p0105							AS `Αξία Παραγγελίας`,				/* Σύνολο - ΦΠΑ */
					a57.p0105										AS `Φ.Π.Α Παραγγελίας`,
					a57.p0109										AS `Σύνολο Παραγγελίας`,

					IFNULL(a58.v101, '')												AS `Κωδ. Είδους`,
					IFNULL(a58.v102, '')												AS `Περιγραφή`,
					IFNULL(a58.v160, '')												AS `Αιτιολογία`,
					IFNULL(a58.v103, 0)													AS `Ποσότητα`,
					IF(a57.p07 = 0, a58.v104, (a58.v104 / (1+ v105/100)))				AS `Τιμή Μονάδος`,
					IFNULL(a58.v106, 0)													AS `Εκπ. 1`,
					IFNULL(a58.v106a, 0)												AS `Εκπ. 2`,
					ROUND(a57.p0101, 2)													AS `Εκπ. Παραγγελίας`,
					@aksia:= IF(a57.p07 = 0, a58.v107, (a58.v107 / (1+ a58.v105/100)))	AS `Αξία Προ ΦΠΑ`,
					@aksia_meta_ekp_paraggelias:= @aksia - (@aksia * a57.p0101 / 100)	AS `Αξία Μετά Εκπτώσεων`,
					@aksia_meta_ekp_paraggelias * v105 / 100							AS `Φ.Π.Α Μετά Εκπτώσεων`,

					IFNULL(i00.timh2, 0)												AS `Τιμή Λιανικής`,

		            CAST(CONCAT(a57.remfdate, ' ', a57.remftime) AS DATETIME)			AS `Ημ. Καταχώρησης`,
				    a57.remfuser														AS `Χρήστης Καταχώρησης`,
		            CAST(CONCAT(a57.remdate, ' ', a57.remtime) AS DATETIME)				AS `Ημ. Τελευταίας Τροποποίησης`,
				    a57.remuser															AS `Χρήστης Τελευταίας Τροποποίησης`

			FROM [PEG_DB].a57
			LEFT JOIN [PEG_DB].a58 ON a57.nr01	= a58.p00		/* Είδη Παραγγελιών */
			LEFT JOIN [PEG_DB].a01 ON a57.p03	= a01.nr01
			LEFT JOIN [PEG_DB].i16 ON a57.p703	= i16.p00		/* Αποθηκευτικοί Χώροι */
			LEFT JOIN [PEG_DB].i00 ON a58.v101	= i00.pno		/* Αποθήκη Ειδών */
			LEFT JOIN [PEG_DB].a10 ON a57.p05	= a10.p01		/* Ορισμός Παραστατικών Πελατών */
			LEFT JOIN [PEG_DB].a33 ON a57.p590	= a33.p01		/* Καταστάσεις Παραγγελιών */
			LEFT JOIN [PEG_DB].us0 ON a57.p016	= us0.p01		/* Χρήστες */
            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUP%%]
            [%%ORDER%%]"

			Dim TMP_Query As String
			TMP_Query = Query_GV_List

			' Only the date part of each editor is used, formatted yyyy/MM/dd, and both ends are
			' inclusive. When no status is checked, the list becomes IN ('') instead of an empty
			' IN (). The query stays valid and matches no status.
			TMP_Query = TMP_Query.Replace("[%%WHERE%%]", "WHERE (a57.p01 >= '" + Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd") + "' AND a57.p01 <= '" + Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd") + "')
				AND a57.p590 IN (" + If(Popup_Katastaseis.Tag.ToString() <> "", Popup_Katastaseis.Tag.ToString(), "''") + ")")
			TMP_Query = TMP_Query.Replace("[%%HAVING%%]", "")
			TMP_Query = TMP_Query.Replace("[%%GROUP%%]", "")
			' Rows are sorted by a57.p01 alone. The per-order summary adds a value only when
			' "Κωδ." changes from the previous row, so it depends on how the lines of each order
			' end up placed.
			TMP_Query = TMP_Query.Replace("[%%ORDER%%]", "ORDER BY a57.p01")


			' The previous result table is dropped and a fresh one is added under the same name,
			' then the grid is rebound to it. Old rows are never merged with new ones.
			If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
			TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(TMP_Query, "View_Main"))
			Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Unchecking the two toggles runs their CheckedChanged handlers, which clear the find text and
	''' the column filters before the layouts are reset.
	''' </summary>
	Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
		Try
			If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
			Application.DoEvents()

			Chk_Show_Find.Checked = False
			Chk_Show_Row_Filters.Checked = False

			' Deletes the stored layout of every view in the grid for this form, so
			' Fr_Arxikopoihsh_View_Main starts from defaults.
			For Each VIEW As BandedGridView In Grid_List.ViewCollection
				Mod_SQL_Functions.Delete_Grid_Layout(Name, VIEW.Name)
			Next

			Fr_Arxikopoihsh_View_Main()

			' The refresh handler sees the wait form already visible and reuses it, and its own
			' Finally closes it. The Finally below then finds it closed.
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			' Closes the wait form before the message box, so the error message is not left behind
			' it.
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

#End Region

#Region "Search Panel"
	''' <summary>
	''' The find-type selector is shown only together with the find panel.
	''' </summary>
	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		Try
			Select Case Chk_Show_Find.Checked
				Case True
					GV_List.OptionsFind.AlwaysVisible = True
					Find_Type.Visibility = BarItemVisibility.Always
				Case Else
					' The search text is cleared before the panel is hidden, because a text left
					' in a hidden panel would keep filtering rows.
					GV_List.FindFilterText = ""
					GV_List.OptionsFind.AlwaysVisible = False
					Find_Type.Visibility = BarItemVisibility.Never
			End Select
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' "1" makes the find panel only highlight matches, while "2" hides rows that do not match. Any
	''' other value leaves the current behaviour unchanged.
	''' </summary>
	Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
		Select Case Find_Type.EditValue.ToString()
			Case "1"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
			Case "2"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
		End Select
	End Sub
#End Region

#Region "Toggle Row Filters"
	''' <summary>
	''' Turning the row filters on also reapplies the saved filter still selected in the lookup.
	''' Turning them off removes every column filter, but the lookup selection stays.
	''' </summary>
	Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
		Try
			Select Case Chk_Show_Row_Filters.Checked
				Case True
					LUE_Row_Filter.Visibility = BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
					GV_List.OptionsCustomization.AllowFilter = True
					GV_List.OptionsView.ShowAutoFilterRow = True

					If LUE_Row_Filter.EditValue IsNot Nothing Then
						Dim DView As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
						GV_List.ActiveFilterString = DView("Filter").ToString()
					End If
				Case Else
					LUE_Row_Filter.Visibility = BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					GV_List.ClearColumnsFilter()
			End Select

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Loads the saved filters of the current user for this form only. The UNION adds a "-1" row
	''' whose Filter text is empty, so choosing it clears the grid filter.
	''' </summary>
	Private Sub Fr_Load_Row_Filters()
		Try
			Dim Query As String =
"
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
				  AND User = '" + Mod_Functions.EscapeSTR(MainForm.Username) + "'
				  AND Form_Name = '" + Name + "'"

			If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
			TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query, "Filters"))

			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
			REP_LUE_Row_Filter.ValueMember = "Κωδ."
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

			' Columns exist only after PopulateColumns runs on the bound table, so the width and
			' visibility lines below must come after it. Index 1 makes typing search the filter
			' name.
			REP_LUE_Row_Filter.PopulateColumns()
			REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

			REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
			REP_LUE_Row_Filter.Columns("Filter").Visible = False

			' Clearing the selection fires EditValueChanged, which clears the active grid filter.
			' Every caller that wants a filter kept must select it again after this reload.
			LUE_Row_Filter.EditValue = Nothing
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' A key is looked up in the filters table, and the row's "Filter" text becomes the grid
	''' filter. For the "-1" row that text is empty, which removes the filter.
	''' </summary>
	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				GV_List.ActiveFilterString = Nothing
			Else
				Dim Selected_Filter As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
				GV_List.ActiveFilterString = Selected_Filter("Filter").ToString()
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Only a non-empty active filter can be saved. The name is cut to 50 characters, and the user,
	''' name and filter text are escaped with EscapeSTR before they are inserted.
	''' </summary>
	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
		Try
			If GV_List.ActiveFilterString.ToString() = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim TextEdit As New TextEdit()
			Dim InputBoxArgs As New XtraInputBoxArgs() With {
				.Caption = "Νέο Φίλτρο",
				.Prompt = "Όνομα Φίλτρου:",
				.Editor = TextEdit,
				.DefaultButtonIndex = 0
			}

			Dim Filter_Title As Object = XtraInputBox.Show(InputBoxArgs)
			If Filter_Title Is Nothing Then Exit Sub

			Filter_Title = Mod_Functions.String_Limit(Filter_Title.ToString(), 50)
			Mod_SQL_Functions.DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" + Mod_Functions.EscapeSTR(MainForm.Username) + "', 
'" + Name + "', 
'Filter', 
'" + Mod_Functions.EscapeSTR(Filter_Title.ToString()) + "', 
'" + Mod_Functions.EscapeSTR(GV_List.ActiveFilterString) + "')")

			' The reload clears the filter, so the new row is found with Newest_Filter_Row by its
			' title and selected. That selection applies the same filter again.
			Fr_Load_Row_Filters()
			Dim Selected_Filter As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Filter_Title)
			LUE_Row_Filter.EditValue = Selected_Filter("Κωδ.")
			XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Asks for confirmation with the filter's displayed name. After deleting, it clears the column
	''' filters and reloads the list, which leaves nothing selected.
	''' </summary>
	Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim Selected_Filter As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
			Dim Delete_Msg As String = Selected_Filter("Όνομα Φίλτρου").ToString()

			If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" + Delete_Msg + "] ?", "Μήνυμα Επιβεβαίωσης",
								   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
				Mod_SQL_Functions.DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" + LUE_Row_Filter.EditValue.ToString() + "'")
				GV_List.ClearColumnsFilter()
				Fr_Load_Row_Filters()
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Overwrites the stored text of the selected filter with the grid's current filter. The "-1"
	''' row is refused because it has no stored record.
	''' </summary>
	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString() = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim Filter_nr01 As String = LUE_Row_Filter.EditValue.ToString()
			Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" + Mod_Functions.EscapeSTR(GV_List.ActiveFilterString) + "' WHERE nr01 = '" + Filter_nr01 + "'")
			' The reload clears the selection and the grid filter. Reselecting by the saved key
			' reapplies the filter that was just stored.
			Fr_Load_Row_Filters()
			LUE_Row_Filter.EditValue = Filter_nr01
			XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." + ControlChars.NewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
#End Region


End Class
