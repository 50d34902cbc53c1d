' Adds and edits subscription services from a DevExpress grid form that shows a master view
' "View_Main" and a detail view "View_Katakermatismenes_Yphresies". Each handler first checks the
' user's access, then opens the Yphresies_Add_Edit dialog in insert mode or edit mode. When the
' dialog returns OK, the handler calls a Fr_Search_After_Add_Edit_* routine and copies rows from
' the matching "_Edited_Rows" table in TMP_DataSet into the table the grid displays, so only the
' affected rows are refreshed. Edits also keep the record locked, through Lock_Record_For_Edit and
' Unlock_Record_After_Edit, around the dialog.
Imports DevExpress.XtraEditors

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles insertion. After a successful save it places the new row into the grid and then
    ''' selects and focuses it, choosing the column to search by Yphresia_Type.
    ''' </summary>
    Private Sub BTN_Yphresia_Add_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Yphresia_Add.ItemClick
        ' The value -1 means no grid row has been located yet. Only row handles of 0 or more are
        ' used further on.
        Dim i_Included_Row As Integer = -1
        Dim Old_Choice As String = ""
        Try
            If Not Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Προσθήκη Υπηρεσίας") Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Do_Edit False opens the dialog in insert mode. The handler relies on the dialog to
            ' set Last_Inserted_ID and Yphresia_Type when it saves.
            Yphresies_Add_Edit.Do_Edit = False
            If Yphresies_Add_Edit.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' An OK result with an ID of 0 or less adds nothing to the grid.
                If Yphresies_Add_Edit.Last_Inserted_ID > 0 Then

                    Dim Inserted_ID As Integer = Yphresies_Add_Edit.Last_Inserted_ID

                    ' Only these three type strings are handled. Any other value saves the record
                    ' but leaves the grid unchanged.
                    Select Case Yphresies_Add_Edit.Yphresia_Type
                        Case "Κανονική"
                            Fr_Search_After_Add_Edit_GV_List(Inserted_ID)
                            ' ImportRow copies each refreshed row into the bound table, so the new
                            ' record appears without reloading the whole grid.
                            For Each R As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                                TMP_DataSet.Tables("View_Main").ImportRow(R)
                            Next
                            ' The master grid is searched by the display text of "Κωδ.". A
                            ' negative result means the imported row is not visible, for example
                            ' because of a filter, and in that case nothing is selected.
                            i_Included_Row = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Inserted_ID.ToString)
                            If i_Included_Row >= 0 Then
                                GV_List.ClearSelection()
                                GV_List.SelectRow(i_Included_Row)
                                GV_List.FocusedRowHandle = i_Included_Row
                            End If
                        Case "Κατακερματισμού"
                            Fr_Search_After_Add_Edit_GV_List_For_Katakermatismenh_Eggrafh(Inserted_ID)
                            For Each R As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                                TMP_DataSet.Tables("View_Main").ImportRow(R)
                            Next
                            ' For this type the new ID is stored in "Κωδ. Υπηρεσίας
                            ' Κατακερματισμού", so the master row is located by that column
                            ' instead of "Κωδ.".
                            i_Included_Row = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ. Υπηρεσίας Κατακερματισμού"), Inserted_ID.ToString)
                            If i_Included_Row >= 0 Then
                                GV_List.ClearSelection()
                                GV_List.SelectRow(i_Included_Row)
                                GV_List.FocusedRowHandle = i_Included_Row
                            End If
                        Case "Είδος"
                            ' An "Είδος" record is a detail row. It is imported into the detail
                            ' table, not into View_Main.
                            Fr_Search_After_Add_Edit_View_Katakermatismenes_Yphresies(Inserted_ID.ToString)
                            For Each R As DataRow In TMP_DataSet.Tables("View_Katakermatismenes_Yphresies_Edited_Rows").Rows
                                TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").ImportRow(R)
                            Next
                            ' The parent's ID is read from nr01_eidous_katakermatismou of the new
                            ' record, because the master grid has to be positioned on the parent
                            ' before the detail row can be reached.
                            Old_Choice = RETURN_SINGLE_VALUE("SELECT nr01_eidous_katakermatismou FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & Inserted_ID & "'").ToString
                            i_Included_Row = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ. Υπηρεσίας Κατακερματισμού"), Old_Choice.ToString)
                            If i_Included_Row >= 0 Then
                                GV_List.ClearSelection()
                                GV_List.SelectRow(i_Included_Row)
                                GV_List.FocusedRowHandle = i_Included_Row
                                ' The parent row is expanded through the
                                ' "Katakermatismenes_Yphresies" relation so that its detail view
                                ' exists before GetDetailView is called.
                                GV_List.SetMasterRowExpanded(i_Included_Row, "Katakermatismenes_Yphresies", True)

                                Dim detailView As DevExpress.XtraGrid.Views.Grid.GridView = CType(GV_List.GetDetailView(i_Included_Row, 1), DevExpress.XtraGrid.Views.Grid.GridView)
                                ' Inside the expanded detail view, the new record is located by
                                ' its own ID in "Κωδ.".
                                Dim detailRowIndex As Integer = detailView.LocateByDisplayText(0, detailView.Columns("Κωδ."), Inserted_ID.ToString)
                                If detailRowIndex >= 0 Then
                                    detailView.ClearSelection()
                                    detailView.SelectRow(detailRowIndex)
                                    detailView.FocusedRowHandle = detailRowIndex
                                End If
                            End If

                    End Select


                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Yphresia_Add_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The dialog is disposed on every exit path, including denied access and exceptions.
            Yphresies_Add_Edit.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Handles editing. It works out which table and ID the focused row stands for, locks that
    ''' record, opens the dialog in edit mode and, on OK, overwrites the matching cached rows with
    ''' the refreshed values.
    ''' </summary>
    Private Sub BTN_Yphresia_Edit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Yphresia_Edit.ItemClick
        Dim i_Affected_Row As Integer = -1
        Try
            If Not Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Διαχείριση Υπηρεσίας") Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' TryCast returns Nothing when the focused view is not a BandedGridView.
            Dim CurrentView As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

            ' The edit goes ahead only when both grid queries have been run, the focused view is
            ' one of the two known views, and it has a focused row with a non-empty "Κωδ.".
            If Query_GV_List = "" OrElse Query_GV_Katakermatismenes_Yphresies = "" OrElse
                                                         {"View_Main", "View_Katakermatismenes_Yphresies"}.Contains(CurrentView.Name) = False OrElse
                                                         CurrentView.RowCount < 1 OrElse CurrentView.FocusedRowHandle < 0 OrElse CurrentView.GetRowCellValue(CurrentView.FocusedRowHandle, "Κωδ.").ToString = "" Then

                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Example: a focused View_Main row with "Κωδ. Υπηρεσίας Κατακερματισμού" = 7 gives ID
            ' 7, the table m0_syndromes_eidh_katakermatismou and RDG_Typos "2". A value of 0 falls
            ' through to "Κωδ." and the table m0_syndromes_yphresies, with RDG_Typos "1".
            If CurrentView.Name = "View_Main" AndAlso CInt(CurrentView.GetRowCellValue(CurrentView.FocusedRowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού")) > 0 Then
                i_Affected_Row = CInt(CurrentView.GetRowCellValue(CurrentView.FocusedRowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού"))
                SQL_Table_Name = "m0_syndromes_eidh_katakermatismou"
                Yphresies_Add_Edit.RDG_Typos.EditValue = "2"
            Else
                i_Affected_Row = CInt(CurrentView.GetRowCellValue(CurrentView.FocusedRowHandle, "Κωδ."))
                SQL_Table_Name = "m0_syndromes_yphresies"
                Yphresies_Add_Edit.RDG_Typos.EditValue = "1"
            End If

            ' If the lock is refused, the dialog is never opened. The Finally block still runs.
            If Not Lock_Record_For_Edit(SQL_Table_Name, i_Affected_Row) Then
                Exit Sub
            End If

            Yphresies_Add_Edit.Do_Edit = True
            Yphresies_Add_Edit.Do_Edit_ID = i_Affected_Row
            If Yphresies_Add_Edit.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Select Case CurrentView.Name
                    Case "View_Main"
                        ' The same column value chosen before the dialog opened decides which
                        ' refresh routine runs and which key column is matched.
                        If CInt(CurrentView.GetRowCellValue(CurrentView.FocusedRowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού")) > 0 Then
                            Fr_Search_After_Add_Edit_GV_List_For_Katakermatismenh_Eggrafh(i_Affected_Row)
                            For Each R_Edit As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                                ' Every View_Main row that carries this ID is matched, so each of
                                ' them receives the refreshed values.
                                Dim R_Original() As DataRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ. Υπηρεσίας Κατακερματισμού] = " & i_Affected_Row)

                                For Each R_Edit_Original As DataRow In R_Original
                                    Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(R_Edit_Original)
                                    If RowIndex >= 0 Then
                                        ' Assigning ItemArray overwrites the values in place, so
                                        ' the row keeps its position in the grid. When several
                                        ' edited rows exist, the last one's values remain.
                                        TMP_DataSet.Tables("View_Main").Rows(RowIndex).ItemArray = R_Edit.ItemArray
                                    End If
                                Next
                            Next
                        Else
                            Fr_Search_After_Add_Edit_GV_List(i_Affected_Row)
                            For Each R_Edit As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                                Dim R_Original() As DataRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & i_Affected_Row)

                                For Each R_Edit_Original As DataRow In R_Original
                                    Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(R_Edit_Original)
                                    If RowIndex >= 0 Then
                                        TMP_DataSet.Tables("View_Main").Rows(RowIndex).ItemArray = R_Edit.ItemArray
                                    End If
                                Next
                            Next
                        End If

                    ' Detail rows are matched by "Κωδ." inside the detail table only.
                    Case "View_Katakermatismenes_Yphresies"
                        Fr_Search_After_Add_Edit_View_Katakermatismenes_Yphresies(i_Affected_Row.ToString)
                        For Each R_Edit As DataRow In TMP_DataSet.Tables("View_Katakermatismenes_Yphresies_Edited_Rows").Rows
                            Dim R_Original() As DataRow = TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").Select("[Κωδ.] = " & i_Affected_Row)

                            For Each R_Edit_Original As DataRow In R_Original
                                Dim RowIndex As Integer = TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").Rows.IndexOf(R_Edit_Original)
                                If RowIndex >= 0 Then
                                    TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").Rows(RowIndex).ItemArray = R_Edit.ItemArray
                                End If
                            Next
                        Next

                End Select
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Yphresia_Edit_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The unlock uses the table name and ID chosen above, so the record released is the
            ' one that was locked.
            Unlock_Record_After_Edit(SQL_Table_Name, i_Affected_Row)
            Yphresies_Add_Edit.Dispose()
        End Try
    End Sub

End Class
