' Deletes, adds and edits records in a master-detail grid. Master rows come from m0_syndromes and
' detail rows from m0_syndromes_ananewseis. Each action checks the user's permission, reads the
' focused grid row and changes the database. It then patches the in-memory DataTables View_Main
' and View_Ananewseis in place instead of reloading the grid: the Fr_Search_After_Add_Edit helpers
' rerun the Query_GV_List template narrowed to the affected keys into View_Main_Edited_Rows, and
' callers copy those rows over the matching View_Main rows. Detail add and edit set properties on
' the shared Syndromes_Ananewsh dialog before ShowDialog and dispose it in Finally.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient

Partial Public Class Syndromes_Send_Info
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Deletes the focused master record and all its detail rows after a permission check, a record
    ''' lock and two confirmations. It then recalculates allocation for the years those detail rows
    ''' covered and drops the record from View_Main.
    ''' </summary>
    Private Sub Fr_Syndromh_Delete()
        ' Starts at -1 so the unlock in Finally receives -1 rather than a real key when the method
        ' leaves before the focused row is read.
        Dim ID As Integer = -1

        Try

            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Διαγραφή Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Treats an empty Query_GV_List, an empty grid, no focused row or an empty Κωδ. cell
            ' alike, as no selection.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The Κωδ. cell value is converted implicitly to Integer, so it must hold a numeric
            ' key.
            ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")
            ' If the lock is refused the method returns, yet Finally still calls
            ' Unlock_Record_After_Edit with this ID.
            If Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then Exit Sub

            If XtraMessageBox.Show("Θέλετε να διαγράψετε την επιλεγμένη εγγραφή [Κωδ. " & ID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The Κωδ. Υπηρεσίας value is escaped because it is placed inside a quoted SQL
                    ' literal.
                    Dim SQL_ID_Eidous As String = RETURN_SINGLE_VALUE("SELECT nr01_eidous_katakermatismou FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & MySqlHelper.EscapeString(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Κωδ. Υπηρεσίας")).ToString) & "'")
                    ' This list has no "Πώληση με Κατακερματισμό" column; a service sells with
                    ' allocation when it names an allocation item (the service editor stores 0 otherwise).
                    Dim Sale_With_Katak As Boolean = Val(SQL_ID_Eidous) > 0

                    ' Stays empty for services without allocation, which also skips the
                    ' recalculation further down.
                    Dim SQL_Years_Katak As String = ""
                    If Sale_With_Katak = True Then
                        ' Must run before the DELETE statements, because once the detail rows are
                        ' gone nothing says which years need recalculating. GROUP_CONCAT returns
                        ' one comma-separated year per detail row, repeating a year when two rows
                        ' share it.
                        SQL_Years_Katak = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(YEAR(Hm_Ananewshs)) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & ID & "'")
                    End If

                    ' The master row goes first, then its detail rows by the nr01_syndromhs key.
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes WHERE nr01 = '" & ID & "'")

                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & ID & "'")

                    ' Skipped when the record had no detail rows, since there are then no years to
                    ' recalculate.
                    If Sale_With_Katak = True AndAlso SQL_Years_Katak <> "" Then
                        Calc_Them_All_Years(SQL_ID_Eidous, SQL_Years_Katak)
                    End If

                    ' Select returns an array, so removing rows from the table inside this loop
                    ' does not disturb the enumeration.
                    For Each DeletedRows As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                        TMP_DataSet.Tables("View_Main").Rows.Remove(DeletedRows)
                    Next

                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If


        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Delete)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' Runs on every exit path, including the permission and selection early exits and a
            ' refused lock.
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a detail row to the focused master record through the Syndromes_Ananewsh dialog. It
    ''' then refreshes the master row, appends the new detail row to View_Ananewseis and focuses
    ''' both rows in the grid.
    ''' </summary>
    Private Sub Fr_Syndromh_Ananewsh_Add()
        Dim ID As Integer = -1

        Try

            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Ανανέωση Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim FocusedRowHandle As Integer = GV_List.FocusedRowHandle
            ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            ' Tells the dialog which master record the new detail row belongs to before it is
            ' shown.
            Syndromes_Ananewsh.ID_Syndromhs = ID
            ' Requires a positive Last_Inserted_ID as well as OK, so an OK result that inserted
            ' nothing changes no table.
            If Syndromes_Ananewsh.ShowDialog() = DialogResult.OK AndAlso Syndromes_Ananewsh.Last_Inserted_ID > 0 Then
                Dim ID_Last_Inserted As Long = Syndromes_Ananewsh.Last_Inserted_ID
                Dim GridRowHandle As Integer = -1

                'Update and Refresh Row Data - Begin
                Fr_Search_After_Add_Edit_GV_List(ID)

                ' View_Main_Edited_Rows holds the master row re-queried after the insert.
                ' Assigning ItemArray copies by column position, so that table must have the same
                ' columns in the same order as View_Main.
                For Each TMP_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    For Each MainDataRow As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                        Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(MainDataRow)
                        If RowIndex >= 0 Then TMP_DataSet.Tables("View_Main").Rows(RowIndex).ItemArray = TMP_Row.ItemArray
                    Next
                Next
                'Update and Refresh Row Data - End


                'Update 2nd table with new row - Begin
                Fr_Search_After_Add_Edit_GV_Ananewseis(ID_Last_Inserted.ToString)
                ' ImportRow copies the freshly queried detail row, values and row state, into the
                ' table bound to the detail view.
                For Each TMP_Row As DataRow In TMP_DataSet.Tables("View_Ananewseis_Edited_Rows").Rows
                    TMP_DataSet.Tables("View_Ananewseis").ImportRow(TMP_Row)
                Next
                'Update 2nd table with new row - End


                'Locate Added Row - Main Table - Begin
                GridRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), ID.ToString)
                ' LocateByDisplayText searches from row 0 and returns a negative handle when the
                ' key is not shown, for example when a filter hides it. In that case nothing is
                ' focused.
                If GridRowHandle >= 0 Then
                    GV_List.ClearSelection()
                    GV_List.SelectRow(GridRowHandle)
                    GV_List.FocusedRowHandle = GridRowHandle
                    GV_List.MakeRowVisible(GridRowHandle)
                    ' The detail view exists only after its master row is expanded, so
                    ' ExpandMasterRow must precede GetDetailView, both using relation index 0.
                    GV_List.ExpandMasterRow(GridRowHandle, 0)


                    ' The detail view is taken to be a BandedGridView.
                    Dim TMP_DetailView As BandedGridView = GV_List.GetDetailView(GridRowHandle, 0)
                    'Locate Added Row - Main Table - End

                    'Locate Added Row - Detail Table - Begin
                    GridRowHandle = TMP_DetailView.LocateByDisplayText(0, TMP_DetailView.Columns("Κωδ."), ID_Last_Inserted.ToString)
                    ' A negative handle here leaves the master row focused with its detail rows
                    ' expanded but none selected.
                    If GridRowHandle >= 0 Then
                        TMP_DetailView.ClearSelection()
                        TMP_DetailView.SelectRow(GridRowHandle)
                        TMP_DetailView.FocusedRowHandle = GridRowHandle
                        TMP_DetailView.MakeRowVisible(GridRowHandle)
                    End If
                    'Locate Added Row - Detail Table - End
                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Ananewsh_Add). // ID = " & ID & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Disposes the dialog on every exit path, including the early exits before it is
            ' shown.
            Syndromes_Ananewsh.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Edits the focused detail row, but only when it is the newest detail row of its master
    ''' record. Afterwards it refreshes that master row and that detail row in the in-memory tables.
    ''' </summary>
    Private Sub Fr_Syndromh_Ananewsh_Edit()
        Dim ID As Long = -1
        Dim ID_Syndromhs As Integer

        Try

            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Διαχείριση Ανανέωσης Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' FocusedView can be the master view or an expanded detail view; only a banded view
            ' named View_Ananewseis counts as a selected detail row.
            Dim TMP_View As BandedGridView = If(TypeOf Grid_List.FocusedView Is BandedGridView, CType(Grid_List.FocusedView, BandedGridView), Nothing)
            If TMP_View Is Nothing OrElse TMP_View.Name <> "View_Ananewseis" OrElse TMP_View.RowCount < 1 OrElse TMP_View.FocusedRowHandle < 0 OrElse TMP_View.GetRowCellValue(TMP_View.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim FocusedRowHandle As Integer = TMP_View.FocusedRowHandle
            ID = CInt(TMP_View.GetRowCellValue(TMP_View.FocusedRowHandle, "Κωδ."))

            ' Only the detail row with the highest nr01 under its master may be edited. For
            ' example, with detail keys 10, 14 and 17 under one master, editing 14 is refused
            ' because 14 < 17.
            If ID < RETURN_SINGLE_VALUE_LONG("SELECT MAX(nr01) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & MySqlHelper.EscapeString(TMP_View.GetRowCellValue(TMP_View.FocusedRowHandle, "Κωδ. Συνδρομής").ToString) & "'") Then
                XtraMessageBox.Show("Δεν επιτρέπεται τροποποίηση, παρά μόνο στην τελευταία ανανέωση της συνδρομής.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Locks the detail record under the detail table name, not the master record.
            If Lock_Record_For_Edit(SQL_Table_Name_View2, ID) = False Then Exit Sub
            ' Do_Edit and Do_Edit_ID switch the shared dialog from inserting to editing this
            ' detail key.
            Syndromes_Ananewsh.Do_Edit = True
            Syndromes_Ananewsh.Do_Edit_ID = ID
            ID_Syndromhs = TMP_View.GetRowCellValue(TMP_View.FocusedRowHandle, "Κωδ. Συνδρομής")
            Syndromes_Ananewsh.ID_Syndromhs = ID_Syndromhs

            ' Only an OK result triggers the refresh; any other result leaves the in-memory tables
            ' untouched.
            If Syndromes_Ananewsh.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Update and Refresh main table data row - Begin
                Fr_Search_After_Add_Edit_GV_List(ID_Syndromhs)
                ' The master row is refreshed too, because editing a detail row can change its
                ' re-queried values.
                For Each TMP_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    For Each MainDataRow As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID_Syndromhs)
                        Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(MainDataRow)
                        If RowIndex >= 0 Then TMP_DataSet.Tables("View_Main").Rows(RowIndex).ItemArray = TMP_Row.ItemArray
                    Next
                Next
                'Update and Refresh main table data row - End


                'Update to 2nd Grid  - Begin
                Fr_Search_After_Add_Edit_GV_Ananewseis(ID.ToString)
                ' Re-queries the edited detail row and overwrites its View_Ananewseis copy by
                ' column position, as is done for the master row.
                For Each TMP_Row As DataRow In TMP_DataSet.Tables("View_Ananewseis_Edited_Rows").Rows
                    For Each MainDataRow As DataRow In TMP_DataSet.Tables("View_Ananewseis").Select("[Κωδ.] = " & ID)
                        Dim RowIndex As Integer = TMP_DataSet.Tables("View_Ananewseis").Rows.IndexOf(MainDataRow)
                        If RowIndex >= 0 Then TMP_DataSet.Tables("View_Ananewseis").Rows(RowIndex).ItemArray = TMP_Row.ItemArray
                    Next
                Next
                'Update to 2nd Grid  - End
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Ananewsh_Edit)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' Unlock and dispose also run after the permission or selection checks exit early,
            ' with ID still -1 then.
            Unlock_Record_After_Edit(SQL_Table_Name_View2, ID)
            Syndromes_Ananewsh.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the newest detail row of a master record after two confirmations. It then
    ''' recalculates allocation for the years that master's detail rows covered and refreshes the
    ''' master row.
    ''' </summary>
    Private Sub Fr_Syndromh_Ananewsh_Delete()
        Dim ID As Long = -1
        Dim ID_Syndromhs As Integer
        Dim SQL_ID_Eidous As String

        Try

            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Διαγραφή Ανανέωσης Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Any GridView is accepted here, so the name check below decides whether a detail row
            ' is focused.
            Dim TMP_View As GridView = If(TypeOf Grid_List.FocusedView Is GridView, CType(Grid_List.FocusedView, GridView), Nothing)
            If TMP_View.Name <> "View_Ananewseis" OrElse TMP_View.RowCount < 1 OrElse TMP_View.FocusedRowHandle < 0 OrElse TMP_View.GetRowCellValue(TMP_View.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim FocusedRowHandle As Integer = TMP_View.FocusedRowHandle
            ID = CInt(TMP_View.GetRowCellValue(TMP_View.FocusedRowHandle, "Κωδ."))

            ID_Syndromhs = TMP_View.GetRowCellValue(TMP_View.FocusedRowHandle, "Κωδ. Συνδρομής")
            ' Same newest-row rule as editing: a detail key below the master's maximum nr01 is
            ' refused.
            If ID < RETURN_SINGLE_VALUE_LONG("SELECT MAX(nr01) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & ID_Syndromhs.ToString & "'") Then
                XtraMessageBox.Show("Δεν επιτρέπεται διαγραφή, παρά μόνο στην τελευταία ανανέωση της συνδρομής.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If


            ' No lock is taken. The method only stops when Record_Is_Locked_By_User reports True,
            ' so nothing needs unlocking afterwards.
            If Record_Is_Locked_By_User(SQL_Table_Name_View2, ID) = True Then Exit Sub
            If XtraMessageBox.Show("Θέλετε να διαγράψετε την επιλεγμένμη εγγραφή [Κωδ. " & ID & "] ανανέωσης της συνδρομής ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    'Delete in DB - Begin
                    SQL_ID_Eidous = RETURN_SINGLE_VALUE("SELECT nr01_yphresias FROM [DEM_DB].m0_syndromes WHERE nr01 = '" & ID_Syndromhs.ToString & "'")

                    ' Drops a table left from an earlier run, so its presence after the DELETE
                    ' means the years were collected in this run.
                    If TMP_DataSet.Tables.Contains("Refresh_Katakermatismos_Values") Then TMP_DataSet.Tables.Remove("Refresh_Katakermatismos_Values")
                    ' Years are gathered only when the service has allocation enabled, and before
                    ' the DELETE so the deleted row's year is included. DISTINCT gives one row per
                    ' year.
                    If RETURN_SINGLE_VALUE("SELECT katakermatismos_Enabled FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & SQL_ID_Eidous & "'") = True Then
                        Dim SQL_Refresh_Katakermatismos_Values As String = "SELECT DISTINCT YEAR(Hm_Ananewshs) AS `Έτος` FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & ID_Syndromhs & "'"

                        If TMP_DataSet.Tables.Contains("Refresh_Katakermatismos_Values") Then TMP_DataSet.Tables.Remove("Refresh_Katakermatismos_Values")
                        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Refresh_Katakermatismos_Values, "Refresh_Katakermatismos_Values"))
                    End If

                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01 = '" & ID & "'")

                    If TMP_DataSet.Tables.Contains("Refresh_Katakermatismos_Values") Then
                        ' Calc_Them takes the service's split item, not the service.
                        SQL_ID_Eidous = RETURN_TABLE_PARAMS("SELECT nr01_eidous_katakermatismou FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = @p0", "Eidos", SQL_ID_Eidous).Rows(0)(0).ToString
                        ' Calc_Them runs once per distinct year with the allocation item key read
                        ' just above.
                        For Each Ek_Row As DataRow In TMP_DataSet.Tables("Refresh_Katakermatismos_Values").Rows
                            Calc_Them(SQL_ID_Eidous, Ek_Row("Έτος").ToString)
                        Next
                    End If
                    'Delete in DB - End


                    'Delete in Tables - Begin
                    For Each DeletedRows As DataRow In TMP_DataSet.Tables("View_Ananewseis").Select("[Κωδ.] = " & ID)
                        ' The rows come from the array Select returned, so removing them does not
                        ' disturb the loop.
                        TMP_DataSet.Tables("View_Ananewseis").Rows.Remove(DeletedRows)
                    Next
                    'Delete in Tables - End


                    'Update to 1st Grid  - Begin
                    Fr_Search_After_Add_Edit_GV_List(ID_Syndromhs)
                    ' Re-queries the master row now that the detail row is gone and copies it over
                    ' View_Main by column position.
                    For Each TMP_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        For Each MainDataRow As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID_Syndromhs)
                            Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(MainDataRow)
                            If RowIndex >= 0 Then TMP_DataSet.Tables("View_Main").Rows(RowIndex).ItemArray = TMP_Row.ItemArray
                        Next
                    Next
                    'Update to 1st Grid  - End


                    XtraMessageBox.Show("Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Ananewsh_Add). // ID = " & ID & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'TMP Query for Tables
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)
        ' Query_GV_List is a template with [%%WHERE%%], [%%HAVING%%], [%%GROUP%%] and [%%ORDER%%]
        ' placeholders. Here they are filled to return only the master row with key ID, grouped
        ' per master key, with no HAVING or ORDER clause.
        Dim TMP_SQL_Search As String = Query_GV_List

        TMP_SQL_Search = TMP_SQL_Search.Replace("[%%WHERE%%]", "WHERE Syndromes.nr01 = " & ID)
        TMP_SQL_Search = TMP_SQL_Search.Replace("[%%HAVING%%]", "")
        TMP_SQL_Search = TMP_SQL_Search.Replace("[%%GROUP%%]", "GROUP BY Syndromes.nr01")
        TMP_SQL_Search = TMP_SQL_Search.Replace("[%%ORDER%%]", "")

        ' The result always replaces any earlier View_Main_Edited_Rows table, and callers read it
        ' right after this call.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL_Search, "View_Main_Edited_Rows"))
    End Sub
    ''' <summary>
    ''' Re-queries every master row whose service points to allocation item ID and leaves them in
    ''' View_Main_Edited_Rows for a caller to copy over View_Main.
    ''' </summary>
    Public Sub Fr_Search_After_Add_Edit_GV_List_From_Yphresies(ID As Long)
        Dim TMP_SQL_Search As String

        ' GROUP_CONCAT joins the matching master keys into a comma-separated list for an IN
        ' clause. For example, keys 3, 8 and 15 give IN (3,8,15).
        Dim SQL_Eidos_Syndromhs As String = RETURN_SINGLE_VALUE("SELECT
                GROUP_CONCAT(syndromes.nr01)
            FROM [DEM_DB].m0_syndromes                  AS `syndromes`
            LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `yphresies` ON syndromes.nr01_yphresias = yphresies.nr01
            WHERE yphresies.nr01_eidous_katakermatismou = '" & ID & "'")
        ' With no matching master rows the clause becomes IN (NULL), which matches no row rather
        ' than leaving the SQL as IN ().
        If String.IsNullOrEmpty(SQL_Eidos_Syndromhs) Then SQL_Eidos_Syndromhs = "NULL"

        TMP_SQL_Search = Query_GV_List

        TMP_SQL_Search = TMP_SQL_Search.Replace("[%%WHERE%%]", "WHERE Syndromes.nr01 IN (" & SQL_Eidos_Syndromhs & ")")
        TMP_SQL_Search = TMP_SQL_Search.Replace("[%%HAVING%%]", "")
        TMP_SQL_Search = TMP_SQL_Search.Replace("[%%GROUP%%]", "GROUP BY Syndromes.nr01")
        TMP_SQL_Search = TMP_SQL_Search.Replace("[%%ORDER%%]", "")

        ' Stored under the same table name as the single-row refresh, so a caller's copy loop
        ' works the same for both helpers.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL_Search, "View_Main_Edited_Rows"))
    End Sub

End Class
