' Runs the order list's add, edit, store-change and merge actions against the grid GV_List and the
' tables held in TMP_DataSet. Each action that changes an existing order first checks that the
' focused row has a non-empty code. It then takes a lock through Lock_Record_For_Edit and opens a
' dialog or picker. On success it calls Fr_Search_After_Add_Edit_GV_List, which re-runs the list
' query for one ID into "View_Main_Edited_Rows", and that row is copied or imported into
' "View_Main". Locks are released and dialogs disposed in Finally blocks, so an Exit Sub inside
' Try still reaches them. A merge also fills "A58_Merge", and Fr_Construct_FPA_Values reads that
' table to rebuild the target order's totals.
Partial Public Class Paraggelies
    Inherits DevExpress.XtraEditors.XtraForm



    ''' <summary>
    ''' Opens Paraggelies_Allagh_Katasthma in edit mode for the focused order, then refreshes that
    ''' order's row in View_Main in place.
    ''' </summary>
    Private Sub On_Allagh_Katasthmatos(sender As Object, e As EventArgs)

        ' Starts at -1 so the unlock in Finally has a value even when validation exits before a
        ' code is read.
        Dim Edit_ID As Long = -1

        Try

            ' OrElse short-circuits, so the cell is read only after RowCount and FocusedRowHandle
            ' have passed; a negative handle never reaches GetRowCellValue.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim Focused_Position As Long = GV_List.FocusedRowHandle
            Edit_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))


            ' A failed lock exits here, but Finally still runs and calls the unlock with this
            ' Edit_ID.
            If Not Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, Edit_ID) Then Exit Sub

            With Paraggelies_Allagh_Katasthma

                .Do_Edit = True
                .Do_Edit_ID = Edit_ID

                If .ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' Reloads only this order, so View_Main_Edited_Rows normally holds the single
                    ' refreshed row.
                    Fr_Search_After_Add_Edit_GV_List(Edit_ID)


                    ' ItemArray assignment is positional, so the refreshed query must return
                    ' View_Main's columns in the same order.
                    For Each Edited_Row As System.Data.DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows

                        ' Select returns an array snapshot, so overwriting rows inside the loop
                        ' does not disturb the enumeration.
                        For Each Main_Table_Row As System.Data.DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Edit_ID)

                            ' IndexOf gives -1 for a row outside the collection, and the check
                            ' below skips that case.
                            Dim DT_Main_Index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(Main_Table_Row)

                            If DT_Main_Index >= 0 Then
                                TMP_DataSet.Tables("View_Main").Rows(DT_Main_Index).ItemArray = Edited_Row.ItemArray
                            End If

                        Next

                    Next

                End If

            End With

        Catch EX As Exception

            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (On_Allagh_Katasthmatos)." & vbNewLine & "Σφάλμα: " & EX.Message & " " & If(EX.InnerException IsNot Nothing, EX.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Runs after success, cancel or error, releasing whatever ID was locked or -1 if none
            ' was read.
            Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, Edit_ID)

            Paraggelies_Allagh_Katasthma.Dispose()

        End Try

    End Sub


    ''' <summary>
    ''' Moves every line of the focused order into an order the user picks, deletes the source
    ''' order, then recalculates the target's totals, VAT columns and line numbers.
    ''' </summary>
    Private Sub On_Merge_To_Other_Order(sender As Object, e As EventArgs)

        ' Both values are preset so Finally can tell which locks to release; IsNumeric("") is
        ' False, so the target unlock is skipped when no target was chosen.
        Dim Delete_ID As Integer = -1
        Dim New_ID As String = ""


        Try

            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            Dim Listed_Row_Handle As Integer = GV_List.FocusedRowHandle
            Delete_ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")


            ' The order counts as active only if a33 has at least one row whose p01 equals the
            ' row's status code and whose p03, p05 and p05_1 are all 0; the code is escaped with
            ' MySqlHelper.EscapeString before concatenation.
            Dim Active_Order_Status As Boolean = (Mod_SQL_Functions.RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [PEG_DB].a33 " &
                                                  "WHERE p03 = 0 AND p05 = 0 AND p05_1 = 0 AND p01 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(GV_List.GetRowCellValue(Listed_Row_Handle, "Κωδ. Κατάστασης").ToString) & "'") > 0)

            If Not Active_Order_Status Then

                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η Κατάσταση της Παραγγελίας που έχετε επιλέξει δεν δηλώνει [Ενεργή Παραγγελία].", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub

            End If


            ' Source order is locked before the picker opens, so it cannot be edited elsewhere
            ' while the target is chosen.
            If Not Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, Delete_ID) Then Exit Sub


            Dim OPL As New Pick_Order_Layout

            If DevExpress.XtraEditors.XtraDialog.Show(OPL, "Επιλέξτε την Παραγγελία, στην οποία θα μεταφερθούν τα είδη.", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then

                New_ID = OPL.Selected_ID

                ' An empty or non-numeric pick goes to the Else below, which reports that no
                ' target was chosen; Cancel on the picker shows nothing.
                If New_ID <> "" AndAlso IsNumeric(New_ID) Then

                    ' Exiting here still reaches Finally, which calls the unlock for both the
                    ' source ID and this numeric target ID.
                    If Not Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, CInt(New_ID)) Then Exit Sub

                    If DevExpress.XtraEditors.XtraMessageBox.Show("Να γίνει συγχώνευση ειδών από την Παραγγελία [Κωδ. " & Delete_ID & "] στην Παραγγελία [Κωδ. " & New_ID & "] ?" & vbNewLine & vbNewLine &
                                                                  "Η κίνηση είνα οριστική και αμετάκλητη.", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                        ' One string variable is reused for each SQL statement of the merge, in
                        ' order: move lines, recalculate header, renumber.
                        Dim Merge_SQL As String


                        '--------------------- 1η φάση - Μεταφορά ειδών ---------------------------------

                        Merge_SQL = "UPDATE [PEG_DB].a58 SET " & vbNewLine &
                                    "p00 = '" & New_ID & "', " & vbNewLine &
                                    GET_REM_For_ERP_Update() &
                                    "WHERE p00 = '" & Delete_ID & "'"

                        ' Phase one repoints every a58 line whose p00 is the source ID to the
                        ' target ID; the source order itself is removed next through
                        ' Move_From_Table_To_Dels.
                        Mod_SQL_Functions.DATABASE_UPDATE(Merge_SQL)


                        '------------------- 2η Φάση - Διαγραφή Παραστατικού --------------------------

                        Mod_SQL_Functions.Move_From_Table_To_Dels("a57", Delete_ID)

                        '------------------------------------------------------------------

                        'Επαναπροσδιορισμός του Παραστατικού Προορισμού...

                        Merge_SQL = "SELECT
                                `Κωδ.`,
                                `Καθαρό`,
                                `Κωδ. Φ.Π.Α`,
                                `Φ.Π.Α (€)`,
                                `Καθαρό` + `Φ.Π.Α (€)` AS `Σύνολο`
                            FROM ( 
                                SELECT
                                    a58.nr01                                            AS `Κωδ.`,
                                    IF(a57.p07 = 1, (a58.v107 - a58.v105a), a58.v107)   AS `Καθαρό`,
                                    a58.v108                                            AS `Κωδ. Φ.Π.Α`,
                                    a58.v105a                                           AS `Φ.Π.Α (€)`
                                FROM [PEG_DB].a58
                                LEFT JOIN [PEG_DB].a57 ON a58.p00  = a57.nr01           /* Παραγγελία */
                                WHERE a58.p00 = '" & New_ID & "'
                                ) AS `Table1`
                            ORDER BY `Κωδ.`"


                        ' DataTableCollection.Add throws on a duplicate table name, so any
                        ' A58_Merge left by an earlier merge is dropped first.
                        If TMP_DataSet.Tables.Contains("A58_Merge") Then TMP_DataSet.Tables.Remove("A58_Merge")

                        ' Net is v107 minus v105a when the order's p07 is 1, otherwise v107; total
                        ' is net plus VAT. Example: v107 = 124 and v105a = 24 give net 100 and
                        ' total 124 with p07 = 1, or net 124 and total 148 otherwise.
                        TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Merge_SQL, "A58_Merge"))

                        ' With no rows the sums come back as DBNull and the conversion to Decimal
                        ' throws, sending control to Catch after the earlier updates have already
                        ' run.
                        Dim Total_Clean As Decimal = TMP_DataSet.Tables("A58_Merge").Compute("SUM([Καθαρό])", "")
                        Dim Total_FPA As Decimal = TMP_DataSet.Tables("A58_Merge").Compute("SUM([Φ.Π.Α (€)])", "")
                        Dim Total_Total As Decimal = TMP_DataSet.Tables("A58_Merge").Compute("SUM([Σύνολο])", "")

                        ' "F2" with US_Culture writes a dot decimal and no group separator
                        ' whatever the UI culture, e.g. 1234.5 becomes '1234.50'.
                        Merge_SQL = "UPDATE [PEG_DB].A57 SET " & vbNewLine &
                                    "p0100  = '" & Total_Clean.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                    "p0105  = '" & Total_FPA.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                    "p0109  = '" & Total_Total.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine & vbNewLine &
                                    Fr_Construct_FPA_Values(False) & vbNewLine &
                                    GET_REM_For_ERP_Update() &
                                    "WHERE nr01 = '" & New_ID & "'"


                        Mod_SQL_Functions.DATABASE_UPDATE(Merge_SQL)


                        '------------ Επαναπροσδιορισμός α/α Γραμμών -----------------------------

                        Dim Line_Counter As Integer = 1

                        ' Lines are numbered 1, 2, 3 in the order the query returned them. The
                        ' query orders them by line code.
                        For Each Merge_Line As DataRow In TMP_DataSet.Tables("A58_Merge").Rows

                            ' One UPDATE is issued per line, so three merged lines give three
                            ' statements setting vd100 to 1, 2 and 3.
                            Merge_SQL = "UPDATE [PEG_DB].a58 SET vd100 = '" & Line_Counter.ToString & "' WHERE nr01 = '" & Merge_Line("Κωδ.").ToString & "'"

                            Mod_SQL_Functions.DATABASE_UPDATE(Merge_SQL)

                            Line_Counter += 1

                        Next

                        '---------------------------- Τέλος ------------------------------------

                        'Αφαίρεση εγγραφής διαγραφής από τους πίνακες της φόρμας.
                        For Each Main_Table_Row As System.Data.DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Delete_ID)
                            ' Select returns a snapshot array, so removing the matching rows
                            ' inside this loop is allowed.
                            TMP_DataSet.Tables("View_Main").Rows.Remove(Main_Table_Row)
                        Next

                        ' Refreshes the target order's row so its new totals replace the stale
                        ' values shown in the grid.
                        Fr_Search_After_Add_Edit_GV_List(CInt(New_ID))

                        'Μεταφορά αλλαγών στο TreeView_View_Main.
                        For Each Edited_Row As System.Data.DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows

                            ' Same positional ItemArray copy as in the edit paths, keyed on the
                            ' target ID.
                            For Each Main_Table_Row As System.Data.DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & CInt(New_ID))

                                Dim DT_Main_Index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(Main_Table_Row)

                                If DT_Main_Index >= 0 Then
                                    TMP_DataSet.Tables("View_Main").Rows(DT_Main_Index).ItemArray = Edited_Row.ItemArray
                                End If

                            Next

                        Next

                    End If


                Else

                    DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν επιλέξατε Παραγγελία προορισμού.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                End If

            End If

        Catch ex As Exception

            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (On_Merge_To_Other_Order)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, Delete_ID)

            ' Releases the target only when a numeric target ID was picked.
            If IsNumeric(New_ID) Then Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, CInt(New_ID))

        End Try

    End Sub

    ''' <summary>
    ''' Sums A58_Merge per VAT code into net (column 0) and VAT (column 1), then renders codes 1 to
    ''' 9 either as an INSERT value list (For_Add True) or as p20x/p30x SET clauses. Example: two
    ''' code-2 lines with net 10 and 5 and VAT 2.40 and 1.20 give "p202 = '15.00', p302 = '3.60', ".
    ''' Both forms end in a trailing comma, so the caller must follow them with more SET or value
    ''' text.
    ''' </summary>
    Private Function Fr_Construct_FPA_Values(ByVal For_Add As Boolean) As String


        ' Bounds are upper indexes, giving a 10 by 2 array for codes 0 to 9.
        Dim FPA_Totals(9, 1) As Decimal

        For Each Merge_Line As DataRow In TMP_DataSet.Tables("A58_Merge").Rows
            ' The VAT code is used directly as the index, so a code outside 0 to 9 throws
            ' IndexOutOfRangeException; code 0 is summed but never written, since the loops start
            ' at 1.
            FPA_Totals(Merge_Line("Κωδ. Φ.Π.Α"), 0) += CDec(Merge_Line("Καθαρό"))
            FPA_Totals(Merge_Line("Κωδ. Φ.Π.Α"), 1) += CDec(Merge_Line("Φ.Π.Α (€)"))
        Next


        Dim FPA_Values As String = ""

        Select Case For_Add

            Case True

                For L1 As Integer = 1 To 9
                    ' Produces 18 quoted values, net then VAT for codes 1 to 9, each followed by
                    ' ", ".
                    FPA_Values &= "'" & FPA_Totals(L1, 0).ToString("F2", US_Culture.NumberFormat) & "', " & "'" & FPA_Totals(L1, 1).ToString("F2", US_Culture.NumberFormat) & "', "
                Next

                Return FPA_Values

            Case Else

                ' Index L1 - 1 maps code 1 to p201 and p301, up to code 9 to p209 and p309.
                Dim All_FPA_Value_Columns1 As New List(Of String) From {"p201", "p202", "p203", "p204", "p205", "p206", "p207", "p208", "p209"}
                Dim All_FPA_Value_Columns2 As New List(Of String) From {"p301", "p302", "p303", "p304", "p305", "p306", "p307", "p308", "p309"}

                For L1 As Integer = 1 To 9
                    FPA_Values &= All_FPA_Value_Columns1(L1 - 1) & " = " & "'" & FPA_Totals(L1, 0).ToString("F2", US_Culture.NumberFormat) & "', " & vbTab &
                                   All_FPA_Value_Columns2(L1 - 1) & " = " & "'" & FPA_Totals(L1, 1).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine
                Next

        End Select

        ' Reached only from Case Else, because Case True returns inside its branch.
        Return FPA_Values

    End Function

    Private Sub Bar_Button_Settings_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Bar_Button_Settings.ItemClick
        Paraggelies_Proepiloges.ShowDialog()
    End Sub

    Private Sub BAR_BTN_Settings_Pososta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_Pososta.ItemClick
        Paraggelies_pososta_settings.ShowDialog()
    End Sub

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub


    ''' <summary>
    ''' Opens Paraggelies_Add_Edit for a new order and, when it reports a positive Last_Inserted_ID,
    ''' appends the new row to View_Main and focuses it in the grid. No lock is taken because the
    ''' record did not exist before.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()

        Try

            With Paraggelies_Add_Edit

                .Do_Edit = False

                If .ShowDialog = Windows.Forms.DialogResult.OK AndAlso Paraggelies_Add_Edit.Last_Inserted_ID > 0 Then

                    Dim Focus_ID As Long = Paraggelies_Add_Edit.Last_Inserted_ID
                    Dim Locate_Row_Handle As Integer = -1

                    Fr_Search_After_Add_Edit_GV_List(Focus_ID)

                    For Each Edited_Row As System.Data.DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' ImportRow adds a copy, unlike the edit paths, which overwrite an
                        ' existing row.
                        TMP_DataSet.Tables("View_Main").ImportRow(Edited_Row)
                    Next

                    ' Searches column Κωδ. from row 0 by display text; a negative handle means the
                    ' row was not found, and the focus change is skipped.
                    Locate_Row_Handle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Focus_ID.ToString)

                    If Locate_Row_Handle >= 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(Locate_Row_Handle)
                        GV_List.FocusedRowHandle = Locate_Row_Handle
                    End If

                End If

            End With

        Catch ex As Exception

            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbNewLine & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            Paraggelies_Add_Edit.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Turns the list query template Query_GV_List into a single-order query by filling its
    ''' placeholders. For ID 57 the WHERE becomes "WHERE a57.nr01 = 57" with no HAVING. Each call
    ''' replaces View_Main_Edited_Rows, so callers read it before the next call.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ByVal ID As Long)

        Dim sWhere As String = Query_GV_List

        sWhere = sWhere.Replace("[%%WHERE%%]", "WHERE a57.nr01 = " & ID)
        sWhere = sWhere.Replace("[%%HAVING%%]", "")
        sWhere = sWhere.Replace("[%%GROUP%%]", "GROUP BY a57.nr01")
        sWhere = sWhere.Replace("[%%ORDER%%]", "ORDER BY a57.nr01 DESC")

        ' The old table is removed first because adding a second table with the same name would
        ' throw.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(sWhere, "View_Main_Edited_Rows"))

    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick

        Fr_Edit_Record_GV_List()

    End Sub

    ''' <summary>
    ''' Edits the focused order in Paraggelies_Add_Edit, but only when its status grants edit
    ''' rights, then refreshes that row in View_Main.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()

        Dim Edit_ID As Integer = -1

        Try

            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim Focus_Position As Integer = GV_List.FocusedRowHandle
            Edit_ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            Dim Edit_Katastasi_Code As String = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ. Κατάστασης").ToString
            ' The status code is matched as a quoted string in the DataTable filter against
            ' Dikaiwmata_Katastasewn.
            Dim Found_Katastasi_Rows As DataRow() = TMP_DataSet.Tables("Dikaiwmata_Katastasewn").Select("[Κωδ.] = '" & Edit_Katastasi_Code & "'")

            ' First() throws when no rights row matches, which lands in Catch; otherwise only an
            ' Edit value whose text is "True" allows editing.
            If Found_Katastasi_Rows.First().Item("Edit").ToString() <> "True" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Ο Τύπος Κατάστασης της Παραγγελίας δεν επιτρέπει την τροποποίηση.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The rights check runs before locking, so a refused status never takes a lock.
            If Not Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, Edit_ID) Then Exit Sub

            With Paraggelies_Add_Edit

                .Do_Edit = True
                .Do_Edit_ID = Edit_ID

                If .ShowDialog = Windows.Forms.DialogResult.OK Then

                    Fr_Search_After_Add_Edit_GV_List(Edit_ID)

                    For Each Edited_Row As System.Data.DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows

                        For Each Main_Table_Row As System.Data.DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Edit_ID)

                            Dim DT_Main_Index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(Main_Table_Row)

                            If DT_Main_Index >= 0 Then
                                TMP_DataSet.Tables("View_Main").Rows(DT_Main_Index).ItemArray = Edited_Row.ItemArray
                            End If

                        Next

                    Next

                End If

            End With

        Catch ex As Exception

            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Runs on every exit path, including the early rights and selection exits, which pass
            ' -1 or an ID that was never locked.
            Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, Edit_ID)

            Paraggelies_Add_Edit.Dispose()

        End Try

    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub


End Class
