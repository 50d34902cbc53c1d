' Sets up an income and expenses form: on Load it applies default settings and then initializes
' two views, and on Shown it triggers the refresh button. Each handler catches its own exceptions
' and shows them in a Greek error message box instead of rethrowing them.
Imports DevExpress.XtraEditors

Partial Public Class Esoda_Eksoda
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fr_Load_Defaults runs before Fr_Arxikopoihsh_View_Main and Fr_Arxikopoihsh_View_Mhnes. An
    ''' exception from any of them skips the remaining calls.
    ''' </summary>
    Private Sub Esoda_Eksoda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Application.DoEvents()
            Fr_Load_Defaults()
            Fr_Arxikopoihsh_View_Main()
            Fr_Arxikopoihsh_View_Mhnes()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Esoda_Eksoda_Load)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub
    ''' <summary>
    ''' Shown fires after Load, so the refresh runs once the defaults and views are set up and the
    ''' form is on screen.
    ''' </summary>
    Private Sub Esoda_Eksoda_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Application.DoEvents()

            Me.BTN_Refresh.PerformClick()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Esoda_Eksoda_Shown)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub
    Private Sub Fr_Load_Defaults()
        Try
            Me.RibbonControl1.ShowToolbarCustomizeItem = False


            ' The splitter is placed at three quarters of the height, e.g. 401 gives CInt(1203 /
            ' 4) = CInt(300.75) = 301. Only Panel1 is visible afterwards, so this position takes
            ' effect when Panel2 is shown.
            Me.Split_All.SplitterPosition = CInt((Me.Split_All.Height * 3) / 4)
            Me.Split_All.PanelVisibility = SplitPanelVisibility.Panel1

            ' The dates are filled only when empty, so values set earlier are kept. The default
            ' range runs from 1 January of the current year to the current date and time.
            If Me.DT_Hm_Apo.EditValue Is Nothing Then
                Me.DT_Hm_Apo.EditValue = New Date(Now.Year, 1, 1)
            End If
            If Me.DT_Hm_Ews.EditValue Is Nothing Then
                Me.DT_Hm_Ews.EditValue = Now
            End If

            Me.REP_Combo.SelectAllItemCaption = "(Επιλογή Όλων)"
            ' The last three entries are CheckedListBoxItem objects whose first argument is the
            ' value and whose second is the displayed text. The EditValue string below therefore
            ' uses their longer values.
            Me.REP_Combo.Items.AddRange(New Object() _
                                       {"Έσοδα Κινήσεις",
                                        "Έσοδα Καθαρά",
                                        "Έσοδα Σύνολο",
                                        "Έσοδα Φ.Π.Α",
                                        "Έσοδα Τελικό Σύνολο",
                                        "Έξοδα Κινήσεις",
                                        "Έξοδα Καθαρά",
                                        "Έξοδα Σύνολο",
                                        "Έξοδα Φ.Π.Α",
                                        "Έξοδα Τελικό Σύνολο",
                                        "Κέρδος (Καθαρά)",
                                        "Κέρδος (Με ΦΠΑ)",
                                        New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Εισπράξεις (Πωλήσεις)", "Εισπράξεις"),
                                        New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Πληρωμές (Σύνολο)", "Πληρωμές"),
                                        New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ισοζύγιο", "Διαφορά")})


            ' The values in this string and the indices 4, 9, 12 and 13 must match the list
            ' above. Reordering the list checks the wrong series.
            Me.Combo_Chk_Edit.EditValue = "Έσοδα Τελικό Σύνολο, Έξοδα Τελικό Σύνολο, Εισπράξεις (Πωλήσεις), Πληρωμές (Σύνολο)"
            Me.REP_Combo.Items(4).CheckState = CheckState.Checked
            Me.REP_Combo.Items(9).CheckState = CheckState.Checked
            Me.REP_Combo.Items(12).CheckState = CheckState.Checked
            Me.REP_Combo.Items(13).CheckState = CheckState.Checked

        Catch ex As Exception
            ' The exception is caught here, so Load still goes on to the two view calls even if
            ' some defaults were not applied.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub
End Class
