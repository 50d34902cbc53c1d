Imports DevExpress.XtraEditors

''' <summary>
''' The list of hearing-aid vents ([DEM_DB].m1_akoustika_vent). Adding and editing go through
''' Settings_M1_Akoustika_Vent_Add_Edit. As in the colour and material lists, records are not deleted
''' here; a vent is switched off with its Enabled flag.
''' </summary>
Public Class Settings_M1_Akoustika_Vent

    Private ReadOnly TMP_DataSet As New DataSet

    ' MySQL - Table Name for Edit (Lock - Unlock)
    Private ReadOnly SQL_Table_Name As String = "m1_akoustika_vent"

    Private Sub Settings_M1_Akoustika_Vent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Fr_Load_SQL_Query(-1)
    End Sub

    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Call Fr_Load_SQL_Query(-1)
    End Sub

    ' Reloads the list and focuses the row whose code is Focus_ID (after an add or an edit).
    Private Sub Fr_Load_SQL_Query(Focus_ID As Integer)
        Try
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE("SELECT
                    nr01        AS `Κωδ.`,
                    name        AS `Περιγραφή`,
                    enabled     AS `Ενεργό`
                FROM [DEM_DB].m1_akoustika_vent
                ORDER BY name", "View_Main"))
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

            Dim Row_Handle As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Focus_ID.ToString)
            If Row_Handle >= 0 Then GV_List.FocusedRowHandle = Row_Handle
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' The code of the focused row, or -1 (with a message) when no row is focused.
    Private Function Fr_Selected_ID() As Integer
        If GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 Then
            XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End If
        Return CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))
    End Function

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Try
            Settings_M1_Akoustika_Vent_Add_Edit.Do_Edit = False
            If Settings_M1_Akoustika_Vent_Add_Edit.ShowDialog = DialogResult.OK AndAlso Settings_M1_Akoustika_Vent_Add_Edit.Last_Inserted_ID > 0 Then
                Call Fr_Load_SQL_Query(Settings_M1_Akoustika_Vent_Add_Edit.Last_Inserted_ID)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Add_Record_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Settings_M1_Akoustika_Vent_Add_Edit.Dispose()
        End Try
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As EventArgs) Handles BTN_Edit_Record.ItemClick, GV_List.DoubleClick
        Try
            Dim Code_ID As Integer = Fr_Selected_ID()
            If Code_ID < 0 OrElse Not Lock_Record_For_Edit(SQL_Table_Name, Code_ID) Then Exit Sub
            Try
                Settings_M1_Akoustika_Vent_Add_Edit.Do_Edit = True
                Settings_M1_Akoustika_Vent_Add_Edit.Do_Edit_ID = Code_ID
                If Settings_M1_Akoustika_Vent_Add_Edit.ShowDialog = DialogResult.OK Then Call Fr_Load_SQL_Query(Code_ID)
            Finally
                Unlock_Record_After_Edit(SQL_Table_Name, Code_ID)
                Settings_M1_Akoustika_Vent_Add_Edit.Dispose()
            End Try
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Edit_Record_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Settings_M1_Akoustika_Vent_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Αποδέσμευση Μνήμης: the next opening starts from a new instance.
        Me.Dispose()
    End Sub

End Class
