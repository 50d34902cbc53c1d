' Prepares the form when it opens. Load runs three setup steps in order: defaults, row filters,
' then main view initialisation. Shown then clicks the refresh button once the form is on screen.
' The defaults step loads a checked list from a database query into the shared TMP_DataSet table
' "Yphresies", with every item checked. Each handler catches any exception and shows it in a
' message box instead of letting it escape.
Imports DevExpress.XtraBars

Partial Public Class Yphresies_Kerdos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Events Handles"
    ''' <summary>
    ''' If one step throws, the steps after it are skipped, but the form still opens.
    ''' </summary>
    Private Sub Yphresies_Kerdos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Fr_Load_Defaults()
            Call Fr_Load_Row_Filters()
            Call Fr_Arxikopoihsh_View_Main()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Yphresies_Kerdos_Load)." &
                                                       vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                                       "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Yphresies_Kerdos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Processes pending window messages so the form finishes drawing before the refresh
            ' starts.
            Call Application.DoEvents()

            BTN_Refresh.PerformClick()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Yphresies_Kerdos_Shown)." &
                                                       vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                                       "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            ' Every row starts with Check_State 'T', so all items begin checked. LPAD pads nr01 to
            ' five digits: 42 becomes 00042 and is shown as "(00042) " followed by the
            ' description.
            Dim Str_SQL_Yphresies As String =
                        "SELECT
					'T'										        AS `Check_State`,
					LPAD(nr01, 5, 0)							    AS `Κωδικός`,
					CONCAT('(', LPAD(nr01, 5, 0), ') ', perigrafh)  AS `Περιγραφή Με Κωδικό`,
					perigrafh										AS `Περιγραφή`
				FROM [DEM_DB].m0_syndromes_yphresies
				ORDER BY `Περιγραφή`"

            ' Drops any earlier copy first, because Tables.Add throws on a duplicate table name
            ' when this runs again.
            If TMP_DataSet.Tables.Contains("Yphresies") Then
                TMP_DataSet.Tables.Remove("Yphresies")
            End If

            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Str_SQL_Yphresies, "Yphresies"))

            CHK_LB_Yphresies.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Yphresies.ValueMember = "Κωδικός"
            CHK_LB_Yphresies.CheckMember = "Check_State"
            CHK_LB_Yphresies.DataSource = TMP_DataSet.Tables("Yphresies")

            ' Runs after binding, so it sees the freshly loaded, fully checked list.
            Call Get_Checked_Yphresies()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." &
                                                       vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                                       "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
        End Try
    End Sub

End Class
