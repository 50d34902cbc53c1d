Imports DevExpress.XtraEditors

''' <summary>
''' The general B2B settings in [DEM_DB].m1_b2b_settings:
''' row 1: id1 = the item subgroups that are hearing aids (i22 codes as "3, 12"), id2 = their item
''' group (i21), read by Settings_M1_Akoustika_Typoi_Parts_Add_Edit;
''' rows 2, 3 and 4: the technical characteristic (id1, i53) and its values (id2, i60 codes as
''' "5, 7") that mark a hearing aid as RIC, Custom or BTE, read by Settings_M1_Akoustika_Typoi_Parts
''' and its Add_Edit. The parts rows (14 and on) are edited in Settings_M1_Ekmageia_Parts_Edit.
''' </summary>
Public Class Settings_M1_B2B_Settings

    Private ReadOnly TMP_DataSet As New DataSet

    Private Sub Settings_M1_B2B_Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The lists are bound first, so the stored codes find their items.
            Call Fr_Load_Defaults()

            If TMP_DataSet.Tables.Contains("Settings") Then TMP_DataSet.Tables.Remove("Settings")
            TMP_DataSet.Tables.Add(RETURN_TABLE("SELECT nr01, id1, id2 FROM [DEM_DB].m1_b2b_settings WHERE nr01 IN (1, 2, 3, 4)", "Settings"))

            For Each Row As DataRow In TMP_DataSet.Tables("Settings").Rows
                Select Case CInt(Row("nr01"))
                    Case 1
                        CHK_COMBO_Ypoomades_Akoustikwn.SetEditValue(Row("id1").ToString)
                    Case 2
                        Fr_Show_STX(LUE_STX_RIC, CHK_COMBO_RIC_Times, Row)
                    Case 3
                        Fr_Show_STX(LUE_STX_Custom, CHK_COMBO_Custom_Times, Row)
                    Case 4
                        Fr_Show_STX(LUE_STX_BTE, CHK_COMBO_BTE_Times, Row)
                End Select
            Next
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_B2B_Settings_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        'Υποομάδες Ειδών
        If TMP_DataSet.Tables.Contains("Ypoomades_Eidwn") Then TMP_DataSet.Tables.Remove("Ypoomades_Eidwn")
        TMP_DataSet.Tables.Add(RETURN_TABLE("SELECT
                nr01    AS `Κωδικός Υποομάδας`,
                p01     AS `Κωδικός Ομάδας`,
                p00     AS `Περιγραφή`
            FROM [PEG_DB].i22
            ORDER BY p00", "Ypoomades_Eidwn"))

        CHK_COMBO_Ypoomades_Akoustikwn.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
        CHK_COMBO_Ypoomades_Akoustikwn.Properties.DisplayMember = "Περιγραφή"
        CHK_COMBO_Ypoomades_Akoustikwn.Properties.ValueMember = "Κωδικός Υποομάδας"
        CHK_COMBO_Ypoomades_Akoustikwn.Properties.DataSource = TMP_DataSet.Tables("Ypoomades_Eidwn")
        CHK_COMBO_Ypoomades_Akoustikwn.Properties.GetItems()

        'Τεχνικά Χαρακτηριστικά
        If TMP_DataSet.Tables.Contains("STX") Then TMP_DataSet.Tables.Remove("STX")
        TMP_DataSet.Tables.Add(RETURN_TABLE("SELECT
                nr01    AS `ΜΚ`,
                p02     AS `Περιγραφή`
            FROM [PEG_DB].i53
            ORDER BY p02", "STX"))

        For Each LUE As LookUpEdit In {LUE_STX_RIC, LUE_STX_Custom, LUE_STX_BTE}
            LUE.Properties.DisplayMember = "Περιγραφή"
            LUE.Properties.ValueMember = "ΜΚ"
            LUE.Properties.DataSource = TMP_DataSet.Tables("STX")
        Next
    End Sub

    ' Shows a stored characteristic (id1) and its values (id2). Setting the lookup first binds the
    ' value list through LUE_STX_EditValueChanged.
    Private Sub Fr_Show_STX(LUE As LookUpEdit, Times As CheckedComboBoxEdit, Row As DataRow)
        For Each STX_Row As DataRow In TMP_DataSet.Tables("STX").Rows
            If STX_Row("ΜΚ").ToString = Row("id1").ToString Then
                ' The list's own key object, so its type matches the ValueMember column.
                LUE.EditValue = STX_Row("ΜΚ")
                Times.SetEditValue(Row("id2").ToString)
            End If
        Next
    End Sub

    Private Sub LUE_STX_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_STX_RIC.EditValueChanged, LUE_STX_Custom.EditValueChanged, LUE_STX_BTE.EditValueChanged
        Try
            Dim LUE As LookUpEdit = CType(sender, LookUpEdit)
            Dim Times As CheckedComboBoxEdit = If(LUE Is LUE_STX_RIC, CHK_COMBO_RIC_Times, If(LUE Is LUE_STX_Custom, CHK_COMBO_Custom_Times, CHK_COMBO_BTE_Times))

            ' The possible values of the chosen characteristic.
            Dim Table_Name As String = LUE.Name & "_Times"
            If TMP_DataSet.Tables.Contains(Table_Name) Then TMP_DataSet.Tables.Remove(Table_Name)
            TMP_DataSet.Tables.Add(RETURN_TABLE_PARAMS("SELECT
                    i60.nr01    AS `Κωδικός`,
                    i60.p02     AS `Περιγραφή`
                FROM [PEG_DB].i60
                LEFT JOIN [PEG_DB].i53 ON i60.p01 = i53.p01
                WHERE i53.nr01 = @p0
                ORDER BY i60.p02", Table_Name, If(LUE.EditValue, -1)))

            Times.SetEditValue("")
            Times.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            Times.Properties.DisplayMember = "Περιγραφή"
            Times.Properties.ValueMember = "Κωδικός"
            Times.Properties.DataSource = TMP_DataSet.Tables(Table_Name)
            Times.Properties.GetItems()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_STX_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            Dim Ypoomades As String = If(CHK_COMBO_Ypoomades_Akoustikwn.EditValue, "").ToString
            If Ypoomades = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει τις υποομάδες ειδών που δηλώνουν [Ακουστικά].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' All hearing-aid subgroups must belong to one item group, which is stored as id2.
            Dim Kwdikoi As List(Of String) = Ypoomades.Split(","c).Select(Function(Kwd) Kwd.Trim).ToList
            Dim Omades As List(Of String) = (From Row As DataRow In TMP_DataSet.Tables("Ypoomades_Eidwn").Rows
                                              Where Kwdikoi.Contains(Row("Κωδικός Υποομάδας").ToString)
                                              Select Omada = Row("Κωδικός Ομάδας").ToString).Distinct.ToList
            If Omades.Count <> 1 Then
                XtraMessageBox.Show(Me, "Οι υποομάδες ακουστικών πρέπει να ανήκουν στην ίδια ομάδα ειδών.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            For Each Times As CheckedComboBoxEdit In {CHK_COMBO_RIC_Times, CHK_COMBO_Custom_Times, CHK_COMBO_BTE_Times}
                Dim LUE As LookUpEdit = If(Times Is CHK_COMBO_RIC_Times, LUE_STX_RIC, If(Times Is CHK_COMBO_Custom_Times, LUE_STX_Custom, LUE_STX_BTE))
                If LUE.EditValue IsNot Nothing AndAlso If(Times.EditValue, "").ToString = "" Then
                    XtraMessageBox.Show(Me, "Έχετε ορίσει Τεχνικό Χαρακτηριστικό χωρίς να ορίσετε Τιμές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Next

            Call Fr_Save_Row(1, Ypoomades, Omades(0))
            Call Fr_Save_Row(2, LUE_STX_RIC.EditValue, CHK_COMBO_RIC_Times.EditValue)
            Call Fr_Save_Row(3, LUE_STX_Custom.EditValue, CHK_COMBO_Custom_Times.EditValue)
            Call Fr_Save_Row(4, LUE_STX_BTE.EditValue, CHK_COMBO_BTE_Times.EditValue)

            ' Reached only when the save did not throw; on an error the dialog stays open.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Writes one settings row; an unset value is stored as NULL, which the readers treat as not set.
    Private Sub Fr_Save_Row(Nr01 As Integer, ID1 As Object, ID2 As Object)
        If ID1 IsNot Nothing AndAlso ID1.ToString = "" Then ID1 = Nothing
        If ID2 IsNot Nothing AndAlso ID2.ToString = "" Then ID2 = Nothing
        DATABASE_UPDATE_PARAMS("INSERT INTO [DEM_DB].m1_b2b_settings (nr01, id1, id2) VALUES (@p0, @p1, @p2)
            ON DUPLICATE KEY UPDATE id1 = @p1, id2 = @p2", Nr01, ID1, ID2)
    End Sub

    Private Sub Settings_M1_B2B_Settings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Αποδέσμευση Μνήμης: the next opening reads the settings again.
        Me.Dispose()
    End Sub

End Class
