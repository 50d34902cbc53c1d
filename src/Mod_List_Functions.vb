Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The list code shared by the small settings lists (Pinakes_poleis, Settings_M1_Akoustika_Vent,
''' Paraggelies_pososta_settings): a [DEM_DB] table shown in GV_List with its code in the column `Κωδ.`,
''' and its _Add_Edit form, which has Do_Edit, Do_Edit_ID and Last_Inserted_ID.
''' </summary>
Module Mod_List_Functions

    Private Sub List_Error(Fr As Form, Where As String, ex As Exception)
        XtraMessageBox.Show(Fr, "Μη Αναμενόμενο Σφάλμα (" & Where & ")." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ' Reloads the list and focuses the row whose code is Focus_ID (after an add or an edit).
    Public Sub List_Load(Fr As Form, GV As GridView, SQL As String, Focus_ID As Integer)
        Try
            GV.GridControl.DataSource = RETURN_TABLE(SQL, "View_Main")

            Dim Row_Handle As Integer = GV.LocateByDisplayText(0, GV.Columns("Κωδ."), Focus_ID.ToString)
            If Row_Handle >= 0 Then GV.FocusedRowHandle = Row_Handle
        Catch ex As Exception
            List_Error(Fr, "Fr_Load_SQL_Query", ex)
        End Try
    End Sub

    ' The code of the focused row, or -1 (with a message) when no row is focused.
    Private Function List_Selected_ID(Fr As Form, GV As GridView) As Integer
        If GV.RowCount < 1 OrElse GV.FocusedRowHandle < 0 Then
            XtraMessageBox.Show(Fr, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End If
        Return CInt(GV.GetRowCellValue(GV.FocusedRowHandle, "Κωδ."))
    End Function

    ' Opens the _Add_Edit form Add_Edit() gives to add a record or, with Do_Edit, to edit the focused one
    ' while it is locked; then reloads the list on that record.
    Public Sub List_Add_Edit(Fr As Form, GV As GridView, Table As String, SQL As String, Add_Edit As Func(Of Object), Do_Edit As Boolean)
        Try
            Dim Code_ID As Integer = 0
            If Do_Edit Then
                Code_ID = List_Selected_ID(Fr, GV)
                If Code_ID < 0 OrElse Not Lock_Record_For_Edit(Table, Code_ID) Then Exit Sub
            End If
            Dim F As Object = Add_Edit()
            Try
                F.Do_Edit = Do_Edit
                If Do_Edit Then F.Do_Edit_ID = Code_ID
                If F.ShowDialog() = DialogResult.OK AndAlso (Do_Edit OrElse F.Last_Inserted_ID > 0) Then
                    List_Load(Fr, GV, SQL, If(Do_Edit, Code_ID, F.Last_Inserted_ID))
                End If
            Finally
                If Do_Edit Then Unlock_Record_After_Edit(Table, Code_ID)
                F.Dispose()
            End Try
        Catch ex As Exception
            List_Error(Fr, If(Do_Edit, "BTN_Edit_Record_ItemClick", "BTN_Add_Record_ItemClick"), ex)
        End Try
    End Sub

    ' Deletes the focused record, while it is locked, once the user answers Yes to Question.
    Public Sub List_Remove(Fr As Form, GV As GridView, Table As String, SQL As String, Question As String)
        Try
            Dim Code_ID As Integer = List_Selected_ID(Fr, GV)
            If Code_ID < 0 OrElse Not Lock_Record_For_Edit(Table, Code_ID) Then Exit Sub
            Try
                If XtraMessageBox.Show(Fr, Question & " [Κωδ. " & Code_ID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    DATABASE_UPDATE_PARAMS("DELETE FROM [DEM_DB]." & Table & " WHERE nr01 = @p0", Code_ID)
                    List_Load(Fr, GV, SQL, -1)
                End If
            Finally
                Unlock_Record_After_Edit(Table, Code_ID)
            End Try
        Catch ex As Exception
            List_Error(Fr, "BTN_Remove_Record_ItemClick", ex)
        End Try
    End Sub

End Module
