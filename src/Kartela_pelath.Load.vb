' Sets up the customer card form. Loading fills the defaults and the customer lookup, prepares the
' main view, then clicks Refresh so the card shows data at once. Once the form is shown, the
' customer lookup gets the focus. Fr_Load_Defaults keeps any date range or lists set before
' loading and only fills them when empty.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Utils.Menu

Partial Public Class Kartela_pelath
	Inherits DevExpress.XtraEditors.XtraForm

	Private Sub Kartela_Pelath_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
		Try
			Application.DoEvents()

			Fr_Load_Defaults()
			Fr_Arxikopoihsh_View_Main()
			' Opened from the customer balances, the card shows the statement type chosen there.
			If Call_From_Ypoloipa_Typos_Analyshs <> "" Then RDG_Provolh.EditValue = Call_From_Ypoloipa_Typos_Analyshs

			' Must come after the defaults and the statement type are set, because the refresh
			' reads them.
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Kartela_Pelath_Load).
Σφάλμα: " & ex.Message & " " & If(Not (ex.InnerException) Is Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try


	End Sub

	Private Sub Kartela_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

		Combo_Epwnymia.Links(0).Focus()

	End Sub

	Private Sub Fr_Load_Defaults()
		Try

			RibbonControl1.ShowToolbarCustomizeItem = False

			' The lists are read from settings only while empty, so ones already filled are kept.
			If List_Apostoles_Euresh_Stoixeiwn_ERP.Count = 0 Then List_Apostoles_Euresh_Stoixeiwn_ERP = Mod_Check_Settings.Apostoles_Euresh_Stoixeiwn_ERP
			If List_Apostoles_Oikonomikh_Kartela_Pelath.Count = 0 Then List_Apostoles_Oikonomikh_Kartela_Pelath = Mod_Check_Settings.Apostoles_Oikonomikh_Kartela_Pelath

			' Dates already set are kept; otherwise the range runs from 1 January of the current
			' year to now.
			If Combo_Date_Apo.EditValue Is Nothing Then Combo_Date_Apo.EditValue = New DateTime(DateTime.Now.Year(), 1, 1)
			If Combo_Date_Ews.EditValue Is Nothing Then Combo_Date_Ews.EditValue = DateTime.Now

			' The display text is trimmed p19, then nr01 in parentheses, then p20 and p190 each
			' after " - " when not blank, e.g. "X (5) - Y". Rows are sorted by p0400 first, then
			' by name.
			Dim SQLString As String = "SELECT nr01 AS 'Κωδ.', IF(p0400=1, 'Όχι', 'Ναι') AS 'Ενεργός', CONCAT(TRIM(p19), ' (', nr01, ')', IF(TRIM(p20)<>'', CONCAT(' - ', TRIM(p20)), ''), IF(TRIM(p190)<>'', CONCAT(' - ', TRIM(p190)), '')) AS 'Επωνυμία'  FROM [PEG_DB].a01 ORDER BY p0400, TRIM(p19) ASC"

			' DataSet.Tables.Add throws on a duplicate name, so an earlier "Pelates" table is
			' dropped first.
			If TMP_DataSet.Tables.Contains("Pelates") Then
				TMP_DataSet.Tables.Remove("Pelates")
			End If

			TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SQLString, "Pelates"))

			REP_Combo_Epwnymia.DisplayMember = "Επωνυμία"
			REP_Combo_Epwnymia.ValueMember = "Κωδ."
			REP_Combo_Epwnymia.DataSource = TMP_DataSet.Tables("Pelates")

			REP_Combo_Epwnymia.PopulateColumns()

			' Typed search matches the third column, the combined display text.
			REP_Combo_Epwnymia.AutoSearchColumnIndex = 2

			REP_Combo_Epwnymia.PopupFormMinSize = New Size(600, 200)

			REP_Combo_Epwnymia.Columns("Κωδ.").Width = 10
			REP_Combo_Epwnymia.Columns("Ενεργός").Width = 10
			REP_Combo_Epwnymia.Columns("Επωνυμία").Width = 80

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults).
Σφάλμα: " & ex.Message & " " & If(Not (ex.InnerException) Is Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

End Class
