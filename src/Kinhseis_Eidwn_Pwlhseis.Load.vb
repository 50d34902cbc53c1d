' Sets up a sales-movements form for items: loading fills filter lookups and defaults, and showing
' the form runs the first data refresh. Fr_Load_Defaults reads customer categories and item groups
' into TMP_DataSet, binds each to a checked-combo repository with every item selected, then
' refreshes the dependent combos. The date range defaults to the current year so far.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports MySql.Data.MySqlClient

Partial Public Class Kinhseis_Eidwn_Pwlhseis
	Inherits DevExpress.XtraEditors.XtraForm


	Private Sub Kinhseis_Eidwn_Pwlhseis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Try
			Application.DoEvents()

			' Defaults run first so the row filters and main view are set up after the lookup
			' tables and combo selections exist.
			Fr_Load_Defaults()
			Fr_Load_Row_Filters()
			Fr_Arxikopoihsh_View_Main()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Kinhseis_Eidwn_Pwlhseis_Load)." + vbNewLine +
									"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub Kinhseis_Eidwn_Pwlhseis_Shown(sender As Object, e As EventArgs) Handles Me.Shown
		Try
			' Lets pending window messages run so the form is drawn before the refresh starts.
			Application.DoEvents()

			' Refreshes through the button's click handler, so the first load and a manual refresh
			' take the same path.
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Kinhseis_Eidwn_Pwlhseis_Shown)." + vbNewLine +
								"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub


	Private Sub Fr_Load_Defaults()
		Try
			RibbonControl1.ShowToolbarCustomizeItem = False

			'CheckBoxes Grid:
			Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
			' Separate images for the checked, unchecked and grayed states, so grid cells can show
			' all three states of the value.
			Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
			Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
			Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1
			' Adding the editor to the grid's repository makes it usable by the grid's columns.
			Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

			'---------------------------------------------------------------------------------------------------------------------------------------
			'Κατηγορίες Πελατών:
			Dim tmpSQLstring As String = "SELECT
					'\'\''				AS `Κωδικός`,
					'[Χωρίς Κατηγορία]' AS `Περιγραφή`
				UNION SELECT
					p01					AS `Κωδικός`,
					p02					AS `Περιγραφή`
				FROM [PEG_DB].a03
				ORDER BY `Κωδικός`"
			' DataSet.Tables.Add throws on a duplicate table name, so any earlier copy is dropped
			' first and this method can run more than once.
			If TMP_DataSet.Tables.Contains("Kathgories_Pelatwn") Then
				TMP_DataSet.Tables.Remove("Kathgories_Pelatwn")
			End If
			' The UNION adds a "no category" row ahead of the real categories, so it can be chosen
			' in the filter like any other.
			TMP_DataSet.Tables.Add(RETURN_TABLE(tmpSQLstring, "Kathgories_Pelatwn"))

			REP_CHK_Kathgories_Pelatwn.SelectAllItemCaption = "(Επιλογή Όλων)"
			REP_CHK_Kathgories_Pelatwn.DisplayMember = "Περιγραφή"
			REP_CHK_Kathgories_Pelatwn.ValueMember = "Κωδικός"
			REP_CHK_Kathgories_Pelatwn.DataSource = TMP_DataSet.Tables("Kathgories_Pelatwn")

			' Every loaded item is then checked, so the filter starts out covering all categories.
			REP_CHK_Kathgories_Pelatwn.GetItems()
			For i As Integer = 0 To REP_CHK_Kathgories_Pelatwn.Items.Count - 1
				REP_CHK_Kathgories_Pelatwn.Items.Item(i).CheckState = CheckState.Checked
			Next
			CHK_Kathgories_Pelatwn.EditValue = REP_CHK_Kathgories_Pelatwn.GetCheckedItems

			' Runs only after the category selection is set.
			Fr_Combo_Pelates_Refresh()

			'---------------------------------------------------------------------------------------------------------------------------------------
			'Ομάδες Ειδών:
			tmpSQLstring = "SELECT
					'\'\''			AS `Κωδικός`,
					'[Χωρίς Ομάδα]' AS `Περιγραφή`
				UNION SELECT
					nr01			AS `Κωδικός`,
					p00				AS `Περιγραφή`
				FROM [PEG_DB].i21
				ORDER BY `Κωδικός`"
			' Same reload pattern as the categories, for the item groups with their "no group"
			' row.
			If TMP_DataSet.Tables.Contains("Omades_Eidwn") Then
				TMP_DataSet.Tables.Remove("Omades_Eidwn")
			End If
			TMP_DataSet.Tables.Add(RETURN_TABLE(tmpSQLstring, "Omades_Eidwn"))

			REP_CHK_Omades_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
			REP_CHK_Omades_Eidwn.DisplayMember = "Περιγραφή"
			REP_CHK_Omades_Eidwn.ValueMember = "Κωδικός"
			REP_CHK_Omades_Eidwn.DataSource = TMP_DataSet.Tables("Omades_Eidwn")

			REP_CHK_Omades_Eidwn.GetItems()
			For i As Integer = 0 To REP_CHK_Omades_Eidwn.Items.Count - 1
				REP_CHK_Omades_Eidwn.Items.Item(i).CheckState = CheckState.Checked
			Next
			CHK_Omades_Eidwn.EditValue = REP_CHK_Omades_Eidwn.GetCheckedItems

			' Runs only after the group selection is set.
			Fr_Combo_Ypoomades_Refresh()

			'---------------------------------------------------------------------------------------------------------------------------------------
			'Dates:
			If Combo_Date_Apo.EditValue Is Nothing Then
				' Filled only when empty, so existing dates are kept; in year Y the range runs
				' from 1 January of Y to the current moment.
				Combo_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
			End If
			If Combo_Date_Ews.EditValue Is Nothing Then
				Combo_Date_Ews.EditValue = Date.Now
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." + vbNewLine +
									"Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

End Class
