Imports DevExpress.Data.Filtering
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.Utils.Filtering
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loading order: defaults, row filters, layout, then the refresh last, once those are set. An
    ''' exception in any step skips the remaining steps. The error is shown but not rethrown, so the
    ''' form still opens in a partly loaded state.
    ''' </summary>
    Private Sub Kartela_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoEvents lets pending window messages run first, so the form can paint before the
            ' loading steps below block the UI thread. Queued event handlers may also run here,
            ' before any defaults are loaded.
            Call Application.DoEvents()

            '  Defaults gia firma.
            Call Fr_Load_Defaults()

            '  Row Filters gia ola ta View ths forms.
            Call Fr_Load_Row_Filters()

            '  Arxikoipoihsh View Main -> Load Layout.
            Call Fr_Arxikopoihsh_View_Main()

            '  Ektelei to koumpi gia na ferei eggrafes
            Call BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' Only the outer message text is shown; the inner exception adds its full ToString,
            ' including its stack trace. It is left out when InnerException is Nothing.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Kartela_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
