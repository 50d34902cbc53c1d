' Prepares the form when it opens: it sets up the controls, then refreshes the data once the form
' is shown. Load runs Fr_Load_Defaults, then Fr_Load_Row_Filters, then Fr_Arxikopoihsh_View_Main.
' Fr_Load_Defaults reads two lookup tables from [PEG_DB] into TMP_DataSet and binds them to
' checked combo repository items. It then preselects every entry in both combos. Shown follows
' Load and triggers the refresh button.
Imports System.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Spreadsheet

Partial Public Class Ypoloipa_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The three setup calls run in this order, and any exception that escapes them appears in a
    ''' message box naming this handler.
    ''' </summary>
    Private Sub Ypoloipa_Apothikwn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Application.DoEvents()
            Fr_Load_Defaults()
            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Ypoloipa_Apothikwn_Load)." & vbNewLine &
                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                       "Μήνυμα Σφάλματος",
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shown is raised after Load has finished, so the refresh click only runs once the combos and
    ''' view are prepared. PerformClick reuses the button's own handler.
    ''' </summary>
    Private Sub Ypoloipa_Apothikwn_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Application.DoEvents()
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Ypoloipa_Apothikwn_Shown)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1
            ' Adding the item to Grid_List.RepositoryItems makes it available to the grid's
            ' columns.
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)

            ' A date that is already set is kept, and only an empty one becomes now.
            If (DT_Hmeromhnia.EditValue Is Nothing) Then
                DT_Hmeromhnia.EditValue = Date.Now
            End If

            Dim strSQL As String = "SELECT
                    nr01 AS `ΜΚ`,
                    p00  AS `Κωδικός`,
                    p01  AS `Περιγραφή`
                FROM [PEG_DB].i16
                ORDER BY p01"

            ' DataTableCollection.Add throws if a table with the same name already exists, so the
            ' old table is removed first and this method can run again.
            If TMP_DataSet.Tables.Contains("Lista_Apothikwn") Then TMP_DataSet.Tables.Remove("Lista_Apothikwn")

            TMP_DataSet.Tables.Add(RETURN_TABLE(strSQL, "Lista_Apothikwn"))

            REP_Combo_Apothikes.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Combo_Apothikes.DisplayMember = "Περιγραφή"
            REP_Combo_Apothikes.ValueMember = "Κωδικός"
            REP_Combo_Apothikes.DataSource = TMP_DataSet.Tables("Lista_Apothikwn")
            REP_Combo_Apothikes.GetItems()

            ' GROUP_CONCAT joins all p00 codes with commas, and p00 is the ValueMember above. For
            ' example, codes A and B give "A,B", so every store starts checked.
            Combo_Apothikes.EditValue = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(p00) FROM [PEG_DB].i16")

            strSQL = "SELECT
                nr01    AS `Κωδικός`,
                p00     AS `Περιγραφή`
            FROM [PEG_DB].i21
            ORDER BY p00"

            If TMP_DataSet.Tables.Contains("Omades") Then TMP_DataSet.Tables.Remove("Omades")

            TMP_DataSet.Tables.Add(RETURN_TABLE(strSQL, "Omades"))

            REP_Combo_Omades.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Combo_Omades.DisplayMember = "Περιγραφή"
            REP_Combo_Omades.ValueMember = "Κωδικός"
            REP_Combo_Omades.DataSource = TMP_DataSet.Tables("Omades")
            REP_Combo_Omades.GetItems()

            ' This concatenates nr01, which is the column used as ValueMember here, so all groups
            ' start checked.
            Combo_Omades.EditValue = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(nr01) FROM [PEG_DB].i21")

            ' This runs after Combo_Omades has its value, so it sees the full group selection.
            Fr_Load_Ypoomades_After_Omades_Changed()

        Catch ex As Exception
            ' The error is only shown and not rethrown, so Load still goes on to the row filters.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbNewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
