Imports DevExpress.XtraEditors

''' <summary>
''' The list of cities ([DEM_DB].m0_pinakes_poleis). Adding and editing go through
''' Pinakes_Poleis_Add_Edit, as in the other settings lists.
''' </summary>
Public Class Pinakes_poleis

    Private ReadOnly TMP_DataSet As New DataSet

    ' MySQL - Table Name for Edit (Lock - Unlock)
    Private ReadOnly SQL_Table_Name As String = "m0_pinakes_poleis"

    Private Sub Pinakes_poleis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
                    perigrafh   AS `Όνομα Πόλης`
                FROM [DEM_DB].m0_pinakes_poleis
                ORDER BY perigrafh", "View_Main"))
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
            Pinakes_Poleis_Add_Edit.Do_Edit = False
            If Pinakes_Poleis_Add_Edit.ShowDialog = DialogResult.OK AndAlso Pinakes_Poleis_Add_Edit.Last_Inserted_ID > 0 Then
                Call Fr_Load_SQL_Query(Pinakes_Poleis_Add_Edit.Last_Inserted_ID)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Add_Record_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Pinakes_Poleis_Add_Edit.Dispose()
        End Try
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As EventArgs) Handles BTN_Edit_Record.ItemClick, GV_List.DoubleClick
        Try
            Dim Code_ID As Integer = Fr_Selected_ID()
            If Code_ID < 0 OrElse Not Lock_Record_For_Edit(SQL_Table_Name, Code_ID) Then Exit Sub
            Try
                Pinakes_Poleis_Add_Edit.Do_Edit = True
                Pinakes_Poleis_Add_Edit.Do_Edit_ID = Code_ID
                If Pinakes_Poleis_Add_Edit.ShowDialog = DialogResult.OK Then Call Fr_Load_SQL_Query(Code_ID)
            Finally
                Unlock_Record_After_Edit(SQL_Table_Name, Code_ID)
                Pinakes_Poleis_Add_Edit.Dispose()
            End Try
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Edit_Record_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Try
            Dim Code_ID As Integer = Fr_Selected_ID()
            If Code_ID < 0 OrElse Not Lock_Record_For_Edit(SQL_Table_Name, Code_ID) Then Exit Sub
            Try
                If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε την πόλη [Κωδ. " & Code_ID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    DATABASE_UPDATE_PARAMS("DELETE FROM [DEM_DB].m0_pinakes_poleis WHERE nr01 = @p0", Code_ID)
                    Call Fr_Load_SQL_Query(-1)
                End If
            Finally
                Unlock_Record_After_Edit(SQL_Table_Name, Code_ID)
            End Try
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Remove_Record_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Pinakes_poleis_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Αποδέσμευση Μνήμης: the next opening starts from a new instance.
        Me.Dispose()
    End Sub

End Class
