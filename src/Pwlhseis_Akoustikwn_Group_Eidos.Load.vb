' Prepares a report form when it loads: the Load handler runs the default setup, then the row
' filters, then two view initialisers, in that order, and shows any failure in a message box. The
' default setup configures a three-image grid checkbox, reloads the customer category list with an
' extra uncategorised entry, checks every category, refreshes the customer combo and fills empty
' date limits.
Partial Public Class Pwlhseis_Akoustikwn_Group_Eidos
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Pwlhseis_Akoustikwn_Group_Eidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Processes pending window messages before the slower setup starts.
            Windows.Forms.Application.DoEvents()
            Fr_Load_Defaults()
            Fr_Load_Row_Filters()

            Fr_Arxikopoihsh_View_Main()
            Fr_Arxikopoihsh_View_Analysh_Ana_Pelath()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Pwlhseis_Akoustikwn_Group_Eidos_Load)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False
            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

            ' The first SELECT adds a fixed entry so customers without a category can be chosen
            ' too; UNION also drops duplicate rows.
            Dim sql As String = "SELECT
					'\'\''				AS `Κωδικός`,
					'[Χωρίς Κατηγορία]' AS `Περιγραφή`
				UNION SELECT
					p01					AS `Κωδικός`,
					p02					AS `Περιγραφή`
				FROM [PEG_DB].a03
				ORDER BY `Κωδικός`"

            ' DataSet.Tables.Add throws on a duplicate table name, so any earlier copy is removed
            ' first and the method can run again.
            If TMP_DataSet.Tables.Contains("Kathgories_Pelatwn") Then
                TMP_DataSet.Tables.Remove("Kathgories_Pelatwn")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(sql, "Kathgories_Pelatwn"))

            REP_CHK_Kathgories_Pelatwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Kathgories_Pelatwn.DisplayMember = "Περιγραφή"
            REP_CHK_Kathgories_Pelatwn.ValueMember = "Κωδικός"
            REP_CHK_Kathgories_Pelatwn.DataSource = TMP_DataSet.Tables("Kathgories_Pelatwn")
            ' GetItems fills Items from the bound table, so the loop below has entries to check.
            REP_CHK_Kathgories_Pelatwn.GetItems()
            For i As Integer = 0 To REP_CHK_Kathgories_Pelatwn.Items.Count - 1
                REP_CHK_Kathgories_Pelatwn.Items(i).CheckState = CheckState.Checked
            Next
            CHK_Kathgories_Pelatwn.EditValue = REP_CHK_Kathgories_Pelatwn.GetCheckedItems()
            ' Runs only after the editor holds every category as checked.
            Fr_Combo_Pelates_Refresh()

            ' Fills only empty dates, so the range defaults to 1 January of the current year
            ' through the current moment.
            If Combo_Date_Apo.EditValue Is Nothing Then Combo_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            If Combo_Date_Ews.EditValue Is Nothing Then Combo_Date_Ews.EditValue = Date.Now
        Catch ex As Exception
            ' The inner exception's full text is appended when one exists.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
