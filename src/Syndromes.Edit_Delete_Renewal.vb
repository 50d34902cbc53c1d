' Edits and deletes subscriptions, and adds and edits their renewals, from the form's master grid
' (GV_List) and its renewal detail view. Each routine first checks the user's permission and that
' a valid row has focus. Edits then lock the database record, set the dialog's Do_Edit, Do_Edit_ID
' and ID_Syndromhs before ShowDialog, and unlock it in Finally. After a dialog returns OK, the
' grids are re-queried for the changed keys and the rows in the "_Edited_Rows" tables are copied
' into the cached View_Main and View_Ananewseis tables of TMP_DataSet.
Imports System
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Syndromes
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Fr_Syndromh_Edit()
        ' Finally unlocks with whatever Record_ID holds, so an exit before the lock (no
        ' permission, no row selected) passes -1 rather than a real key.
        Dim Record_ID As Int32 = -1 'initial value must be -1

        Try
            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Διαχείριση Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' OrElse short-circuits left to right, so the cell value is read only once the grid
            ' has rows and a non-negative focused handle. For example, an empty grid stops at
            ' RowCount < 1 before GetRowCellValue is reached.
            If Query_GV_List = "" OrElse Me.GV_List.RowCount < 1 OrElse Me.GV_List.FocusedRowHandle < 0 OrElse Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim CurRowIndex As Integer = Me.GV_List.FocusedRowHandle

            Record_ID = CInt(Me.GV_List.GetRowCellValue(CurRowIndex, "Κωδ."))

            ' When the lock cannot be taken the method returns, but Finally still calls Unlock and
            ' disposes the dialog.
            If Lock_Record_For_Edit(SQL_Table_Name, Record_ID) = False Then Exit Sub

            ' The dialog reads these two properties when it opens, so both must be set before
            ' ShowDialog.
            Syndromes_Add_Edit.Do_Edit = True
            Syndromes_Add_Edit.Do_Edit_ID = Record_ID

            If Syndromes_Add_Edit.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'Refresh Grid
                Fr_Search_After_Add_Edit_GV_List(Record_ID)

                'enhmerwse datatables
                For Each DR_Edited As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' Each edited row overwrites every cached View_Main row whose key matches. If
                    ' View_Main_Edited_Rows held several rows, the last one would win.
                    For Each dr_delete As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Record_ID)
                        Dim CurIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(dr_delete)
                        If CurIndex >= 0 Then
                            ' Assigning ItemArray replaces all column values in place, so the row
                            ' keeps its position. This works only while both tables have the same
                            ' column order and count.
                            TMP_DataSet.Tables("View_Main").Rows(CurIndex).ItemArray = DR_Edited.ItemArray
                        End If
                    Next
                Next

            End If

            Exit Sub
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Edit)." & vbNewLine &
                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, Record_ID)
            ' Runs on every exit path, including the early exits before the dialog was shown.
            Syndromes_Add_Edit.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Deletes the subscription and all its renewals after two confirmations. It may then
    ''' recalculate the years with Calc_Them_All_Years, and drops the row from the cached View_Main.
    ''' </summary>
    Private Sub Fr_Syndromh_Delete()
        Dim Record_ID As Int32 = -1 'initial value must be -1

        Try
            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Διαγραφή Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Query_GV_List = "" OrElse Me.GV_List.RowCount < 1 OrElse Me.GV_List.FocusedRowHandle < 0 OrElse Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Record_ID = CInt(Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ."))

            ' The record stays locked while the confirmation boxes are open. Finally releases it
            ' whether the user answers Yes or No.
            If Lock_Record_For_Edit(SQL_Table_Name, Record_ID) = False Then Exit Sub

            If XtraMessageBox.Show("Θέλετε να διαγράψετε την επιλεγμένη εγγραφή [Κωδ. " & Record_ID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' Looks up nr01_eidous_katakermatismou for the row's "Κωδ. Υπηρεσίας" value.
                    ' It is read before any delete and is passed later to Calc_Them_All_Years.
                    Dim Current_Edoos_Katakermatismou As String = RETURN_SINGLE_VALUE("SELECT nr01_eidous_katakermatismou FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, Me.GV_List.Columns("Κωδ. Υπηρεσίας")).ToString & "'")
                    ' The flag is true only when the grid cell's text is exactly "1".
                    Dim do_Recalc_Katakerm_Self_Years As Boolean = (Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, Me.GV_List.Columns("Πώληση με Κατακερματισμό")).ToString = "1")
                    Dim Current_Sold_Years_Katakerm As String = ""
                    If do_Recalc_Katakerm_Self_Years = True Then
                        ' GROUP_CONCAT returns one comma-separated list of the renewal years. It
                        ' has to be read before the renewals are deleted below, or the query would
                        ' find no rows.
                        Current_Sold_Years_Katakerm = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(YEAR(Hm_Ananewshs)) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & Record_ID & "'")
                    End If

                    'delete sql record
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes WHERE nr01 = '" & Record_ID & "'")

                    'delete all subscriptions renewals
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & Record_ID & "'")

                    ' Recalculation runs only for rows flagged "1" that had at least one renewal
                    ' year.
                    If do_Recalc_Katakerm_Self_Years = True AndAlso Current_Sold_Years_Katakerm <> "" Then
                        Calc_Them_All_Years(Current_Edoos_Katakermatismou, Current_Sold_Years_Katakerm)
                    End If

                    'enhmerwse mono to datatable "View_Main"

                    'Delete Rows from Datatable
                    For Each DR_del As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Record_ID)
                        ' DataTable.Select returns an array, so removing rows from the table does
                        ' not disturb this loop.
                        TMP_DataSet.Tables("View_Main").Rows.Remove(DR_del)
                    Next

                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Delete)." & vbNewLine &
                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, Record_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the renewal dialog for the focused subscription. After a successful insert it
    ''' refreshes the main row, appends the new renewal to the cache and focuses it in the detail
    ''' view. No record lock is taken here.
    ''' </summary>
    Private Sub Fr_Syndromh_Ananewsh_Add()
        Dim Syndromh_ID As Int32 = -1

        Try
            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Ανανέωση Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Query_GV_List = "" OrElse Me.GV_List.RowCount < 1 OrElse Me.GV_List.FocusedRowHandle < 0 OrElse Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Syndromh_ID = CInt(Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ."))


            ' The dialog needs the parent subscription key before it opens.
            Syndromes_Ananewsh.ID_Syndromhs = Syndromh_ID

            If Syndromes_Ananewsh.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' A positive Last_Inserted_ID means the dialog actually inserted a renewal.
                ' Otherwise nothing is refreshed.
                If Syndromes_Ananewsh.Last_Inserted_ID > 0 Then
                    Dim Last_Renewal_ID As Long = Syndromes_Ananewsh.Last_Inserted_ID
                    Dim Curr_Row_Sub As Int32 = -1

                    'Refresh Grid
                    Fr_Search_After_Add_Edit_GV_List(Syndromh_ID)

                    'enhmerwse datatables
                    For Each DR_Edited As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        For Each dr_delete As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Syndromh_ID)
                            Dim CurIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(dr_delete)
                            If CurIndex >= 0 Then
                                TMP_DataSet.Tables("View_Main").Rows(CurIndex).ItemArray = DR_Edited.ItemArray
                            End If
                        Next
                    Next

                    Fr_Search_After_Add_Edit_GV_Ananewseis(Last_Renewal_ID.ToString)

                    'enhmerwse datatables
                    For Each DR_Edited As DataRow In TMP_DataSet.Tables("View_Ananewseis_Edited_Rows").Rows
                        ' The renewal is new, so ImportRow appends a copy instead of overwriting
                        ' an existing cached row.
                        TMP_DataSet.Tables("View_Ananewseis").ImportRow(DR_Edited)
                    Next

                    ' Searches from row handle 0 for the row whose displayed key matches. A
                    ' negative result means it is not shown, for example when filtered out.
                    Curr_Row_Sub = Me.GV_List.LocateByDisplayText(0, Me.GV_List.Columns("Κωδ."), Syndromh_ID.ToString)
                    If Curr_Row_Sub >= 0 Then

                        Me.GV_List.ClearSelection()
                        Me.GV_List.SelectRow(Curr_Row_Sub)
                        Me.GV_List.FocusedRowHandle = Curr_Row_Sub
                        Me.GV_List.MakeRowVisible(Curr_Row_Sub)
                        ' Expanding master relation 0 creates the detail view, so GetDetailView
                        ' below has a view to return.
                        Me.GV_List.ExpandMasterRow(Curr_Row_Sub, 0)

                        'Na kanw fokarisma sto detail'
                        Dim Detail_View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = Me.GV_List.GetDetailView(Curr_Row_Sub, 0)
                        ' The variable is reused to hold the detail-view handle of the new
                        ' renewal.
                        Curr_Row_Sub = Detail_View.LocateByDisplayText(0, Detail_View.Columns("Κωδ."), Last_Renewal_ID.ToString)

                        If Curr_Row_Sub >= 0 Then
                            Detail_View.ClearSelection()
                            Detail_View.SelectRow(Curr_Row_Sub)
                            Detail_View.FocusedRowHandle = Curr_Row_Sub
                            Detail_View.MakeRowVisible(Curr_Row_Sub)
                        End If


                    End If

                End If
            End If

            Exit Sub
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Ananewsh_Add). // ID = " & Syndromh_ID & vbNewLine &
                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' The dialog is disposed on every exit path, including the early exits.
            Syndromes_Ananewsh.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Edits a renewal, and only the latest renewal of its subscription may be edited. It then
    ''' refreshes both the subscription row and the renewal row in the grids and in the cached
    ''' tables.
    ''' </summary>
    Private Sub Fr_Syndromh_Ananewsh_Edit()
        Dim Record_ID As Int64 = -1 'initial value must be -1

        Try
            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Διαχείριση Ανανέωσης Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The focused view can be the master view or a renewal detail view. The name check
            ' below accepts only "View_Ananewseis".
            Dim CurView_Ananewseis As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(Me.Grid_List.FocusedView, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

            If CurView_Ananewseis.Name <> "View_Ananewseis" OrElse CurView_Ananewseis.RowCount < 1 OrElse CurView_Ananewseis.FocusedRowHandle < 0 OrElse CurView_Ananewseis.GetRowCellValue(CurView_Ananewseis.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Record_ID = CInt(CurView_Ananewseis.GetRowCellValue(CurView_Ananewseis.FocusedRowHandle, "Κωδ."))

            ' Only the renewal with the highest nr01 for its subscription passes. For example,
            ' with renewals 5, 8 and 12, editing 8 is rejected because 8 < 12.
            If Record_ID < RETURN_SINGLE_VALUE_LONG("SELECT MAX(nr01) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & CurView_Ananewseis.GetRowCellValue(CurView_Ananewseis.FocusedRowHandle, "Κωδ. Συνδρομής").ToString & "'") Then
                XtraMessageBox.Show("Δεν επιτρέπεται τροποποίηση, παρά μόνο στην τελευταία ανανέωση της συνδρομής.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Renewals are locked in SQL_Table_Name_View2, the renewal table, not the subscription
            ' table.
            If Lock_Record_For_Edit(SQL_Table_Name_View2, Record_ID) = False Then Exit Sub

            Syndromes_Ananewsh.Do_Edit = True
            Syndromes_Ananewsh.Do_Edit_ID = Record_ID

            ' Read from the renewal row itself, so it names the parent subscription even though
            ' focus is in the detail view.
            Dim Syndromh_ID As Int32 = CurView_Ananewseis.GetRowCellValue(CurView_Ananewseis.FocusedRowHandle, "Κωδ. Συνδρομής")
            Syndromes_Ananewsh.ID_Syndromhs = Syndromh_ID

            If Syndromes_Ananewsh.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'Refresh Grids from Edits
                Fr_Search_After_Add_Edit_GV_List(Syndromh_ID)

                'enhmerwse datatables
                For Each DR_Edited As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    For Each dr_delete As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Syndromh_ID)
                        Dim CurIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(dr_delete)
                        If CurIndex >= 0 Then
                            TMP_DataSet.Tables("View_Main").Rows(CurIndex).ItemArray = DR_Edited.ItemArray
                        End If
                    Next
                Next

                Fr_Search_After_Add_Edit_GV_Ananewseis(Record_ID.ToString)

                'enhmerwse datatables
                For Each DR_Edited As DataRow In TMP_DataSet.Tables("View_Ananewseis_Edited_Rows").Rows
                    ' Unlike the add path, the existing cached renewal row is overwritten in place
                    ' by key.
                    For Each dr_delete As DataRow In TMP_DataSet.Tables("View_Ananewseis").Select("[Κωδ.] = " & Record_ID)
                        Dim CurIndex As Integer = TMP_DataSet.Tables("View_Ananewseis").Rows.IndexOf(dr_delete)
                        If CurIndex >= 0 Then
                            TMP_DataSet.Tables("View_Ananewseis").Rows(CurIndex).ItemArray = DR_Edited.ItemArray
                        End If
                    Next
                Next

            End If

            Exit Sub
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Ananewsh_Edit)." & vbNewLine &
                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' Releases the renewal lock under the same table name used when it was taken.
            Unlock_Record_After_Edit(SQL_Table_Name_View2, Record_ID)
            Syndromes_Ananewsh.Dispose()
        End Try
    End Sub

End Class
