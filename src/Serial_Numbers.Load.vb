' Prepares the serial numbers form in two stages: Load sets up editors, filters and the main view,
' then Shown clicks the refresh button to fill it once the window is visible. The defaults step
' fills TMP_DataSet with the warehouse and group tables, binds them to checked combo editors and
' starts every item checked. Each step catches and shows its own errors, so a failure inside
' Fr_Load_Defaults does not stop the later Load steps.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class Serial_Numbers
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary> Ενεργειες κατα το Load της φορμας. </summary>
    Private Sub Serial_Numbers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Handles pending window messages before the setup work starts.
            Application.DoEvents()

            ' Αρχικοιποίηση απαραίτητων αντικειμένων της φόρμας
            Fr_Load_Defaults()
            ' The order matters: defaults first, then row filters, then the main view setup.
            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Serial_Numbers_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary> Ενεργειες κατα το τελος του Load της φορμας. </summary>
    Private Sub Serial_Numbers_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Application.DoEvents()

            ' PErform Click BTN_Refresh
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Serial_Numbers_Shown)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary> Φορτώνει τα αρχικα δεδομένα της φορμας και τις αρχικες τιμές των αντικειμένων. </summary>
    Private Sub Fr_Load_Defaults()
        Try

            ' Control Listing Inner Objects
            RibbonControl1.ShowToolbarCustomizeItem = False

            ' These images are used only because the Style is set to Custom below.
            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom
            ' Registers the editor with the grid so that grid columns can use it as their in-place
            ' editor.
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

            Dim sql As String = "SELECT
                    nr01 AS `ΜΚ`,
                    p00  AS `Κωδικός`,
                    p01  AS `Περιγραφή`
                FROM [PEG_DB].i16
                ORDER BY p01"
            ' DataTableCollection.Add throws on a duplicate table name, so any older copy is
            ' removed first.
            If TMP_DataSet.Tables.Contains("Lista_Apothikwn") Then TMP_DataSet.Tables.Remove("Lista_Apothikwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(sql, "Lista_Apothikwn"))
            REP_Combo_Apothikes.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Combo_Apothikes.DisplayMember = "Περιγραφή"
            REP_Combo_Apothikes.ValueMember = "Κωδικός"
            REP_Combo_Apothikes.DataSource = TMP_DataSet.Tables("Lista_Apothikwn")
            REP_Combo_Apothikes.GetItems()
            ' GROUP_CONCAT joins all p00 codes with commas (for example "A1,B2"), so every
            ' warehouse starts checked. These are the same codes as the combo's ValueMember.
            Combo_Apothikes.EditValue = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(p00) FROM [PEG_DB].i16")


            sql = "SELECT
                nr01    AS `Κωδικός`,
                p00     AS `Περιγραφή`
            FROM [PEG_DB].i21
            ORDER BY p00"
            If TMP_DataSet.Tables.Contains("Omades") Then TMP_DataSet.Tables.Remove("Omades")
            TMP_DataSet.Tables.Add(RETURN_TABLE(sql, "Omades"))
            REP_Combo_Omades.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Combo_Omades.DisplayMember = "Περιγραφή"
            REP_Combo_Omades.ValueMember = "Κωδικός"
            REP_Combo_Omades.DataSource = TMP_DataSet.Tables("Omades")
            REP_Combo_Omades.GetItems()
            ' Uses nr01, which matches ValueMember, so all groups start checked.
            Combo_Omades.EditValue = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(nr01) FROM [PEG_DB].i21")

            ' Ενημέρωση Listing Υποομάδες In Case Omades have been Selected Before
            Fr_Load_Ypoomades_After_Omades_Changed()


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
