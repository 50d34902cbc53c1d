' Prepares the report form when it loads. It fills a multi-select from table t07, checks every
' code, sets a default date range, sets up filters and the main grid, then runs a refresh.
' Failures show an error box rather than escaping the Load event.
Imports DevExpress.XtraEditors

Partial Public Class Doctors_Report
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Refresh runs last, through the button's Click handler, so it sees the defaults set by the
    ''' earlier steps.
    ''' </summary>
    Private Sub Doctors_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Fr_Load_Defaults()
            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Serial_Numbers_Load)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fr_Load_Defaults()

        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            Dim SQL_String As String = "SELECT
                    nr01                        AS `ΜΚ`,
                    p01                         AS `Κωδικός`,
                    CONCAT(p02, ' ', tit_line1) AS `Περιγραφή`
                FROM [PEG_DB].t07
                ORDER BY p01"
            ' The table is dropped before adding it again, because the DataSet rejects a second
            ' table with the same name.
            If TMP_DataSet.Tables.Contains("Lista_Katasthmatwn") Then TMP_DataSet.Tables.Remove("Lista_Katasthmatwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Lista_Katasthmatwn"))

            REP_Combo_Katasthmata.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Combo_Katasthmata.DisplayMember = "Περιγραφή"
            ' The combo shows the joined description but stores p01 codes, so its EditValue is a
            ' list of codes.
            REP_Combo_Katasthmata.ValueMember = "Κωδικός"
            REP_Combo_Katasthmata.DataSource = TMP_DataSet.Tables("Lista_Katasthmatwn")
            REP_Combo_Katasthmata.GetItems()

            ' GROUP_CONCAT joins every p01 with commas, so all items start checked.
            Combo_Katasthmata.EditValue = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(p01) FROM [PEG_DB].t07")

            Fr_Load_Episthmones_After_Katasthma_Changed()

            ' Only empty editors get defaults: the start of the current year through now.
            If DT_Hm_Apo.EditValue Is Nothing Then
                DT_Hm_Apo.EditValue = New DateTime(Date.Now.Year, 1, 1)
            End If

            If DT_Hm_Ews.EditValue Is Nothing Then
                DT_Hm_Ews.EditValue = Date.Now
            End If
        Catch ex As Exception

            ' The error is shown and not rethrown, so the Load handler still goes on to its
            ' remaining steps.
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)

        End Try

    End Sub

End Class
