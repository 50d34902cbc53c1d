' Runs the form's startup sequence on load: it lets pending window messages run, calls three setup
' routines in a fixed order, then triggers a refresh, and shows any exception in an error dialog.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors


Partial Public Class Tziros_Pelatwn
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub Tziros_Pelatwn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            System.Windows.Forms.Application.DoEvents()

            Fr_Load_Defaults()

            Fr_Load_Row_Filters()

            Fr_Arxikopoihsh_View_Main()

            ' PerformClick runs the button's Click handler, so the first load takes the same path
            ' as a user's refresh, after setup.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' Inner exception details are appended only when one exists.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Tziros_Pelatwn)." _
                            & ControlChars.NewLine _
                            & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
