' Sets up the employee economics form when it loads. The load handler runs the default setup, the
' row filters and the main view setup, then triggers the refresh button, so the refresh runs after
' the date range defaults are set. The defaults step gives five text editors icons, registers them
' with the grid, puts the employee name in the form title and fills any empty date fields. Any
' exception in either step is shown in an error message box instead of being passed up.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraBars

Partial Public Class Ergazomenoi_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Ergazomenoi_Economics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Application.DoEvents()
            Call Fr_Load_Defaults()
            Call Fr_Load_Row_Filters()
            Call Fr_Arxikopoihsh_View_Main()
            ' PerformClick runs the refresh button's Click handler as if the user had clicked it.
            Call BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Ergazomenoi_Economics_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False
            TextEdit_Christmas.ContextImageOptions.Image = My.Resources.Christmas_16x16
            TextEdit_Pasxa.ContextImageOptions.Image = My.Resources.Egg_Pasxa_16x16
            TextEdit_Adeia.ContextImageOptions.Image = My.Resources.Summer_16x16
            Textedit_Bonus.ContextImageOptions.Image = My.Resources.suggestion_16x16
            Textedit_Plhrwmh.ContextImageOptions.Image = My.Resources.currency_16x16

            ' Adding the editors to the grid's repository lets grid columns use them as in-place
            ' editors.
            Grid_List.RepositoryItems.Add(TextEdit_Christmas)
            Grid_List.RepositoryItems.Add(TextEdit_Pasxa)
            Grid_List.RepositoryItems.Add(TextEdit_Adeia)
            Grid_List.RepositoryItems.Add(Textedit_Bonus)
            Grid_List.RepositoryItems.Add(Textedit_Plhrwmh)

            Text = "Οικονομική Καρτέλα Εργαζόμενου [" & Ergazomenos_Name & "]"
            ' Only empty dates are filled, so dates already set are kept. For example, the start
            ' becomes January 1 of the current year and the end becomes now.
            If DT_Date_Apo.EditValue Is Nothing Then DT_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            If DT_Date_Ews.EditValue Is Nothing Then DT_Date_Ews.EditValue = Date.Now
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
