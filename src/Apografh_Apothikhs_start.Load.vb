' Prepares the inventory-count form on load: the Load handler applies defaults, row filters and
' main-view setup in that order, then runs the refresh button so data are fetched only after the
' form is configured. Fr_Load_Defaults sets up the grid's image checkbox editor and switches to
' view-only if the current list has finished items. It then copies the user's saved search,
' crop/add and quantity options into the form's controls.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient

Partial Public Class Apografh_Apothikhs_start
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Events"
    Private Sub Apografh_Apothikhs_Start_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' DoEvents lets pending window messages such as the first paint be handled before the
            ' setup begins.
            System.Windows.Forms.Application.DoEvents()

            Fr_Load_Defaults()
            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()

            ' PerformClick runs the refresh button's Click handler and reuses its loading logic.
            ' It comes last because it relies on the defaults, filters and view set up above.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' Exceptions that escape the setup calls or the refresh land here. The message shows
            ' the method name, the exception message and, if present, the inner exception text.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Apografh_Apothikhs_Start_Load)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region "Form Functions"
    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CheckBoxStyle.SvgToggle1
            ' Adding the item to the grid control's repository lets Grid_List's view columns use
            ' it as their in-place editor.
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)

            ' One Finished item is enough to lock the list. A Nothing Apografh_ID becomes an empty
            ' string, so the query counts rows for list_id = '' instead of failing.
            If CInt(RETURN_SINGLE_VALUE("SELECT COUNT(*) FROM [DEM_DB].m0_apografh_eidh WHERE Finished = True AND list_id = '" & MySqlHelper.EscapeString(If(Apografh_ID, "")) & "'")) > 0 Then
                ' Only_View is never reset to False in this method, so an unlocked list keeps
                ' whatever value it already had.
                Only_View = True
                BTN_Eidos_Search.Enabled = False
                BTN_Apografh_Eidous.Enabled = False
                BTN_Delete_Posothtes_Eidwn.Enabled = False
                BTN_Delete_Eidh.Enabled = False

                DevExpress.XtraEditors.XtraMessageBox.Show("Η λίστα περιέχει είδη για τα οποία έχουν αποθηκευτεί κινήσεις στο ERP. Η τροποποίηση της λίστας δεν επιτρέπεται.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Dim SQLQuery As String = "SELECT 
                    Search_SN,
                    Search_Barcode,
                    Search_Code,
                    Search_ETC,
                    i00_apografh_on,
                    Auto_Crop,
                    Auto_Crop_Type,
                    Auto_Crop_Text,
                    Auto_Add,
                    Auto_Add_Type,
                    Auto_Add_Text,
                    Pos_1,
                    Pos_Dekadika,
                    Pos_Arnhtika
                 FROM [DEM_DB].m0_apografh_settings
                 WHERE user = '" & MySqlHelper.EscapeString(If(MainForm.Username, "")) & "'"

            ' Removing the old table first keeps Tables.Add from throwing a duplicate-name
            ' exception when this method runs again on the same TMP_DataSet.
            If TMP_DataSet.Tables.Contains("User_Settings") Then TMP_DataSet.Tables.Remove("User_Settings")

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQLQuery, "User_Settings"))

            ' Settings are applied only when exactly one row matches the user. With zero or
            ' several rows, the controls keep their designer values.
            If TMP_DataSet.Tables("User_Settings").Rows.Count = 1 Then
                CHK_Search_SN.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("Search_SN"), Boolean)
                CHK_Search_Barcode.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("Search_Barcode"), Boolean)
                CHK_Search_Code.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("Search_Code"), Boolean)
                CHK_Search_ETC.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("Search_ETC"), Boolean)
                CHK_Search_Mh_Apografomena.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("i00_apografh_on"), Boolean)

                CHK_Crop_Remove.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("Auto_Crop"), Boolean)
                COMBO_Crop_Remove.EditValue = TMP_DataSet.Tables("User_Settings").Rows(0)("Auto_Crop_Type").ToString
                TXT_Crop_Remove.EditValue = TMP_DataSet.Tables("User_Settings").Rows(0)("Auto_Crop_Text").ToString

                CHK_Crop_Add.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("Auto_Add"), Boolean)
                COMBO_Crop_Add.EditValue = TMP_DataSet.Tables("User_Settings").Rows(0)("Auto_Add_Type").ToString
                TXT_Crop_Add.EditValue = TMP_DataSet.Tables("User_Settings").Rows(0)("Auto_Add_Text").ToString

                CHK_Auto_Add_One.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("Pos_1"), Boolean)
                Chk_Allow_Decimal.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("Pos_Dekadika"), Boolean)
                Chk_Allow_Negative.Checked = CType(TMP_DataSet.Tables("User_Settings").Rows(0)("Pos_Arnhtika"), Boolean)
            End If

            ' This runs after the saved settings, so when Parakolouthei_SN is False, serial-number
            ' search is forced off and locked even if the user saved it on.
            If Apografh_Apothikhs.Parakolouthei_SN = False Then
                CHK_Search_SN.Checked = False
                CHK_Search_SN.Enabled = False
            End If
        Catch ex As Exception
            ' The error is shown and swallowed, so the Load handler still runs the row filters and
            ' refresh after a partial failure here.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
                                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
End Class
