' When the form loads, a default date range is filled in, the filters and main view are prepared,
' and then a refresh runs through the refresh button; any exception is shown in a message box
' instead of being rethrown.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors

Partial Public Class Fpa_Economics
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Events"

    Private Sub Ergazomenoi_Economics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Application.DoEvents()

            ' Defaults run first so that the filter setup, the view setup and the refresh all
            ' start with both dates filled.
            Call Fr_Load_Defaults()

            Call Fr_Load_Row_Filters()
            Call Fr_Arxikopoihsh_View_Main()

            ' PerformClick raises the button's Click event, so loading uses the same refresh path
            ' as a user click.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Ergazomenoi_Economics_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

#End Region

#Region "Footer Functions"

    ''' <summary>
    ''' Each date is set only when it is empty, so a value that is already set is kept; for current
    ''' year Y, the range is 1 January Y to 31 December Y.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try

            RibbonControl1.ShowToolbarCustomizeItem = False

            If DT_Date_Apo.EditValue Is Nothing Then
                DT_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            End If

            If DT_Date_Ews.EditValue Is Nothing Then
                DT_Date_Ews.EditValue = New Date(Date.Now.Year, 12, 31)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

#End Region

End Class
