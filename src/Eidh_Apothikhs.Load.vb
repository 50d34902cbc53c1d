Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The Handles MyBase.Load clause, not the method name, makes this run when the form loads. The
    ''' error text below still shows the handler's former name, Kartela_Load.
    ''' </summary>
    Private Sub Eidh_Apothikhs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both setup steps share one Try. If the default load throws, the grid setup is skipped,
        ' and the form still opens after the message.
        Try
            Call Fr_Load_Default() 'Προεπιλεγμένη Φόρτωση Formς

            Fr_Grid_Arxikopoihsh() 'Ενεργοποίηση GridView

        Catch ex As Exception
            ' The inner exception is appended with its full ToString, stack trace included. When
            ' there is none, an empty string is used, so building the message never touches
            ' Nothing.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Kartela_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(IsNothing(ex.InnerException), "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) 'Eμφάνισε μήνυμα λάθους.

        End Try
    End Sub

End Class
