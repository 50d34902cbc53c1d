' Lets the user delete a stock-take list or start one from the list grid GV_List, and links four
' cost-method checkbox/combo pairs into a chain. Deletion locks the focused record and asks for
' confirmation. For an online list it can first pass each related item number to
' Move_From_i01_To_Dels. It then deletes the item rows, the header row and the cached View_Main
' row, and releases the lock in Finally. Starting opens an offline or online modal form based on
' the "Online Απογραφή" cell, then refreshes the grid row.
Imports DevExpress.XtraEditors

Partial Public Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Deletes the focused list after confirmation, keeping the record locked while it works and
    ''' unlocking it on every exit path through Finally.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        ' Starts at -1 so that Finally and the error message have an ID even when the method
        ' leaves before a row is read. For example, with no row selected, Unlock_Record_After_Edit
        ' receives -1.
        Dim List_ID As Integer = -1

        Try
            ' Check if the query is null or view does not have rows
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse Not GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString <> "" Then
                ' There is no data in our table view
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                Dim selectedRowHandles = GV_List.FocusedRowHandle
                ' The "Κωδ." cell is converted implicitly to Integer; a non-numeric value throws
                ' and lands in the Catch block.
                List_ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

                ' If the lock cannot be taken, the method stops before any prompt or delete.
                If Not Lock_Record_For_Edit(SQL_Table_Name, List_ID) Then Exit Sub

                ' Two Yes answers in a row are needed. A No to either skips every delete and
                ' reaches Exit Sub, which still runs Finally.
                If XtraMessageBox.Show("Θέλετε να διαγράψετε την απογραφή [Κωδ. " & List_ID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        ' Only online lists get the third question. Answering No keeps the
                        ' warehouse movements and still deletes the list below.
                        If GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Online Απογραφή") Then
                            If XtraMessageBox.Show("Η απογραφή σχετίζεται με κινήσεις αποθήκης. Θέλετε να διαγράψετε και τις κινήσεις αποθήκης που έγιναν από την απογραφή ?" & vbNewLine & vbNewLine & "Σημείωση: Αν διαγράψετε και τις κινήσεις αποθήκης, τα υπόλοιπα ειδών της αποθήκης θα τροποποιηθούν σαν να μην έγινε ποτέ η συγκεκριμένη απογραφή.", "Μήνυμα Επιβεβαίωσης", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                                ' START WAIT FORM
                                If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
                                ' The description is set even when the wait form was already
                                ' visible.
                                SplashScreenManager1.SetWaitFormDescription("Διαγραφή Απογραφής σε εξέλιξη...")

                                ' Check if TMP Dataset contained a table called Delete_From_i01 and remove it
                                If TMP_DataSet.Tables.Contains("Delete_From_i01") Then TMP_DataSet.Tables.Remove("Delete_From_i01")
                                ' Collects the i01_nr01 numbers of this list's items. The
                                ' preceding removal matters because adding a second table with the
                                ' same name to a DataSet throws.
                                TMP_DataSet.Tables.Add(RETURN_TABLE("SELECT i01_nr01 FROM [DEM_DB].m0_apografh_eidh WHERE list_id = '" & List_ID & "'", "Delete_From_i01"))

                                For Each DRow As DataRow In TMP_DataSet.Tables("Delete_From_i01").Rows
                                    Move_From_i01_To_Dels(DRow(0))
                                Next
                            End If
                        End If

                        ' START WAIT FORM
                        If Not SplashScreenManager1.IsSplashFormVisible Then
                            ' Reached with the wait form hidden when the online movement branch
                            ' was skipped, so the form is shown here instead.
                            SplashScreenManager1.ShowWaitForm()
                            SplashScreenManager1.SetWaitFormDescription("Διαγραφή Απογραφής σε εξέλιξη...")
                        End If

                        ' Item rows go first, then the header row matched on nr01 in
                        ' SQL_Table_Name.
                        DATABASE_DELETE("DELETE FROM [DEM_DB].m0_apografh_eidh WHERE list_id = '" & List_ID & "'")
                        DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & List_ID & "'")

                        ' Select returns a separate array, so removing rows from the table inside
                        ' the loop does not disturb the enumeration. The grid loses the list
                        ' without a reload.
                        Dim DRW_RMV() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & List_ID)
                        For Each rows In DRW_RMV
                            TMP_DataSet.Tables("View_Main").Rows.Remove(rows)
                        Next

                        ' The wait form is closed before the success message so that it does not
                        ' cover the message.
                        If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

                        XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    End If
                End If
                Exit Sub
            End If
        Catch ex As Exception
            ' The wait form is closed here too, so that the error message is visible after a
            ' failure part-way through.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & List_ID & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        Finally
            ' Runs on every path, including the early Exit Sub calls and exceptions.
            Unlock_Record_After_Edit(SQL_Table_Name, List_ID)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the execution form that matches the list type. Afterwards it refreshes that list's row
    ''' in the grid.
    ''' </summary>
    Private Sub BTN_Apografh_Start_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Apografh_Start.ItemClick
        Try
            If GV_List.FocusedRowHandle < 0 Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει καμία λίστα απογραφής.", "Μήνυμα Ενημερωτικό", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SelectedRowHandle As Integer = GV_List.FocusedRowHandle
            Dim Selected_Apografh_ID = GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Κωδ.")).ToString

            ' Only a cell whose text is exactly "0" takes the offline path; any other text opens
            ' the online form.
            If GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Online Απογραφή")).ToString = "0" Then
                Apografh_Apothikhs_start.Apografh_ID = Selected_Apografh_ID
                Apografh_Apothikhs_start.Xwros_ID = GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Κωδ. Αποθήκης")).ToString
                Apografh_Apothikhs_start.Text = "Εκτέλεση Απογραφής  [Κωδικός: " & Selected_Apografh_ID & "  //  "
                Apografh_Apothikhs_start.Text += "Αποθήκη: " & GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Κωδ. Αποθήκης")).ToString & " " & GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Αποθήκη")).ToString & "  //  "
                Apografh_Apothikhs_start.Text += "Έτος: " & GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Έτος Απογραφής")).ToString & "]"
                Apografh_Apothikhs_start.ShowDialog()
            Else

                ' Online runs require the first cost method to be both ticked and given a value.
                ' Either one missing stops the method with a message.
                If Not CHK_Ypolog1.Checked OrElse COMBO_Ypolog1.EditValue Is Nothing Then XtraMessageBox.Show("Δεν έχετε επιλέξει καμία μέθοδο υπολογισμού κόστους. Είναι υποχρεωτικό για τις Online απογραφές.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information) : Exit Sub
                ' When Elegxos_Epiloghs_Kinhsewn_Apothikhs returns False, the online form is not
                ' opened.
                If Not Elegxos_Epiloghs_Kinhsewn_Apothikhs() Then Exit Sub

                ' These properties are set before ShowDialog, so the online form has them when it
                ' opens.
                Apografh_Apothikhs_Start_Online.Kwd_Apothikhs = GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Κωδ. Αποθήκης")).ToString
                Apografh_Apothikhs_Start_Online.Kwd_Katasthmatos = GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Κωδ. Καταστήματος")).ToString
                Apografh_Apothikhs_Start_Online.Apografh_ID = Selected_Apografh_ID
                Apografh_Apothikhs_Start_Online.Xwros_ID = GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Κωδ. Αποθήκης")).ToString
                Apografh_Apothikhs_Start_Online.Text = "Εκτέλεση Απογραφής  [Κωδικός: " & Selected_Apografh_ID & "  //  "
                Apografh_Apothikhs_Start_Online.Text += "Αποθήκη: " & GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Κωδ. Αποθήκης")).ToString & " " & GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Αποθήκη")).ToString & "  //  "
                Apografh_Apothikhs_Start_Online.Text += "Έτος: " & GV_List.GetRowCellValue(SelectedRowHandle, GV_List.Columns("Έτος Απογραφής")).ToString & "]"
                Apografh_Apothikhs_Start_Online.ShowDialog()
            End If

            ' Runs after the dialog closes, with the handle and ID saved earlier, and is skipped
            ' when the grid has no rows.
            If GV_List.RowCount > 0 Then Fr_Write_To_List_New_RemDates(SelectedRowHandle, Selected_Apografh_ID)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Apografh_Edit_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The four checkboxes form a chain in which each one enables the next. Unchecking one unchecks
    ''' the next, so the clearing can cascade through that box's handler.
    ''' </summary>
    Private Sub CHK_Ypolog1_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Ypolog1.CheckedChanged
        CHK_Ypolog2.Enabled = CHK_Ypolog1.Checked
        ' Ensures the second method cannot stay ticked without the first.
        If Not CHK_Ypolog1.Checked Then CHK_Ypolog2.Checked = False

        ' Clears the combo before it is disabled, so that no stale cost method is left selected.
        If Not CHK_Ypolog1.Checked Then COMBO_Ypolog1.EditValue = Nothing
        COMBO_Ypolog1.Enabled = CHK_Ypolog1.Checked
    End Sub

    Private Sub CHK_Ypolog2_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Ypolog2.CheckedChanged
        CHK_Ypolog3.Enabled = CHK_Ypolog2.Checked
        ' Unchecking the second box also clears the third box, keeping the chain order.
        If Not CHK_Ypolog2.Checked Then CHK_Ypolog3.Checked = False

        If Not CHK_Ypolog2.Checked Then COMBO_Ypolog2.EditValue = Nothing
        COMBO_Ypolog2.Enabled = CHK_Ypolog2.Checked
    End Sub

    Private Sub CHK_Ypolog3_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Ypolog3.CheckedChanged
        ' The fourth box is usable only while the third is ticked.
        CHK_Ypolog4.Enabled = CHK_Ypolog3.Checked
        If Not CHK_Ypolog3.Checked Then CHK_Ypolog4.Checked = False

        If Not CHK_Ypolog3.Checked Then COMBO_Ypolog3.EditValue = Nothing
        COMBO_Ypolog3.Enabled = CHK_Ypolog3.Checked
    End Sub

    Private Sub CHK_Ypolog4_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Ypolog4.CheckedChanged
        ' Last link of the chain, which only toggles and clears its own combo.
        COMBO_Ypolog4.Enabled = CHK_Ypolog4.Checked
        If Not CHK_Ypolog4.Checked Then COMBO_Ypolog4.EditValue = Nothing
    End Sub


End Class
