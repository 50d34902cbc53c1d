' Prepares this form when it loads. The Load handler runs default setup, row filters and view
' initialisation in a fixed order, then clicks the refresh button so data loads into views that
' are already configured. Fr_Load_Defaults sets up the grid's shared editors. Each routine catches
' its own errors, closes any open wait form and reports the error in a message box.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class B2B_Incomming
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub B2B_Incomming_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Lets pending window messages, such as painting, be handled before the longer setup
            ' steps run.
            Application.DoEvents()

            '    'Αρχικοποίηση Παραμέτρων Οθόνης
            Call Fr_Load_Defaults()

            '    'Αρχικοποίηση Εργαλείων & Φίλτρων Οθόνης
            Call Fr_Load_Row_Filters()

            '    'Αρχικοποίηση VIEW ΚΕΦΑΛΙΔΩΝ
            Call Fr_Arxikopoihsh_View_Main()

            '    'Επαναφορά Ρυθμίσεων
            Call Fr_Arxikopoihsh_View_Eggrafes()
            Call Fr_Arxikopoihsh_View_Akoustika()
            Call Fr_Arxikopoihsh_View_Ekmageia()

            ' Runs last, so the refresh fills views whose settings are already in place.
            Call BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' A visible wait form is closed first so it does not stay open alongside the error
            ' dialog.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Doctors_List_Load)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Fr_Load_Defaults()
        Try

            RibbonControl1.ShowToolbarCustomizeItem = False

            ' Registering an editor in the grid's repository makes it available to the grid's
            ' columns.
            Grid_List.RepositoryItems.Add(Col_Grid_Memo)


            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            ' The grayed image shows the third, undetermined check state.
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
