' Handles the form's refresh toolbar button: it shows a wait form, calls Fr_Arxikopoihsh_View_Main
' and then Fr_Run_Refresh_Query, and reports any exception in a message box.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports System.IO.File
Imports Microsoft.Win32.TaskScheduler
Imports System.Net.Mail
Imports System.Management
Imports System.Math
Imports System.Net.FtpClient
Imports DevExpress.XtraSpreadsheet
Imports DevExpress.Mvvm.Native
Imports DevExpress.XtraBars

Partial Public Class Statistiko_Pelatwn_Akoustikwn_ana_etos
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' The visibility check means an already open wait form is reused and only gets its
            ' description replaced.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            Me.SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Call Fr_Arxikopoihsh_View_Main()
            Call Fr_Run_Refresh_Query()

        Catch ex As Exception
            ' When there is no inner exception, the null-conditional operator yields Nothing, so
            ' only the main message is shown.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf & "Σφάλμα: " + ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs in Finally, so the wait form closes both after success and after an error.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
End Class
