' Runs the form's setup when it loads: two setup routines, then the refresh button, with any
' failure shown in a message box.
Imports System.Drawing.Printing
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Frames
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting

Partial Public Class Eidh_markup
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Eidh_markup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Fr_Load_Default()
            Fr_Grid_Arxikopoihsh()
            ' PerformClick raises BTN_Refresh's Click event, so the first refresh runs only after
            ' both setup calls have finished.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' The inner exception is appended in full through ToString, and afterwards the Load
            ' handler returns normally.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Kartela_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

End Class
