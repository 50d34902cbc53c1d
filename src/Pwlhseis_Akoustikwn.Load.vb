' Sets up a form when it loads. The Load handler runs default setup, row filters and main view
' initialisation in that order, and shows any exception in a message box. Default setup configures
' an image checkbox for the grid and loads a category table into the shared TMP_DataSet. That
' table feeds a checked list with every item selected. It then refreshes the customer combo and
' fills any empty date bounds.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars

Imports DevExpress.XtraCharts
Imports DevExpress.Office.Utils
Imports System.ComponentModel.DataAnnotations

Partial Public Class Pwlhseis_Akoustikwn
    Inherits DevExpress.XtraEditors.XtraForm

    'Start Events

    Private Sub Pwlhseis_Akoustikwn_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try

            ' Processes pending window messages before the setup work starts.
            Application.DoEvents()

            Fr_Load_Defaults()

            Fr_Load_Row_Filters()

            Fr_Arxikopoihsh_View_Main()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Kartela_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fr_Load_Defaults()

        ' Errors here are reported inside this method, so the Load handler still goes on to the
        ' filter and view steps.
        Try

            RibbonControl1.ShowToolbarCustomizeItem = False        'Απαγορεύει τον χρήστη να δει το στοιχείο της Προσαρμογής πάνω στο Ribbon.

            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

            ' The UNION adds a synthetic "[Χωρίς Κατηγορία]" row to the rows of a03, and
            ' everything is sorted by code.
            Dim Sql_Command As String = "SELECT
					'\'\''				AS `Κωδικός`,
					'[Χωρίς Κατηγορία]' AS `Περιγραφή`
				UNION SELECT
					p01					AS `Κωδικός`,
					p02					AS `Περιγραφή`
				FROM [PEG_DB].a03
				ORDER BY `Κωδικός`"

            ' The old table is dropped first because adding a second table with the same name to a
            ' DataSet throws.
            If TMP_DataSet.Tables.Contains("Kathgories_Pelatwn") = True Then TMP_DataSet.Tables.Remove("Kathgories_Pelatwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql_Command, "Kathgories_Pelatwn"))

            With REP_CHK_Kathgories_Pelatwn
                .SelectAllItemCaption = "(Επιλογή Όλων)"
                .DisplayMember = "Περιγραφή"
                .ValueMember = "Κωδικός"
                .DataSource = TMP_DataSet.Tables("Kathgories_Pelatwn")
                ' The items are built from the data source so the loop below can check each one.
                .GetItems()
                ' Every category starts checked, and the editor's value is set to the full checked
                ' set.
                For Month_Value As Integer = 0 To REP_CHK_Kathgories_Pelatwn.Items.Count - 1
                    .Items(Month_Value).CheckState = CheckState.Checked
                Next
                CHK_Kathgories_Pelatwn.EditValue = .GetCheckedItems
            End With

            Fr_Combo_Pelates_Refresh()

            ' Each bound is set only when empty, so an existing value is kept. This gives a
            ' default range from 1 January of the current year to now.
            If Combo_Date_Apo.EditValue Is Nothing Then Combo_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            If Combo_Date_Ews.EditValue Is Nothing Then Combo_Date_Ews.EditValue = Date.Now

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Class
