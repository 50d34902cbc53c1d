' Runs the form's startup sequence on load: defaults, row filters and the main view are set up in
' order, then data is refreshed, and any exception is shown in an error dialog.
Imports System.Drawing.Drawing2D
Imports DevExpress.Charts.Native
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports MySql.Data.MySqlClient
Partial Public Class Tziros_Promhtheytwn
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Tziros_Promhtheytwn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Processes pending window messages before the setup work starts.
            System.Windows.Forms.Application.DoEvents()
            Fr_Load_Defaults()
            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()
            ' PerformClick reuses the refresh button's click handler, so the first load runs the
            ' same code as a manual refresh.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' Appends the inner exception's full text when there is one, and nothing otherwise.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Tziros_Pelatwn)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
