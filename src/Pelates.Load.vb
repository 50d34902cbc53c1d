Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on the form's Load event. Any exception from either step is caught here, so the form
    ''' still opens and only the message is shown.
    ''' </summary>
    Private Sub Pelates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Runs first. If it throws, the main view is never built.
            Fr_Load_Default()
            ' Runs only after the defaults step has finished without an exception.
            Fr_Arxikopoihsh_View_Main()

        Catch ex As Exception
            ' The name in brackets lets the message be traced back here. The inner
            ' exception is added with ToString, which includes its type and stack trace. Without
            ' an inner exception, an empty string is added.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Kartela_Load)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
