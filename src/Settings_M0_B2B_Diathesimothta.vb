Imports DevExpress.XtraEditors

''' <summary>
''' The B2B availability settings, one row (nr01 = 1) of [DEM_DB].m0_b2b_diathesimothta: the
''' warehouses ([PEG_DB].i16 codes as "01, 03") whose stock counts for the availability the B2B shows,
''' and the least stock there for an item to show as available.
''' </summary>
Public Class Settings_M0_B2B_Diathesimothta

    ''' <summary>
    ''' Holds the warehouse lookup and the settings row. Each table is removed before it is added
    ''' again, because adding a second table with the same name throws.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    Private Sub Settings_M0_B2B_Diathesimothta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Αποθήκες
            If TMP_DataSet.Tables.Contains("Apothikes") Then TMP_DataSet.Tables.Remove("Apothikes")
            ' Warehouse list from i16: the code is the check value and the name is the display
            ' text, ordered by code.
            TMP_DataSet.Tables.Add(RETURN_TABLE("SELECT
                    p00     AS `Κωδικός`,
                    p01     AS `Αποθήκη`
                FROM [PEG_DB].i16
                ORDER BY p00", "Apothikes"))

            CHK_COMBO_Apothikes.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            CHK_COMBO_Apothikes.Properties.DisplayMember = "Αποθήκη"
            CHK_COMBO_Apothikes.Properties.ValueMember = "Κωδικός"
            CHK_COMBO_Apothikes.Properties.DataSource = TMP_DataSet.Tables("Apothikes")
            ' GetItems builds the checked items from the data source, so it runs after DataSource
            ' is set and before SetEditValue below checks any of them.
            CHK_COMBO_Apothikes.Properties.GetItems()

            'Ρυθμίσεις
            If TMP_DataSet.Tables.Contains("Settings") Then TMP_DataSet.Tables.Remove("Settings")
            TMP_DataSet.Tables.Add(RETURN_TABLE("SELECT apothikes, elaxisto_ypoloipo FROM [DEM_DB].m0_b2b_diathesimothta WHERE nr01 = 1", "Settings"))
            ' With no saved row the controls keep their designer defaults; the row is first
            ' created when OK is pressed.
            If TMP_DataSet.Tables("Settings").Rows.Count = 1 Then
                ' The stored string is comma-separated warehouse codes, so each code it holds
                ' becomes a checked item.
                CHK_COMBO_Apothikes.SetEditValue(TMP_DataSet.Tables("Settings").Rows(0)("apothikes").ToString)
                SPIN_Elaxisto_Ypoloipo.Value = CDec(TMP_DataSet.Tables("Settings").Rows(0)("elaxisto_ypoloipo"))
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M0_B2B_Diathesimothta_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' A Nothing EditValue becomes "", so an empty selection is stopped by the check below
            ' instead of being saved.
            Dim Apothikes As String = If(CHK_COMBO_Apothikes.EditValue, "").ToString
            If Apothikes = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει καμία αποθήκη.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The key nr01 = 1 keeps a single settings row. On the first insert @p2 to @p4 fill
            ' both the rem and remf date, time and user; later saves update only remdate, remtime
            ' and remuser, so the remf fields keep the first save's values, e.g. remfdate
            ' "2024-01-05" stays while remdate moves on.
            DATABASE_UPDATE_PARAMS("INSERT INTO [DEM_DB].m0_b2b_diathesimothta (
                    nr01, apothikes, elaxisto_ypoloipo,
                    remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (1, @p0, @p1, @p2, @p3, @p4, @p2, @p3, @p4)
                ON DUPLICATE KEY UPDATE apothikes = @p0, elaxisto_ypoloipo = @p1, remdate = @p2, remtime = @p3, remuser = @p4",
                Apothikes, SPIN_Elaxisto_Ypoloipo.Value, Date.Today.ToString("yyyy-MM-dd"), Date.Now.ToString("HH:mm:ss"), MainForm.Username)

            ' Reached only when the save did not throw; on an error the dialog stays open.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Settings_M0_B2B_Diathesimothta_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Αποδέσμευση Μνήμης: the next opening reads the settings again.
        Me.Dispose()
    End Sub

End Class
