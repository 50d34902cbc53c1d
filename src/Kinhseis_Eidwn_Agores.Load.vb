' Sets up a form's filters and first data load. On load, Fr_Load_Defaults fills two checked lists
' from database lookup tables, checks every entry in each, and sets a default date range. The row
' filters and the main grid view are built after that. Once the form is shown, a programmatic
' refresh click loads the data. Lookup tables live in the shared TMP_DataSet under fixed names and
' are replaced on each call.
Imports System.Data.OleDb

Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting

Partial Public Class Kinhseis_Eidwn_Agores
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Controls"

#End Region

#Region "Private Variables"

#End Region

#Region "Form Events"

    Private Sub Kinhseis_Eidwn_Agores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Lets pending window messages run before the lookup queries block the UI thread.
            Application.DoEvents()
            Fr_Load_Defaults()
            ' Fr_Load_Row_Filters is also called at the end of Fr_Load_Defaults, so it runs twice
            ' during load.
            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Kinhseis_Eidwn_Agores_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Kinhseis_Eidwn_Agores_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Application.DoEvents()
            ' Reuses the refresh button's handler, so the first data load runs only after the form
            ' is visible.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Kinhseis_Eidwn_Agores_Shown)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Functions & Subs"

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox2

            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

            '______________ Categories_Suppliers ___________________
            Dim SQL_Statement As String

            ' The first SELECT adds one extra row with a literal code and the caption "[Χωρίς
            ' Κατηγορία]", so records without a category can still be chosen. UNION drops
            ' duplicate rows, and ORDER BY sorts this extra row among the real codes.
            SQL_Statement = "SELECT
									'\'\''					AS `Κωδικός`,
									'[Χωρίς Κατηγορία]' AS `Περιγραφή`
								UNION SELECT
									p01				AS `Κωδικός`,
									p02				AS `Περιγραφή`
								FROM [PEG_DB].a05
								ORDER BY `Κωδικός`"

            ' DataSet.Tables.Add throws when a table with the same name already exists, so any
            ' earlier copy is removed first.
            If TMP_DataSet.Tables.Contains("Kathgories_Promhtheytwn") Then TMP_DataSet.Tables.Remove("Kathgories_Promhtheytwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Kathgories_Promhtheytwn"))

            REP_CHK_Kathgories_Promhtheytwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Kathgories_Promhtheytwn.DisplayMember = "Περιγραφή"
            REP_CHK_Kathgories_Promhtheytwn.ValueMember = "Κωδικός"
            REP_CHK_Kathgories_Promhtheytwn.DataSource = TMP_DataSet.Tables("Kathgories_Promhtheytwn")

            ' Builds the Items collection from the DataSource, so the loop below has entries to
            ' check.
            REP_CHK_Kathgories_Promhtheytwn.GetItems()

            For i As Integer = 0 To REP_CHK_Kathgories_Promhtheytwn.Items.Count - 1
                REP_CHK_Kathgories_Promhtheytwn.Items(i).CheckState = CheckState.Checked
            Next i

            ' Copies the checked items into the editor, so the category filter starts with every
            ' entry selected.
            CHK_Kathgories_Promhtheytwn.EditValue = REP_CHK_Kathgories_Promhtheytwn.GetCheckedItems

            ' Refreshes the dependent combo after the category selection is set, since the refresh
            ' may depend on it.
            Fr_Combo_Promhtheytes_Refresh()

            '_______________________________________________________

            '______________ Item_Groups ___________________

            SQL_Statement = "SELECT
									'\'\''			AS `Κωδικός`,
									'[Χωρίς Ομάδα]' AS `Περιγραφή`
								UNION SELECT
									nr01			AS `Κωδικός`,
									p00				AS `Περιγραφή`
								FROM [PEG_DB].i21
								ORDER BY `Κωδικός`"

            ' Same replace-by-name step as the category table, for the item group lookup.
            If TMP_DataSet.Tables.Contains("Omades_Eidwn") Then TMP_DataSet.Tables.Remove("Omades_Eidwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Omades_Eidwn"))

            REP_CHK_Omades_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Omades_Eidwn.DisplayMember = "Περιγραφή"
            REP_CHK_Omades_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_Omades_Eidwn.DataSource = TMP_DataSet.Tables("Omades_Eidwn")

            REP_CHK_Omades_Eidwn.GetItems()

            For i As Integer = 0 To REP_CHK_Omades_Eidwn.Items.Count - 1

                REP_CHK_Omades_Eidwn.Items(i).CheckState = CheckState.Checked

            Next i

            ' Starts the group filter with every group selected, including the "[Χωρίς Ομάδα]"
            ' row.
            CHK_Omades_Eidwn.EditValue = REP_CHK_Omades_Eidwn.GetCheckedItems

            Fr_Combo_Ypoomades_Refresh()

            '_______________________________________________________

            'intialization for Date_Ews & Date_Apo
            If Combo_Date_Apo.EditValue Is Nothing Then
                ' Defaults the start date to January 1 of the current year; today is used as the
                ' end date, so the range covers the year to date. Values that are already set are
                ' kept.
                Combo_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            End If

            If Combo_Date_Ews.EditValue Is Nothing Then
                Combo_Date_Ews.EditValue = Date.Now
            End If

            'intialization for Filters
            Fr_Load_Row_Filters()

        Catch ex As Exception
            ' Any failure, such as a lookup query error, skips the remaining steps and shows the
            ' message, but the form still opens.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
