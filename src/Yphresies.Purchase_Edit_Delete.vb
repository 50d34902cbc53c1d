' Handles editing and deleting purchase records shown in the "View_Agores" grid, then brings the
' displayed grids on this form and on the Syndromes form up to date without reloading them whole.
' Both handlers check access, take or check a record lock, act, and release the lock in Finally.
' After a change, each refresh follows one pattern: a Fr_Search_After_Add_Edit_* helper fills the
' placeholders of a query template and stores the result in a "*_Edited_Rows" table of
' TMP_DataSet. A loop then copies each of those rows over the matching rows of the displayed
' table. The helper must run before its loop, since the loop reads the table the helper has just
' replaced.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.XtraReports.UI
Imports System.Net.Mail
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Filtering.Templates

Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Φόρμα -Κίνηση Αγορά Ειδους Κατακερματισμού- "

    Private Sub BTN_Agores_Edit_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Agores_Edit.ItemClick

        ' ID starts at -1 because Finally calls Unlock_Record_After_Edit on every path, including
        ' an Exit Sub taken before a row is chosen.
        Dim ID As Integer = -1
        Try
            ' Check_User_Access takes the user, a module string and an action string. A False
            ' result shows a message and leaves, and the Finally block still runs.
            If Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Διαχείριση Αγοράς Υπηρεσίας") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
            End If

            ' Only the purchases view named "View_Agores" is accepted. In DevExpress a negative
            ' FocusedRowHandle means no data row is focused (for example a group row), so that
            ' case is rejected like an empty "Κωδ.".
            Dim View As BandedGridView = TryCast(Grid_List.FocusedView, BandedGridView)
            If View.Name <> "View_Agores" OrElse View.RowCount < 0 OrElse View.FocusedRowHandle < 0 OrElse View.GetRowCellValue(View.FocusedRowHandle, "Κωδ.").ToString = "" Then XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub

            ' The handle is captured once so later reads use the same row.
            Dim FocusedRowHandle As Integer = View.FocusedRowHandle
            ID = CInt(View.GetRowCellValue(View.FocusedRowHandle, "Κωδ."))

            ' If the lock cannot be taken, the method leaves without opening the dialog.
            If Lock_Record_For_Edit("m0_syndromes_eidh_katakermatismou_agores", ID) = False Then Exit Sub

            ' The item code is kept as a string for the dialog, then converted with CInt or CLng
            ' for the refresh helpers.
            Dim KwdYphr As String = View.GetRowCellValue(FocusedRowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού").ToString
            ' All three dialog properties are set before ShowDialog, so the dialog opens in edit
            ' mode on this purchase and item.
            Eidh_Katakermatismou_Agores_Add_Edit.Do_Edit = True
            Eidh_Katakermatismou_Agores_Add_Edit.Do_Edit_ID = ID
            Eidh_Katakermatismou_Agores_Add_Edit.Kwd_Eidous_Katakermatismou = KwdYphr
            ' Grids are refreshed only when the dialog returns OK. Cancel leaves every displayed
            ' table untouched.
            If Eidh_Katakermatismou_Agores_Add_Edit.ShowDialog = DialogResult.OK Then

                ' The item's row is re-queried into "View_Main_Edited_Rows". Each matching
                ' displayed row is overwritten in place through ItemArray. Rows missing from the
                ' display are not added. For example, a refreshed row with code 12 overwrites
                ' every displayed row whose item code column equals 12.
                Fr_Search_After_Add_Edit_GV_List_For_Katakermatismenh_Eggrafh(CInt(KwdYphr))
                For Each Edited_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    For Each Found_Row As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ. Υπηρεσίας Κατακερματισμού] = " & Edited_Row("Κωδ. Υπηρεσίας Κατακερματισμού").ToString)
                        ' IndexOf returns -1 for a row not in the collection; the guard skips that
                        ' case.
                        Dim Row_Index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(Found_Row)
                        If Row_Index >= 0 Then TMP_DataSet.Tables("View_Main").Rows(Row_Index).ItemArray = Edited_Row.ItemArray
                    Next
                Next

                ' Only the edited purchase is re-queried by its ID, then copied over the displayed
                ' row with the same "Κωδ.".
                Fr_Search_After_Add_Edit_GV_Agores(ID)
                For Each Edited_Row As DataRow In TMP_DataSet.Tables("View_Agores_Edited_Rows").Rows
                    For Each Found_Row As DataRow In TMP_DataSet.Tables("View_Agores").Select("[Κωδ.] = " & Edited_Row("Κωδ.").ToString)
                        Dim Row_Index As Integer = TMP_DataSet.Tables("View_Agores").Rows.IndexOf(Found_Row)
                        If Row_Index >= 0 Then TMP_DataSet.Tables("View_Agores").Rows(Row_Index).ItemArray = Edited_Row.ItemArray
                    Next
                Next

                ' My.Forms.Syndromes is the default instance of that form; its own helper and
                ' scratch tables do the refresh there.
                My.Forms.Syndromes.Fr_Search_After_Add_Edit_GV_List_From_Yphresies(CLng(KwdYphr))
                For Each Edited_Row As DataRow In My.Forms.Syndromes.TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    For Each Found_Row As DataRow In My.Forms.Syndromes.TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Edited_Row("Κωδ.").ToString)
                        Dim Row_Index As Integer = My.Forms.Syndromes.TMP_DataSet.Tables("View_Main").Rows.IndexOf(Found_Row)
                        If Row_Index >= 0 Then My.Forms.Syndromes.TMP_DataSet.Tables("View_Main").Rows(Row_Index).ItemArray = Edited_Row.ItemArray
                    Next
                Next

                ' GROUP_CONCAT joins the nr01 of every renewal linked, through its subscription
                ' and service, to this item code into one comma-separated string such as "4,9,15".
                ' That string is passed to the Syndromes renewals refresh.
                Dim Kwdikoi_Ananewsewn As String = RETURN_SINGLE_VALUE("SELECT
                        GROUP_CONCAT(ananewseis.nr01)
                    FROM [DEM_DB].m0_syndromes_ananewseis       AS `ananewseis`
                    LEFT JOIN [DEM_DB].m0_syndromes             AS `syndromes` ON ananewseis.nr01_syndromhs = syndromes.nr01
                    LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `yphresies` ON syndromes.nr01_yphresias  = yphresies.nr01
                    WHERE yphresies.nr01_eidous_katakermatismou = '" & KwdYphr & "'")

                My.Forms.Syndromes.Fr_Search_After_Add_Edit_GV_Ananewseis(Kwdikoi_Ananewsewn)
                For Each Edited_Row As DataRow In My.Forms.Syndromes.TMP_DataSet.Tables("View_Ananewseis_Edited_Rows").Rows
                    For Each Found_Row As DataRow In My.Forms.Syndromes.TMP_DataSet.Tables("View_Ananewseis").Select("[Κωδ.] = " & Edited_Row("Κωδ.").ToString)
                        Dim Row_Index As Integer = My.Forms.Syndromes.TMP_DataSet.Tables("View_Ananewseis").Rows.IndexOf(Found_Row)
                        If Row_Index >= 0 Then My.Forms.Syndromes.TMP_DataSet.Tables("View_Ananewseis").Rows(Row_Index).ItemArray = Edited_Row.ItemArray
                    Next
                Next

            End If

        Catch ex As Exception : XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Agores_Eidous_Edit_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        Finally
            ' Runs on success, on failure and on early exit. The lock is released with whatever ID
            ' was reached, and the dialog form is disposed.
            Unlock_Record_After_Edit("m0_syndromes_eidh_katakermatismou_agores", ID)
            Eidh_Katakermatismou_Agores_Add_Edit.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the focused purchase after two confirmations, then updates this form's purchases
    ''' table and the Syndromes form's subscription and renewal grids.
    ''' </summary>
    Private Sub BTN_Agores_Eidous_Delete_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Agores_Eidous_Delete.ItemClick

        ' As in the edit handler, -1 is what Finally passes to Unlock_Record_After_Edit if the
        ' method leaves before a row is read.
        Dim ID As Integer = -1
        Try
            If Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Διαγραφή Αγοράς Υπηρεσίας") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
            End If

            ' This check needs at least one row (RowCount < 1 is rejected) and a focused data row
            ' with a non-empty "Κωδ.".
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            If View.Name <> "View_Agores" OrElse View.RowCount < 1 OrElse View.FocusedRowHandle < 0 OrElse View.GetRowCellValue(View.FocusedRowHandle, "Κωδ.").ToString = "" Then XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub

            ' Both keys are read from the grid before the row is removed locally. Later steps need
            ' the item code after the row is gone.
            ID = CInt(View.GetRowCellValue(View.FocusedRowHandle, "Κωδ."))
            Dim Kwd_Eidous_Katakermatismou As Integer = CInt(View.GetRowCellValue(View.FocusedRowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού"))

            ' A record reported as locked stops the delete before any confirmation is shown.
            If Record_Is_Locked_By_User("m0_syndromes_eidh_katakermatismou_agores", ID) Then Exit Sub

            ' Both prompts must be answered Yes; a No at either one leaves the record and all
            ' grids unchanged.
            If XtraMessageBox.Show("Θέλετε να διαγράψετε την κίνηση Αγοράς [Κωδ. " & ID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                    ' The purchase date is read while the row still exists. Only its year, as a
                    ' string, is passed on.
                    Dim DT_Agores As Date = CDate(View.GetRowCellValue(View.FocusedRowHandle, "Ημερομηνία Αγοράς"))
                    Dim Agora_Year As Integer = DT_Agores.Year
                    Dim Agora_Year_Str As String = Agora_Year.ToString


                    ' The database row is removed first. Calc_Them is called only after this
                    ' DELETE, with the item code and the year of the deleted purchase.
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores WHERE nr01 = '" & ID & "'")

                    Calc_Them(Kwd_Eidous_Katakermatismou.ToString, Agora_Year_Str)

                    'Αφαίρεση Της Εγγραφής Από Τον Πίνακα Των Συνδρομητικών
                    Dim ToDelRows = TMP_DataSet.Tables("View_Agores").Select("[Κωδ.] = " & ID)
                    ' Select returns an array snapshot, so removing rows from the table inside
                    ' this loop does not disturb the iteration.
                    For Each ToDelRow As DataRow In ToDelRows
                        TMP_DataSet.Tables("View_Agores").Rows.Remove(ToDelRow)
                    Next

                    ' The item code goes to the same Syndromes helper the edit path calls, so the
                    ' subscription grid there reflects the deletion.
                    My.Forms.Syndromes.Fr_Search_After_Add_Edit_GV_List_From_Yphresies(Kwd_Eidous_Katakermatismou)
                    For Each Edited_Row As DataRow In My.Forms.Syndromes.TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        For Each Found_Row As DataRow In My.Forms.Syndromes.TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Edited_Row("Κωδ.").ToString)
                            Dim Row_Index As Integer = My.Forms.Syndromes.TMP_DataSet.Tables("View_Main").Rows.IndexOf(Found_Row)
                            If Row_Index >= 0 Then My.Forms.Syndromes.TMP_DataSet.Tables("View_Main").Rows(Row_Index).ItemArray = Edited_Row.ItemArray
                        Next
                    Next

                    ' This is the same renewal lookup as in the edit handler, keyed here by the
                    ' deleted purchase's item code.
                    Dim Kwdikoi_Ananewsewn As String = RETURN_SINGLE_VALUE("SELECT
                        GROUP_CONCAT(ananewseis.nr01)
                    FROM [DEM_DB].m0_syndromes_ananewseis       AS `ananewseis`
                    LEFT JOIN [DEM_DB].m0_syndromes             AS `syndromes` ON ananewseis.nr01_syndromhs = syndromes.nr01
                    LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `yphresies` ON syndromes.nr01_yphresias  = yphresies.nr01
                    WHERE yphresies.nr01_eidous_katakermatismou = '" & Kwd_Eidous_Katakermatismou & "'")

                    My.Forms.Syndromes.Fr_Search_After_Add_Edit_GV_Ananewseis(Kwdikoi_Ananewsewn)
                    For Each Edited_Row As DataRow In My.Forms.Syndromes.TMP_DataSet.Tables("View_Ananewseis_Edited_Rows").Rows
                        For Each Found_Row As DataRow In My.Forms.Syndromes.TMP_DataSet.Tables("View_Ananewseis").Select("[Κωδ.] = " & Edited_Row("Κωδ.").ToString)
                            Dim Row_Index As Integer = My.Forms.Syndromes.TMP_DataSet.Tables("View_Ananewseis").Rows.IndexOf(Found_Row)
                            If Row_Index >= 0 Then My.Forms.Syndromes.TMP_DataSet.Tables("View_Ananewseis").Rows(Row_Index).ItemArray = Edited_Row.ItemArray
                        Next
                    Next

                End If
            End If

        Catch ex As Exception : XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Agores_Eidous_Delete_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        Finally
            ' The lock release runs after the delete, after a refusal, and after an error alike.
            Unlock_Record_After_Edit("m0_syndromes_eidh_katakermatismou_agores", ID)
        End Try

    End Sub

#Region "Ανανέωση Πλέγματος(Grid) [View_Main]"

    ''' <summary>
    ''' Fills the two halves of Query_GV_List. The first half is limited to the service with nr01 =
    ''' ID and katakermatismos_enabled False. The second half gets the condition Eidh_k.nr01 &lt; 0.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)

        Dim SqlGrid As String = Query_GV_List

        SqlGrid = SqlGrid.Replace("[%%WHERE_1%%]", "WHERE yphresies.katakermatismos_enabled = False AND Yphresies.nr01 = " & ID)
        SqlGrid = SqlGrid.Replace("[%%HAVING_1%%]", "")
        SqlGrid = SqlGrid.Replace("[%%GROUPBY_1%%]", "GROUP BY Yphresies.nr01")
        SqlGrid = SqlGrid.Replace("[%%ORDER_1%%]", "")
        SqlGrid = SqlGrid.Replace("[%%WHERE_2%%]", "WHERE Eidh_k.nr01 < 0")
        SqlGrid = SqlGrid.Replace("[%%HAVING_2%%]", "")
        SqlGrid = SqlGrid.Replace("[%%GROUPBY_2%%]", "GROUP BY Eidh_k.nr01")
        SqlGrid = SqlGrid.Replace("[%%ORDER_2%%]", "")

        ' DataSet.Tables.Add throws if a table with the same name already exists. The previous
        ' scratch table is therefore removed before the new result is added.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(SqlGrid, "View_Main_Edited_Rows"))

    End Sub
    ''' <summary>
    ''' The mirror of the helper above: the first half gets Yphresies.nr01 &lt; 0, and the second
    ''' half is limited to the item with Eidh_k.nr01 equal to ID. This is the helper the edit
    ''' handler uses for the item's row.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List_For_Katakermatismenh_Eggrafh(ID As Long)

        Dim SqlGrid As String = Query_GV_List

        SqlGrid = SqlGrid.Replace("[%%WHERE_1%%]", "WHERE yphresies.katakermatismos_enabled = False AND Yphresies.nr01 < 0")
        SqlGrid = SqlGrid.Replace("[%%HAVING_1%%]", "")
        SqlGrid = SqlGrid.Replace("[%%GROUPBY_1%%]", "GROUP BY Yphresies.nr01")
        SqlGrid = SqlGrid.Replace("[%%ORDER_1%%]", "")
        SqlGrid = SqlGrid.Replace("[%%WHERE_2%%]", "WHERE Eidh_k.nr01 = '" & ID & "'")
        SqlGrid = SqlGrid.Replace("[%%HAVING_2%%]", "")
        SqlGrid = SqlGrid.Replace("[%%GROUPBY_2%%]", "GROUP BY Eidh_k.nr01")
        SqlGrid = SqlGrid.Replace("[%%ORDER_2%%]", "")

        ' As above, the old "View_Main_Edited_Rows" must be removed before the new one can be
        ' added under the same name.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(SqlGrid, "View_Main_Edited_Rows"))

    End Sub


#End Region

#Region "Ανανέωση Πλέγματος(Grid) [View_Katakermatismenes_Yphresies]"

    ''' <summary>
    ''' ID is placed unchanged inside IN (...), so it must be a comma-separated list of numbers such
    ''' as "3,7,12". The first half is limited to services with katakermatismos_Enabled True.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_View_Katakermatismenes_Yphresies(ID As String)

        Dim SqlGrid As String = Query_GV_Katakermatismenes_Yphresies

        SqlGrid = SqlGrid.Replace("[%%WHERE%%]", "WHERE yphresies.katakermatismos_Enabled = True AND Yphresies.nr01 IN (" & ID & ")")
        SqlGrid = SqlGrid.Replace("[%%HAVING%%]", "")
        SqlGrid = SqlGrid.Replace("[%%GROUPBY%%]", "GROUP BY Yphresies.nr01")
        SqlGrid = SqlGrid.Replace("[%%ORDER%%]", "")

        ' Replaces any earlier scratch table of this name, for the same duplicate-name reason as
        ' the other helpers.
        If TMP_DataSet.Tables.Contains("View_Katakermatismenes_Yphresies_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Katakermatismenes_Yphresies_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(SqlGrid, "View_Katakermatismenes_Yphresies_Edited_Rows"))

    End Sub


#End Region

#Region "Ανανέωση Πλέγματος(Grid) [View_Agores]"

    ''' <summary>
    ''' Re-queries a single purchase by its nr01 and orders the result by Hm_Agoras. The edit
    ''' handler copies this result over the displayed "View_Agores" row.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_Agores(ID As Integer)

        Dim SqlGrid As String = Query_GV_Agores

        SqlGrid = SqlGrid.Replace("[%%WHERE%%]", "WHERE agores.nr01 = '" & ID & "'")
        SqlGrid = SqlGrid.Replace("[%%HAVING%%]", "")
        SqlGrid = SqlGrid.Replace("[%%GROUPBY%%]", "")
        SqlGrid = SqlGrid.Replace("[%%ORDER%%]", "ORDER BY Hm_Agoras")

        ' The scratch table is recreated on every call, so its loop in the edit handler sees only
        ' the latest result.
        If TMP_DataSet.Tables.Contains("View_Agores_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Agores_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(SqlGrid, "View_Agores_Edited_Rows"))

    End Sub

#End Region

#End Region

End Class
