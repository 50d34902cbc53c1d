' Runs the form's default setup on load and reports any exception from it in an error dialog
' instead of letting it propagate.
Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Eidh_Texn_Xar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Fr_Load_Default()
        Catch ex As Exception
            ' Appends the inner exception's full text only when one exists; otherwise an empty
            ' string is added.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Kartela_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
