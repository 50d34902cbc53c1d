' Loads the form by calling Fr_Load_Defaults, Fr_Load_Row_Filters and Fr_Arxikopoihsh_View_Main in
' turn, then clicking BTN_Refresh so the refresh runs with those settings in place. Each step
' reports an exception in a Greek-language message box instead of rethrowing it.
Imports DevExpress.XtraEditors

Partial Public Class Tameia_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Tameia_Economics_Economics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Application.DoEvents()
            Call Fr_Load_Defaults()
            Call Fr_Load_Row_Filters()
            Call Fr_Arxikopoihsh_View_Main()
            ' PerformClick runs the button's Click handler synchronously, so the refresh logic is
            ' reused rather than repeated here.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' Shows the inner exception's full ToString text, including its stack trace, after the
            ' outer message.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Tameia_Economics_Economics_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing,
                                                      ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        '------------------------------------------------------------------------------------------------------- Παραμετροποιήσεις Εμφάνισης
        Try
            '------------------------------------------------------------------------------- Εμφάνιση Ribbon
            RibbonControl1.ShowToolbarCustomizeItem = False
            '------------------------------------------------------------------------------- Εμφάνιση Ημερομηνια
            If DT_Date_Apo.EditValue Is Nothing Then DT_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            ' Only empty editors are filled, so dates already set are kept; in year Y the range
            ' becomes 1 January to 31 December of Y.
            If DT_Date_Ews.EditValue Is Nothing Then DT_Date_Ews.EditValue = New Date(Date.Now.Year, 12, 31)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing,
                                                      ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
