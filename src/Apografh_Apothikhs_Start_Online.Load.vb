' Runs the form's startup sequence and loads the current user's stock-count settings into the
' option controls. Load calls the setup steps in a fixed order and finishes with a click on the
' refresh button. Fr_Load_Defaults sets up the image checkbox editor for the grid. It then reads
' the user's row from m0_apografh_settings into the shared TMP_DataSet and copies its values into
' the checkboxes, combos and text boxes.
Imports DevExpress.XtraEditors

Partial Public Class Apografh_Apothikhs_Start_Online
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Apografh_Apothikhs_Start_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoEvents first handles pending window messages so the form can paint before the
            ' slower loading steps run.
            Application.DoEvents()
            Fr_Load_Defaults()
            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()
            ' PerformClick runs the refresh button's Click handler as if the user clicked it,
            ' after all settings controls have been filled.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Apografh_Apothikhs_Start_Load)." & Environment.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            ' The Custom style makes the checkbox show the three images above for the checked,
            ' unchecked and grayed (indeterminate) states.
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)

            Dim SQL_String As String = "SELECT 
                    Search_Barcode,
                    Search_Code,
                    Search_ETC,
                    Auto_Crop,
                    Auto_Crop_Type,
                    Auto_Crop_Text,
                    Auto_Add,
                    Auto_Add_Type,
                    Auto_Add_Text,
                    Pos_Dekadika
                 FROM [DEM_DB].m0_apografh_settings
                 WHERE user = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(MainForm.Username) & "'"
            ' A DataSet cannot hold two tables with the same name, so any earlier copy is dropped
            ' before the fresh one is added.
            If TMP_DataSet.Tables.Contains("User_Settings") = True Then TMP_DataSet.Tables.Remove("User_Settings")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "User_Settings"))
            ' Settings are applied only when exactly one row matches, so a missing row or
            ' duplicate rows leave the designer defaults in place.
            If TMP_DataSet.Tables("User_Settings").Rows.Count = 1 Then
                ' Αν το -Flags- χρήστη δεν υπάρχει τότε πάρε τα προκαθορισμένα, αλλιώς πάρε όσα ψάχνεσαι να βρείς στο καινούργιο table 
                CHK_Search_Barcode.Checked = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Search_Barcode")
                ' The flag columns are assigned as Object through implicit conversion, so a NULL
                ' value throws and ends up in the Catch below.
                CHK_Search_Code.Checked = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Search_Code")
                CHK_Search_ETC.Checked = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Search_ETC")
                CHK_Crop_Remove.Checked = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Auto_Crop")
                ' ToString turns a NULL text column into an empty string instead of failing.
                COMBO_Crop_Remove.EditValue = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Auto_Crop_Type").ToString
                TXT_Crop_Remove.EditValue = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Auto_Crop_Text").ToString
                CHK_Crop_Add.Checked = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Auto_Add")
                COMBO_Crop_Add.EditValue = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Auto_Add_Type").ToString
                TXT_Crop_Add.EditValue = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Auto_Add_Text").ToString
                Chk_Allow_Decimal.Checked = TMP_DataSet.Tables("User_Settings").Rows(0).Item("Pos_Dekadika")
            End If
        Catch ex As Exception
            ' The error is shown and swallowed, so the Load sequence carries on with the next
            ' step.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & Environment.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
