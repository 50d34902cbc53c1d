' Refreshes the list from a toolbar button by running Fr_Run_Refresh_Query behind a wait form,
' reporting any exception in a message box.
Imports DevExpress.XtraEditors
Partial Public Class Esoda_Eksoda
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' The check avoids opening a second wait form when one is already showing.
            If (SplashScreenManager1.IsSplashFormVisible = False) Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Fr_Run_Refresh_Query()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' Finally runs even after the Exit Sub in Catch, so the wait form closes on both
            ' success and error.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

End Class
