' Handles two right-click menu actions on the Yphresies form: deleting a service and adding a
' purchase. The delete handler reads the focused grid row to choose between an
' m0_syndromes_eidh_katakermatismou entry and a single m0_syndromes_yphresies row. It removes the
' dependent database rows, children before parents, and then prunes the matching rows from this
' form's TMP_DataSet and from the Syndromes form's dataset. The add handler opens the
' Eidh_Katakermatismou_Agores_Add_Edit dialog, and after an insert it calls the
' Fr_Search_After_Add_Edit_* helpers. Each helper fills a "..._Edited_Rows" table, whose rows are
' then copied over, or imported into, the rows the grids display.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Table - Grid Declarations"

#End Region

#Region "Right Click Menu Functions"

    ''' <summary>
    ''' Runs in a fixed order: access check, selection check, choice of ID and table, lock check,
    ''' two confirmations, database deletes, then removal of rows from the in-memory grids. The
    ''' Finally block calls Unlock_Record_After_Edit on every exit path, including the early Exit
    ''' Sub ones.
    ''' </summary>
    Private Sub BTN_Yphresia_Delete_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Yphresia_Delete.ItemClick
        ' -1 stands for "no record chosen" and is the value the Finally block passes to the unlock
        ' call if the method leaves before an ID is read.
        Dim Yphresia_ID As Integer = -1
        Dim Syndromes_str As String
        Try

            If Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Διαγραφή Υπηρεσίας") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The check that follows accepts only the View_Main and
            ' View_Katakermatismenes_Yphresies views. It also needs both query strings to be
            ' non-empty, at least one row, a focused data row (handle >= 0) and a non-empty Κωδ.
            ' cell in that row.
            Dim TMP_GV_LIST As BandedGridView = TryCast(Grid_List.FocusedView, BandedGridView)
            '-----------------------------------
            If Query_GV_List = "" OrElse Query_GV_Katakermatismenes_Yphresies = "" OrElse {"View_Main", "View_Katakermatismenes_Yphresies"}.Contains(TMP_GV_LIST.Name) = False OrElse TMP_GV_LIST.RowCount < 1 OrElse TMP_GV_LIST.FocusedRowHandle < 0 OrElse TMP_GV_LIST.GetRowCellValue(TMP_GV_LIST.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            '-----------------------------------
            If TMP_GV_LIST.Name = "View_Main" AndAlso CInt(TMP_GV_LIST.GetRowCellValue(TMP_GV_LIST.FocusedRowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού")) > 0 Then
                ' In View_Main, a positive Κωδ. Υπηρεσίας Κατακερματισμού marks the row as an
                ' eidh_katakermatismou entry, so that ID and table are used and RDG_Typos is set
                ' to "2". Otherwise the row's own Κωδ. and m0_syndromes_yphresies are used, with
                ' type "1". SQL_Table_Name and Yphresia_ID chosen here are also what the lock
                ' check and the Finally unlock receive.
                Yphresia_ID = TMP_GV_LIST.GetRowCellValue(TMP_GV_LIST.FocusedRowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού")
                SQL_Table_Name = "m0_syndromes_eidh_katakermatismou"
                Yphresies_Add_Edit.RDG_Typos.EditValue = "2"
            Else
                Yphresia_ID = TMP_GV_LIST.GetRowCellValue(TMP_GV_LIST.FocusedRowHandle, "Κωδ.")
                SQL_Table_Name = "m0_syndromes_yphresies"
                Yphresies_Add_Edit.RDG_Typos.EditValue = "1"
            End If
            ' A negative ID is rejected here, after the table choice, before any lock or delete
            ' takes place.
            If Yphresia_ID < 0 Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            '-----------------------------------.
            If Record_Is_Locked_By_User(SQL_Table_Name, Yphresia_ID) Then Exit Sub

            ' Both confirmation dialogs must return Yes. Answering No at either one exits without
            ' touching the database, though the Finally unlock still runs.
            If XtraMessageBox.Show("Θέλετε να διαγράψετε την Υπηρεσία [Κωδ. " & Yphresia_ID & "], τις Αγορές, τις Συνδρομές και όλες τις ανανεώσεις των Συνδρομών με τις οποίες είναι συνδεδεμένη ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Οτιδήποτε αφορά την υπηρεσία (Ανανεώσεις, Συνδρομές, Αγορές) θα διαγραφεί. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Syndromes_str = ""
                    ' Repeats the branch test made above, so the deletes follow the same choice of
                    ' entry or single service that picked SQL_Table_Name.
                    If TMP_GV_LIST.Name = "View_Main" AndAlso CInt(TMP_GV_LIST.GetRowCellValue(TMP_GV_LIST.FocusedRowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού")) > 0 Then
                        ' Subscription IDs are collected before anything is deleted, because the
                        ' join that finds them no longer matches once the services are gone.
                        ' GROUP_CONCAT returns a comma-separated list such as "12,15,20", which is
                        ' used at the end in an IN (...) filter on the Syndromes grid.
                        Syndromes_str = RETURN_SINGLE_VALUE("SELECT
                                GROUP_CONCAT(Syndromes.nr01) 
                            FROM [DEM_DB].m0_syndromes                  AS `Syndromes`
                            LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `Yphresies`  ON Syndromes.nr01_yphresias = Yphresies.nr01
                            WHERE Yphresies.nr01_eidous_katakermatismou = '" & Yphresia_ID & "'")

                        ' Deletes run children first: the entry's purchases and yearly prices,
                        ' then renewals, then subscriptions, services and finally the entry
                        ' itself. Renewals must go before subscriptions, because they are located
                        ' through the m0_syndromes and m0_syndromes_yphresies join.
                        DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores WHERE nr01_eidous = " & Yphresia_ID)
                        DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous WHERE nr01_eidous = " & Yphresia_ID)

                        ' A multi-table DELETE with a join removes only the rows of the named
                        ' alias, Ananewseis. The WHERE on a Yphresies column limits it to renewals
                        ' that reach a service of this entry.
                        DATABASE_DELETE("DELETE Ananewseis
                            FROM [DEM_DB].m0_syndromes_ananewseis       AS `Ananewseis`
                            LEFT JOIN [DEM_DB].m0_syndromes             AS `Syndromes`  ON Ananewseis.nr01_Syndromhs = Syndromes.nr01
                            LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `Yphresies`  ON syndromes.nr01_yphresias  = Yphresies.nr01
                            WHERE Yphresies.nr01_eidous_katakermatismou = '" & Yphresia_ID & "'")

                        ' Subscriptions are deleted only after their renewals, and they are
                        ' located through services that still exist at this point.
                        DATABASE_DELETE("DELETE Syndromes
                            FROM [DEM_DB].m0_syndromes                  AS `Syndromes`
                            LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `Yphresies`  ON Syndromes.nr01_yphresias = Yphresies.nr01
                            WHERE Yphresies.nr01_eidous_katakermatismou = '" & Yphresia_ID & "'")

                        ' The services are removed after their subscriptions, since the two DELETE
                        ' statements above reach subscriptions and renewals through these service
                        ' rows.
                        DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01_eidous_katakermatismou = '" & Yphresia_ID & "'")
                        DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_eidh_katakermatismou WHERE nr01 = '" & Yphresia_ID & "'")

                        ' The entry's View_Main rows are matched on the Κωδ. Υπηρεσίας
                        ' Κατακερματισμού column, so every row carrying this entry ID is removed
                        ' from the grid table.
                        Dim Rows_Array As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ. Υπηρεσίας Κατακερματισμού] = " & Yphresia_ID)
                        For Each row As DataRow In Rows_Array
                            TMP_DataSet.Tables("View_Main").Rows.Remove(row)
                        Next
                    Else
                        ' The parent entry ID is read before the service row is deleted, because
                        ' the refresh of the entry's summary row further down needs it. A value
                        ' above 0 means the service belongs to an entry.
                        Dim Eidos_Katakermatismou_ID As Long = RETURN_SINGLE_VALUE_LONG("SELECT nr01_eidous_katakermatismou FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & Yphresia_ID & "'")
                        ' Subscription IDs for this one service are captured before deletion, for
                        ' the final pruning of the Syndromes grid.
                        Syndromes_str = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(nr01) FROM [DEM_DB].m0_syndromes WHERE nr01_yphresias = '" & Yphresia_ID & "'")
                        ' The same child-first order applies: renewals of this service's
                        ' subscriptions, then the subscriptions, then the service row.
                        DATABASE_DELETE("DELETE Ananewseis
                            FROM [DEM_DB].m0_syndromes_ananewseis     AS `Ananewseis`
                            LEFT JOIN [DEM_DB].m0_syndromes           AS `Syndromes` ON Ananewseis.nr01_Syndromhs = Syndromes.nr01
                            WHERE Syndromes.nr01_yphresias = '" & Yphresia_ID & "'")
                        DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes WHERE nr01_yphresias = '" & Yphresia_ID & "'")

                        DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & Yphresia_ID & "'")
                        ' The deleted row is removed from whichever grid table it was selected in,
                        ' matched by its Κωδ.
                        Select Case TMP_GV_LIST.Name
                            Case "View_Main"
                                Dim Rows_Array As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Yphresia_ID)
                                For Each row As DataRow In Rows_Array
                                    TMP_DataSet.Tables("View_Main").Rows.Remove(row)
                                Next
                            Case "View_Katakermatismenes_Yphresies"
                                Dim Rows_Array As DataRow() = TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").Select("[Κωδ.] = " & Yphresia_ID)
                                For Each row As DataRow In Rows_Array
                                    TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").Rows.Remove(row)
                                Next
                                ' When the deleted service belonged to an entry, the entry's
                                ' View_Main row and its remaining sibling services are reloaded so
                                ' their values reflect the deletion.
                                If Eidos_Katakermatismou_ID > 0 Then
                                    ' This runs after the service row is deleted, so the list
                                    ' holds only the siblings that remain.
                                    Dim Yphresies_str As String = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(nr01) FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01_eidous_katakermatismou = " & Eidos_Katakermatismou_ID)
                                    ' Fills View_Main_Edited_Rows with fresh data for this entry,
                                    ' and the loop below copies it into View_Main.
                                    Fr_Search_After_Add_Edit_GV_List_For_Katakermatismenh_Eggrafh(Eidos_Katakermatismou_ID)

                                    ' Assigning ItemArray replaces every column value of the
                                    ' existing row in place, so the grid row keeps its position.
                                    ' Each edited row is written onto every View_Main row whose
                                    ' entry column matches the ID.
                                    For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                                        Dim TMP_Rows_Array As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ. Υπηρεσίας Κατακερματισμού] = " & Eidos_Katakermatismou_ID)
                                        For Each TMP_row As DataRow In TMP_Rows_Array
                                            Dim Index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(TMP_row)
                                            If Index >= 0 Then
                                                TMP_DataSet.Tables("View_Main").Rows(Index).ItemArray = row.ItemArray
                                            End If
                                        Next
                                    Next


                                    ' Reloads the remaining sibling services into
                                    ' View_Katakermatismenes_Yphresies_Edited_Rows, and the loop
                                    ' below matches them by Κωδ.
                                    Fr_Search_After_Add_Edit_View_Katakermatismenes_Yphresies(Yphresies_str)

                                    For Each row As DataRow In TMP_DataSet.Tables("View_Katakermatismenes_Yphresies_Edited_Rows").Rows
                                        Dim TMP_Rows_Array As DataRow() = TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").Select("[Κωδ.] = " & row.Item("Κωδ.").ToString)
                                        For Each TMP_row As DataRow In TMP_Rows_Array
                                            Dim Index As Integer = TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").Rows.IndexOf(TMP_row)
                                            If Index >= 0 Then
                                                TMP_DataSet.Tables("View_Katakermatismenes_Yphresies").Rows(Index).ItemArray = row.ItemArray
                                            End If
                                        Next
                                    Next
                                End If
                        End Select
                    End If

                    ' An empty list means no subscriptions were found, and skipping the filter
                    ' avoids building an empty "IN ()" expression.
                    If Syndromes_str <> "" Then
                        ' Syndromes.TMP_DataSet is the Syndromes form's own dataset, so the
                        ' deleted subscriptions also leave that form's grid without a reload.
                        Dim Rows_Array As DataRow() = Syndromes.TMP_DataSet.Tables("View_Main").Select("[Κωδ.] IN (" & Syndromes_str & ")")
                        For Each row As DataRow In Rows_Array
                            Syndromes.TMP_DataSet.Tables("View_Main").Rows.Remove(row)
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' The message includes the handler name, the exception text and the full inner
            ' exception when one is present.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Yphresia_Delete_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Releases the lock using the table and ID chosen above, or the initial -1 when the
            ' method left before choosing them.
            Unlock_Record_After_Edit(SQL_Table_Name, Yphresia_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the purchase dialog, pre-filled with the focused entry when one is selected. After an
    ''' insert it refreshes the entry row, adds the new purchase, focuses it in the detail grid, and
    ''' reloads the related subscriptions and renewals on the Syndromes form.
    ''' </summary>
    Private Sub BTN_Agores_Eidous_Add_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Agores_Eidous_Add.ItemClick
        Try
            If Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Προσθήκη Αγοράς Υπηρεσίας") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' -1 means no entry is pre-selected, and the dialog then opens without
            ' Kwd_Eidous_Katakermatismou set here.
            Dim Eidos_Katakermatismou_ID As Integer = -1

            Dim TMP_GV_LIST As BandedGridView = TryCast(Grid_List.FocusedView, BandedGridView)
            ' Pre-filling happens only for a focused View_Main row whose entry column holds a
            ' number above 0. IsNumeric screens out empty cells, because a DBNull cell gives ""
            ' through ToString.
            If TMP_GV_LIST.Name = "View_Main" AndAlso TMP_GV_LIST.RowCount > 0 AndAlso TMP_GV_LIST.FocusedRowHandle >= 0 Then
                Dim Eidos_Katakermatismou_ID_Str As String = TMP_GV_LIST.GetRowCellValue(TMP_GV_LIST.FocusedRowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού").ToString
                If IsNumeric(Eidos_Katakermatismou_ID_Str) Then
                    If CInt(Eidos_Katakermatismou_ID_Str) > 0 Then
                        Eidos_Katakermatismou_ID = CInt(Eidos_Katakermatismou_ID_Str)

                        Eidh_Katakermatismou_Agores_Add_Edit.Kwd_Eidous_Katakermatismou = Eidos_Katakermatismou_ID.ToString
                    End If
                End If
            End If


            ' A result other than OK, or OK with no inserted ID, leaves every grid unchanged.
            If Eidh_Katakermatismou_Agores_Add_Edit.ShowDialog() = DialogResult.OK Then
                ' Last_Inserted_ID > 0 is taken as proof that a purchase row was written.
                If Eidh_Katakermatismou_Agores_Add_Edit.Last_Inserted_ID > 0 Then
                    Dim Agora_Eidous_ID As Integer = Eidh_Katakermatismou_Agores_Add_Edit.Last_Inserted_ID
                    ' The entry ID is read back from the dialog's text box, so a different entry
                    ' chosen in the dialog overrides the pre-filled one. The Text value is
                    ' converted implicitly to Integer.
                    Eidos_Katakermatismou_ID = Eidh_Katakermatismou_Agores_Add_Edit.TXT_Kwd_Eidous_Katakermatismou.Text

                    ' Refreshes the entry's row, since a new purchase changes the values shown for
                    ' it in View_Main.
                    Fr_Search_After_Add_Edit_GV_List_For_Katakermatismenh_Eggrafh(Eidos_Katakermatismou_ID)

                    For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        Dim TMP_Rows_Array As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ. Υπηρεσίας Κατακερματισμού] = " & Eidos_Katakermatismou_ID)
                        For Each TMP_row As DataRow In TMP_Rows_Array
                            Dim Index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(TMP_row)
                            If Index >= 0 Then
                                TMP_DataSet.Tables("View_Main").Rows(Index).ItemArray = row.ItemArray
                            End If
                        Next
                    Next
                    '--------------------
                    Fr_Search_After_Add_Edit_GV_Agores(Agora_Eidous_ID)

                    ' The purchase is new, so its rows are added with ImportRow rather than copied
                    ' over existing ones as in the updates above.
                    For Each row As DataRow In TMP_DataSet.Tables("View_Agores_Edited_Rows").Rows
                        TMP_DataSet.Tables("View_Agores").ImportRow(row)
                    Next

                    ' Searches from row 0 for the entry's display text. If it is found, the row is
                    ' focused and its "Agores" detail is expanded, and the detail view at relation
                    ' index 2 is fetched so the new purchase can be focused.
                    Dim rowHandle As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ. Υπηρεσίας Κατακερματισμού"), Eidos_Katakermatismou_ID.ToString)
                    If rowHandle >= 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(rowHandle)
                        GV_List.FocusedRowHandle = rowHandle
                        GV_List.SetMasterRowExpanded(rowHandle, "Agores", True)
                        '----------------
                        Dim TMP_View_Agores As BandedGridView = DirectCast(GV_List.GetDetailView(rowHandle, 2), BandedGridView)

                        ' Searches the expanded purchases detail for the new purchase by its Κωδ.
                        ' and selects it when found.
                        rowHandle = TMP_View_Agores.LocateByDisplayText(0, TMP_View_Agores.Columns("Κωδ."), Agora_Eidous_ID.ToString)
                        If rowHandle >= 0 Then
                            TMP_View_Agores.ClearSelection()
                            TMP_View_Agores.SelectRow(rowHandle)
                            TMP_View_Agores.FocusedRowHandle = rowHandle
                        End If
                    End If
                    '-----------
                    Syndromes.Fr_Search_After_Add_Edit_GV_List_From_Yphresies(Eidos_Katakermatismou_ID)
                    ' Copies the refreshed subscription rows for this entry over the matching rows
                    ' of the Syndromes form, matched by Κωδ.
                    For Each row As DataRow In Syndromes.TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        Dim TMP_Rows_Array As DataRow() = Syndromes.TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & row.Item("Κωδ.").ToString)
                        For Each TMP_row As DataRow In TMP_Rows_Array
                            Dim Index As Integer = Syndromes.TMP_DataSet.Tables("View_Main").Rows.IndexOf(TMP_row)
                            If Index >= 0 Then
                                Syndromes.TMP_DataSet.Tables("View_Main").Rows(Index).ItemArray = row.ItemArray
                            End If
                        Next
                    Next
                    ' RELOAD VIEW_ANANEWSEIS
                    Dim Ananewseis_str As String = RETURN_SINGLE_VALUE("SELECT
                        GROUP_CONCAT(ananewseis.nr01)
                    FROM [DEM_DB].m0_syndromes_ananewseis       AS `ananewseis`
                    LEFT JOIN [DEM_DB].m0_syndromes             AS `syndromes` ON ananewseis.nr01_syndromhs = syndromes.nr01
                    LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `yphresies` ON syndromes.nr01_yphresias  = yphresies.nr01
                    WHERE yphresies.nr01_eidous_katakermatismou = '" & Eidos_Katakermatismou_ID & "'")

                    ' Reloads all renewals reached through the entry's services, using the
                    ' comma-separated ID list returned by GROUP_CONCAT.
                    Syndromes.Fr_Search_After_Add_Edit_GV_Ananewseis(Ananewseis_str)

                    ' Overwrites the matching View_Ananewseis rows in place. Edited rows with no
                    ' match are left out.
                    For Each row As DataRow In Syndromes.TMP_DataSet.Tables("View_Ananewseis_Edited_Rows").Rows
                        Dim TMP_Rows_Array As DataRow() = Syndromes.TMP_DataSet.Tables("View_Ananewseis").Select("[Κωδ.] = " & row.Item("Κωδ.").ToString)
                        For Each TMP_row As DataRow In TMP_Rows_Array
                            Dim Index As Integer = Syndromes.TMP_DataSet.Tables("View_Ananewseis").Rows.IndexOf(TMP_row)
                            If Index >= 0 Then
                                Syndromes.TMP_DataSet.Tables("View_Ananewseis").Rows(Index).ItemArray = row.ItemArray
                            End If
                        Next
                    Next

                End If
            End If
        Catch ex As Exception
            ' The message has the same layout as the delete handler's, naming this handler
            ' instead.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Agores_Eidous_Add_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit path, including the access-denied exit, so the dialog is disposed
            ' after each use of the menu item.
            Eidh_Katakermatismou_Agores_Add_Edit.Dispose()
        End Try
    End Sub

#End Region

End Class
