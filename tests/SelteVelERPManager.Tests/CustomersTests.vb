''' <summary>
''' Drives the customer screens as a user would and checks both what the grids show and the rows
''' written to the PEG_DB and DEM_DB databases. The screens covered are the customers list, the
''' customer picker, the statement card, balances, turnover, income and expenses, and the orders
''' report. Every customer comes from NewCustomer, which advances the shared counter Seq, so each
''' test reads Seq right after creating the customer it checks; its names, accounts, tax numbers and
''' addresses carry that suffix and single out its own rows. Dialogs are met by a DialogWatcher or
''' Driver whose hooks, answers, inputs and file queues are set before the click that raises them.
''' The sending tests first call UseLocalServers and RestoreLayouts, then read back what was sent
''' through Mails, Texts and PdfText. Reflection and X11 calls reach clicks, keys and handlers that
''' have no public method.
''' </summary>
Public Class CustomersTests

    ''' <summary>
    ''' Seeded from the low 20 bits of TickCount, so it starts between 0 and 1,048,575 and is never
    ''' negative, even after TickCount wraps. Runs started at different moments therefore give their
    ''' rows different suffixes.
    ''' </summary>
    Private Shared Seq As Integer = Environment.TickCount And &HFFFFF

    ''' <summary>A customer of this test's own (a01 + its ledger account in t00), returning its code.</summary>
    Private Shared Function NewCustomer(name As String, Optional acc As String = Nothing) As Integer
        ' Seq is advanced first, so the default account, the name suffix and any later use of Seq
        ' in the calling test all refer to this customer. For example, Seq 41 becomes 42, giving
        ' account 30-42 and a name ending in 42.
        Seq += 1
        acc = If(acc, "30-" & Seq)
        ' p0400 = 0 is the active state; the first list test expects p0400 = 1 once Ενεργός is set
        ' to 0. p21 receives the account, which later helpers read back to post t01 rows against
        ' it.
        Db.Exec("INSERT INTO [PEG_DB].a01 (p19, p20, p21, p0400, p48, p02, p03, p04, p7, p8, p27, p01, remfdate, remftime) " &
                "VALUES (@p0, '', @p1, 0, '0', '0', '0', '0', '', '', 0, '', CURRENT_DATE, CURRENT_TIME)", name & " " & Seq, acc)
        ' The new code is taken as the largest nr01. This picks the row just inserted only while
        ' nothing else inserts into a01 between the two statements.
        Dim code = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].a01"))
        ' The same account is added to t00, and the t01 rows that later tests post carry this
        ' account in p01.
        Db.Exec("INSERT INTO [PEG_DB].t00 (p01) VALUES (@p0)", acc)
        Return code
    End Function

    ''' <summary>
    ''' Compares text through Convert.ToString, so an Integer code matches a cell that holds it as a
    ''' Long, Decimal or String. Only visible rows are searched, since RowCount counts the rows left
    ''' after filtering. Returns the first matching handle, or -1 when no row matches.
    ''' </summary>
    Private Shared Function Row(view As DevExpress.XtraGrid.Views.Grid.GridView, field As String, value As Object) As Integer
        For h = 0 To view.RowCount - 1
            If Convert.ToString(view.GetRowCellValue(h, field)) = Convert.ToString(value) Then Return h
        Next
        Return -1
    End Function

    ''' <summary>Types a value into a cell as a user does: focus the cell, open its editor, change the value.</summary>
    Private Shared Sub Edit(view As DevExpress.XtraGrid.Views.Grid.GridView, handle As Integer, field As String, value As Object)
        ' ActiveEditor is Nothing when ShowEditor opens no editor, as on a read-only cell, and the
        ' assignment below then throws. The list tests tick CHK_Enable_Edit before their first
        ' Edit.
        view.FocusedRowHandle = handle
        view.FocusedColumn = view.Columns(field)
        view.ShowEditor()
        ' The value goes through the open editor rather than the row, which is how the second test
        ' sees the list's tax-number check reject a typed value.
        view.ActiveEditor.EditValue = value
    End Sub

    <Fact>
    Public Sub Customers_list_edits_are_saved_to_a01_through_each_column_tag()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim code = NewCustomer("Πελάτης Λίστας")
                   ' A d40 and an a04 row with Seq-suffixed codes, so the Δ.Ο.Υ and Κατηγορία 2
                   ' edits below use codes that exist in the database.
                   Db.Exec("INSERT INTO [PEG_DB].d40 (p01, p02) VALUES ('ΔΟΥ Δοκιμής', @p0)", "D" & Seq)
                   Db.Exec("INSERT INTO [PEG_DB].a04 (p01, p02) VALUES (@p0, 'Κατηγορία Δοκιμής')", "7" & Seq)
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Pelates.PerformClick()
                       Dim pel = Ui.Forms.Pelates
                       pel.BTN_Refresh.PerformClick()
                       Dim h = Row(pel.GV_List, "Κωδικός", code)
                       Assert.True(h >= 0, "customer not listed")
                       pel.CHK_Enable_Edit.Checked = True
                       Edit(pel.GV_List, h, "Επωνυμία", "Νέα Επωνυμία " & Seq)
                       Edit(pel.GV_List, h, "Τ.Κ", "54321")
                       Edit(pel.GV_List, h, "Όριο Πίστωσης", 1500.5)
                       Edit(pel.GV_List, h, "Δ.Ο.Υ", "D" & Seq)
                       Edit(pel.GV_List, h, "Κατηγορία 2", "7" & Seq)
                       Edit(pel.GV_List, h, "Ενεργός", "0")
                       ' Six cells were edited once each, so the counter reads 6; a rejected edit
                       ' leaves the counter unchanged, as the next test shows.
                       Assert.Equal("6", pel.TXT_Changed_Values.EditValue.ToString)
                       pel.BTN_Save_To_DB.PerformClick()
                       Ui.Pump(400)
                       ' The assertions below pair each grid column with its a01 column: Επωνυμία
                       ' with p19, Τ.Κ with p7, Όριο Πίστωσης with p27, Δ.Ο.Υ with pc22, Κατηγορία
                       ' 2 with p04 and Ενεργός with p0400.
                       Dim r = Db.Table("SELECT p19, p7, p27, pc22, p04, p0400 FROM [PEG_DB].a01 WHERE nr01 = @p0", code).Rows(0)
                       Assert.Equal("Νέα Επωνυμία " & Seq, r("p19"))
                       Assert.Equal("54321", r("p7"))
                       Assert.Equal(1500.5D, CDec(r("p27")))
                       Assert.Equal("D" & Seq, r("pc22"))
                       Assert.Equal("7" & Seq, r("p04"))
                       Assert.True(CBool(r("p0400")), "inactive is stored as p0400 = 1")
                       Assert.True(w.SawText("Η αποθήκευση τιμών ολοκληρώθηκε επιτυχώς."), w.Log)
                       pel.CHK_Enable_Edit.Checked = False
                       ' The customer was just made inactive, yet the lookup after this refresh
                       ' must find its row. So this choice of RDG_Energa has to list inactive
                       ' customers too.
                       pel.RDG_Energa.EditValue = "3"
                       pel.BTN_Refresh.PerformClick()
                       ' After the refresh, the code typed into Κατηγορία 2 appears in the Κωδικός
                       ' Κατηγορίας 2 column, which is filled from the saved row rather than from
                       ' the edit.
                       Assert.Equal("7" & Seq, pel.GV_List.GetRowCellValue(Row(pel.GV_List, "Κωδικός", code), "Κωδικός Κατηγορίας 2"))
                       pel.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Customers_list_rejects_a_wrong_tax_number_and_asks_before_saving_a_duplicate()
        Ui.Run(Sub()
                   Db.Connect()
                   ' other gets a valid tax number first, so that putting the same number on code
                   ' later is a duplicate.
                   Dim other = NewCustomer("Πελάτης ΑΦΜ")
                   ' Seq Mod 100000000 keeps the body to eight digits, and the format pads it with
                   ' zeros; Seq 1234 gives 00001234.
                   Dim afm = (Seq Mod 100000000).ToString("00000000")
                   ' Check digit: digit i (0 to 7) is weighted by 2 to the power 8 - i, and the
                   ' sum is taken mod 11 and then mod 10. For 00000001 the sum is 1 × 2 = 2,
                   ' giving 000000012.
                   afm &= ((Enumerable.Range(0, 8).Sum(Function(i) CInt(afm(i).ToString) << (8 - i)) Mod 11) Mod 10).ToString
                   Db.Exec("UPDATE [PEG_DB].a01 SET p20 = @p1 WHERE nr01 = @p0", other, afm)
                   Dim code = NewCustomer("Πελάτης Διπλού ΑΦΜ")
                   Using w As New Driver()
                       Ui.Forms.MainForm.BAR_BTN_Pelates.PerformClick()
                       Dim pel = Ui.Forms.Pelates
                       pel.BTN_Refresh.PerformClick()
                       Dim h = Row(pel.GV_List, "Κωδικός", code)
                       pel.CHK_Enable_Edit.Checked = True
                       ' 123456789 fails the check. The digits 1 to 8 weighted 256, 128, 64, 32,
                       ' 16, 8, 4, 2 sum to 1004, and 1004 mod 11 is 3, which does not match the
                       ' final digit 9. The list therefore asks the question asserted next and
                       ' counts no change.
                       Edit(pel.GV_List, h, "Α.Φ.Μ", "123456789")
                       Assert.True(w.SawText("δεν αντιστοιχεί σε σωστό Ελληνικό Α.Φ.Μ. Θέλετε να γίνει παράβλεψη ελέγχου ?"), w.Log)
                       Assert.Equal("0", pel.TXT_Changed_Values.EditValue.ToString)
                       ' Esc drops the rejected value from the open editor, so the next Edit
                       ' starts from the stored value.
                       Escape(pel.GV_List)
                       ' A credit limit of ten billion is refused as well, again without counting
                       ' a change.
                       Edit(pel.GV_List, h, "Όριο Πίστωσης", 10000000000D)
                       Assert.Equal("0", pel.TXT_Changed_Values.EditValue.ToString)
                       Escape(pel.GV_List)
                       ' The valid but duplicate tax number is counted as a change; the duplicate
                       ' itself is only detected on saving.
                       Edit(pel.GV_List, h, "Α.Φ.Μ", afm)
                       Assert.Equal("1", pel.TXT_Changed_Values.EditValue.ToString)
                       pel.BTN_Save_To_DB.PerformClick()
                       ' The warning names the other customer's code and nothing is stored. So p20
                       ' keeps the empty value NewCustomer wrote, both in a01 and in the grid.
                       Assert.True(w.SawText("υπάρχει ήδη στον πελάτη με κωδικό [" & other & "]"), w.Log)
                       Assert.Equal("", Db.Scalar("SELECT p20 FROM [PEG_DB].a01 WHERE nr01 = @p0", code))
                       Assert.Equal("", pel.GV_List.GetRowCellValue(h, "Α.Φ.Μ").ToString)
                       ' An unsaved edit is taken back by Undo All once its question is answered
                       ' Yes. This empties the counter and restores the cell's empty value.
                       Edit(pel.GV_List, h, "Επώνυμο", "Αλλαγή")
                       w.MessageAnswer = DialogResult.Yes
                       pel.BTN_Undo_All.PerformClick()
                       Assert.Equal("0", pel.TXT_Changed_Values.EditValue.ToString)
                       Assert.Equal("", pel.GV_List.GetRowCellValue(h, "Επώνυμο").ToString)
                       pel.CHK_Enable_Edit.Checked = False
                       pel.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Customers_list_keeps_its_row_filters_per_user()
        Ui.Run(Sub()
                   ' Filters are stored per user. The test switches between t12_user_a and
                   ' t12_user_b and expects user b's lookup not to list user a's filter.
                   Db.Connect("t12_user_a")
                   Dim code = NewCustomer("Πελάτης Φίλτρου")
                   Dim name = "Πελάτης Φίλτρου " & Seq
                   Dim filterName = "Φίλτρο " & Seq
                   Using w As New Driver()
                       Ui.Forms.MainForm.BAR_BTN_Pelates.PerformClick()
                       Dim pel = Ui.Forms.Pelates
                       pel.BTN_Refresh.PerformClick()
                       pel.Chk_Show_Row_Filters.Checked = True
                       ' With no filter set and none selected, saving and deleting only show a
                       ' message explaining why nothing was done.
                       pel.BTN_Save_Filter.PerformClick()
                       Assert.True(w.SawText("Δεν έχετε ορίσει κανένα φίλτρο."))
                       pel.BTN_Delete_Filter.PerformClick()
                       Assert.True(w.SawText("Δεν έχετε επιλέξει φίλτρο προς διαγραφή"))
                       pel.GV_List.ActiveFilterString = "[Επωνυμία] = '" & name & "'"
                       ' The name is queued in Inputs before the click, for the prompt that the
                       ' save opens.
                       w.Inputs.Enqueue(filterName)
                       pel.BTN_Save_Filter.PerformClick()
                       Assert.True(w.SawText("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς."), w.Log)
                       ' The saved row is found by user, form name, filter name and the exact
                       ' filter text, which ties it to the filter just typed.
                       Dim id = Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_settings_layout_filters WHERE user = 't12_user_a' AND form_name = 'Pelates' AND name = @p0 AND value = @p1", filterName, "[Επωνυμία] = '" & name & "'")
                       Assert.NotNull(id)
                       ' An empty selection removes the row filter, so more rows than this
                       ' customer's show. Selecting the saved filter by its id, as a ULong, leaves
                       ' only this customer.
                       pel.LUE_Row_Filter.EditValue = Nothing
                       Assert.True(pel.GV_List.RowCount > 1)
                       pel.LUE_Row_Filter.EditValue = CULng(id)
                       Assert.Equal(1, pel.GV_List.RowCount)
                       Assert.Equal(code, CInt(pel.GV_List.GetRowCellValue(0, "Κωδικός")))
                       ' A filter saved under the name of an older one is the one selected and applied.
                       pel.GV_List.ActiveFilterString = "[Κωδικός] = " & code
                       w.Inputs.Enqueue(filterName)
                       pel.BTN_Save_Filter.PerformClick()
                       Assert.Equal("[Κωδικός] = " & code, pel.GV_List.ActiveFilterString)
                       ' id is still read at the end, so the second save must have made a new row,
                       ' which is the one now selected. Deleting it leaves id as the only filter
                       ' with this name for the rename and update below.
                       Db.Exec("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = @p0", pel.LUE_Row_Filter.EditValue)
                       pel.LUE_Row_Filter.EditValue = CULng(id)
                       w.Inputs.Enqueue(filterName & " Β")
                       ' The rename takes its new name from the queue and applies to the filter
                       ' selected just before, id.
                       pel.BTN_Rename_Filter.PerformClick()
                       pel.GV_List.ActiveFilterString = "[Κωδικός] = " & code
                       ' Update stores the grid's current filter text in the selected filter, so
                       ' id ends with the new name and the Κωδικός filter text.
                       pel.BTN_Update_Filter.PerformClick()
                       Assert.True(w.SawText("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου."))
                       filterName &= " Β"
                       Assert.Equal(filterName & "|[Κωδικός] = " & code, Db.Scalar("SELECT CONCAT(name, '|', value) FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = @p0", id))
                       pel.Close()
                       ' Under the other user, a newly opened list's filter lookup has no row with
                       ' id.
                       Db.Connect("t12_user_b")
                       Ui.Forms.MainForm.BAR_BTN_Pelates.PerformClick()
                       Assert.Equal(0, CType(Ui.Forms.Pelates.REP_LUE_Row_Filter.DataSource, DataTable).Select("[Κωδ.] = " & id.ToString).Length)
                       Ui.Forms.Pelates.Close()
                       ' Back as the first user the filter is still there. Deleting it goes
                       ' through a confirmation question that names it by its new name.
                       Db.Connect("t12_user_a")
                       Ui.Forms.MainForm.BAR_BTN_Pelates.PerformClick()
                       pel = Ui.Forms.Pelates
                       pel.Chk_Show_Row_Filters.Checked = True
                       pel.LUE_Row_Filter.EditValue = CULng(id)
                       w.YesTo = ""
                       pel.BTN_Delete_Filter.PerformClick()
                       Assert.True(w.SawText("Θέλετε να διαγράψετε το φίλτρο [" & filterName & "] ?"))
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = @p0", id)))
                       pel.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Customer_picker_finds_and_returns_the_chosen_customer()
        Ui.Run(Sub()
                   Db.Connect()
                   Ui.Forms.MainForm.MyDocs_Directory = Path.GetTempPath()
                   Dim code = NewCustomer("Πελάτης Επιλογής")
                   Using w As New DialogWatcher()
                       ' ShowDialog blocks until the form closes, so the clicks are made from
                       ' inside the OnDialog hook, which is set beforehand.
                       Dim picker As New Search_List_a01 With {.Filter_String = "Πελάτης Επιλογής " & Seq}
                       Dim listed = -1
                       w.OnDialog = Sub(f)
                                        ' The hook also meets other dialogs; only the picker is
                                        ' handled.
                                        If f IsNot picker Then Return
                                        listed = picker.GV_a01.RowCount
                                        ' OnCellMouseClick is protected, so it is invoked by
                                        ' reflection on the grid's inner DataGridView. The
                                        ' arguments are column 1, row 0, point 5,5 and one left
                                        ' click, matching a user's click on the first row.
                                        Dim dgv = Find(Of DataGridView)(picker.Grid_a01)
                                        GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv,
                                            {New DataGridViewCellMouseEventArgs(1, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
                                        picker.BTN_OK.PerformClick()
                                    End Sub
                       Assert.Equal(DialogResult.OK, picker.ShowDialog())
                       Assert.Equal(1, listed)
                       ' Return_ID is the customer code of the clicked row.
                       Assert.Equal(code, picker.Return_ID)
                       ' A row chosen from the keyboard, with no click, is the one returned.
                       Dim keyed As New Search_List_a01 With {.Filter_String = "Πελάτης Επιλογής " & Seq}
                       w.OnDialog = Sub(f)
                                        keyed.GV_a01.FocusedRowHandle = 0
                                        keyed.BTN_OK.PerformClick()
                                    End Sub
                       Assert.Equal(DialogResult.OK, keyed.ShowDialog())
                       Assert.Equal(code, keyed.Return_ID)
                   End Using
               End Sub)
    End Sub

    ''' <summary>A customer with a charge of 50 before the period and, in the last 60 days, a charge of 300 and a payment of 100.</summary>
    Private Shared Function CustomerWithLedger(name As String) As Integer
        Dim code = NewCustomer(name)
        Dim acc = Db.Scalar("SELECT p21 FROM [PEG_DB].a01 WHERE nr01 = @p0", code)
        ' Seen from 60 days back, these rows give a carried balance of 50, a period balance of 300
        ' - 100 = 200 and a total of 250. These are the figures the card and print tests expect.
        Db.Exec("INSERT INTO [PEG_DB].t01 (p01, p02, p02t, p03, p04, p05, p303) VALUES " &
                "(@p0, CURRENT_DATE - INTERVAL 90 DAY, '09:00:00', 50, 0, 'Παλαιά χρέωση', 0), " &
                "(@p0, CURRENT_DATE - INTERVAL 30 DAY, '10:00:00', 300, 0, 'Χρέωση', 0), " &
                "(@p0, CURRENT_DATE - INTERVAL 10 DAY, '11:00:00', 0, 100, 'Πληρωμή', 0)", acc)
        Return code
    End Function

    Private Shared Function Euro(v As Double) As String
        ' N2 follows the current culture, so 250 gives 250.00 or 250,00 (with that culture's
        ' thousands separator), then a space and the euro sign. This is the form the card's footer
        ' labels are compared with.
        Return v.ToString("N2") & " €"
    End Function

    <Fact>
    Public Sub Customer_card_shows_the_movements_with_the_carried_and_running_balance()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim code = CustomerWithLedger("Πελάτης Καρτέλας")
                   Using w As New Driver()
                       Ui.Forms.MainForm.BAR_BTN_Oikonomikh_Kartela_Pelath.PerformClick()
                       Dim k = Ui.Forms.Kartela_pelath
                       ' The results button with the customer picker cleared says that no customer is picked.
                       k.Combo_Epwnymia.EditValue = Nothing
                       k.BTN_Results.PerformClick()
                       Assert.True(w.SawText("Δεν έχετε επιλέξει πελάτη."), w.Log)
                       k.Combo_Date_Apo.EditValue = Date.Today.AddDays(-60)
                       k.Combo_Date_Ews.EditValue = Date.Today
                       k.Combo_Epwnymia.EditValue = code
                       k.BTN_Refresh.PerformClick()
                       ' Three rows: the carried row at 50, then the 300 charge taking it to 350,
                       ' then the 100 payment taking it to 250.
                       Assert.Equal(3, k.GV_List.RowCount)
                       Assert.Equal({50D, 350D, 250D}, Enumerable.Range(0, 3).Select(Function(i) CDbl(k.GV_List.GetRowCellValue(i, "Προοδευτικό Υπόλοιπο"))).ToArray())
                       Assert.Equal(Euro(50), k.TLS_Item_Ypoloipo_Apo_Metafora.Text)
                       Assert.Equal(Euro(200), k.TLS_Item_Ypoloipo_Periodou.Text)
                       Assert.Equal(Euro(250), k.TLS_Item_Ypoloipo_Synoliko.Text)
                       Dim file = Path.Combine(Path.GetTempPath(), "t12_card_" & Seq & ".xlsx")
                       w.Files.Enqueue(file)
                       k.BTN_Export_XLSX.PerformClick()
                       Using book As New ClosedXML.Excel.XLWorkbook(file)
                           Dim head = book.Worksheet(1).CellsUsed().First(Function(c) c.GetString() = "Προοδευτικό Υπόλοιπο")
                           ' The export keeps the running balance as numbers: the three cells
                           ' under its heading read back as 50, 350 and 250.
                           Assert.Equal({50D, 350D, 250D}, Enumerable.Range(1, 3).Select(Function(i) head.CellBelow(i).GetValue(Of Decimal)()).ToArray())
                       End Using
                       ' From 20 days back the 300 charge also falls before the period. The
                       ' carried balance becomes 350, the period balance -100 and the total is
                       ' still 250.
                       k.Combo_Date_Apo.EditValue = Date.Today.AddDays(-20)
                       k.BTN_Refresh.PerformClick()
                       Assert.Equal(350D, CDbl(k.GV_List.GetRowCellValue(0, "Προοδευτικό Υπόλοιπο")))
                       Assert.Equal({Euro(350), Euro(-100), Euro(250)}, {k.TLS_Item_Ypoloipo_Apo_Metafora.Text, k.TLS_Item_Ypoloipo_Periodou.Text, k.TLS_Item_Ypoloipo_Synoliko.Text})
                       ' Unticking leaves one row and a period balance of 0, so the payment is
                       ' among the movements this box hides.
                       k.CHK_View_Loipes_Kinhseis.Checked = False
                       Assert.Equal(1, k.GV_List.RowCount)
                       Assert.Equal(Euro(0), k.TLS_Item_Ypoloipo_Periodou.Text)
                       ' The summary view hides the movement description column.
                       k.RDG_Provolh.EditValue = "Συνοπτική"
                       Assert.False(k.GV_List.Columns("Περιγραφή Κίνησης").Visible)
                       ' A start date after the end date is refused with a message.
                       k.Combo_Date_Apo.EditValue = Date.Today.AddDays(1)
                       k.BTN_Refresh.PerformClick()
                       Assert.True(w.SawText("Δεν έχετε ορίσει σωστές Ημερομηνίες"))

                       ' A receipt is titled by its type's abbreviation, its number and the type's series; the receipt's own
                       ' series follows only when it differs from the type's.
                       Dim rcode = NewCustomer("Πελάτης Απόδειξης")
                       Dim racc = Db.Scalar("SELECT p21 FROM [PEG_DB].a01 WHERE nr01 = @p0", rcode)
                       ' The type in t10 and the receipt in t08 share the code R plus Seq. The
                       ' receipt gets a line of 100 in t09, using the payment way added to t11.
                       Db.Exec("INSERT INTO [PEG_DB].t10 (p00, p01, p02) VALUES ('ΑΠΕ', @p0, 'Α')", "R" & Seq)
                       Db.Exec("INSERT INTO [PEG_DB].t11 (p01, p02) VALUES (@p0, 'Μετρητά')", "M" & Seq)
                       Db.Exec("INSERT INTO [PEG_DB].t08 (p010, p05, p06, p701) VALUES ('Α', @p0, '17', '-')", "R" & Seq)
                       Dim t08 = Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].t08")
                       Db.Exec("INSERT INTO [PEG_DB].t09 (p00, p01, p02, p03) VALUES (@p0, @p1, 'Μετρητά', 100)", t08, "M" & Seq)
                       Db.Exec("INSERT INTO [PEG_DB].t01 (p01, p02, p02t, p03, p04, p05, p303) VALUES (@p0, CURRENT_DATE - INTERVAL 5 DAY, '12:00:00', 0, 100, 'Είσπραξη', 0)", racc)
                       ' The largest t01 nr01 is taken as the movement just inserted, and t01_kin6
                       ' ties that movement to the receipt.
                       Db.Exec("INSERT INTO [PEG_DB].t01_kin6 (nr01, p302) VALUES ((SELECT MAX(nr01) FROM [PEG_DB].t01), @p0)", t08)
                       k.Combo_Date_Apo.EditValue = Date.Today.AddDays(-60)
                       k.Combo_Epwnymia.EditValue = rcode
                       k.BTN_Refresh.PerformClick()
                       Dim rh = Row(k.GV_List, "Τύπος", "Αποδείξεις Είσπραξης")
                       Assert.True(rh >= 0, w.Log)
                       ' The title traced from the rows above: ΑΠΕ from t10, then 17 from t08,
                       ' then Α. Α is both the type's series in t10 and the receipt's own series
                       ' in t08, so it appears only once.
                       Assert.Equal("ΑΠΕ-17 - Α", k.GV_List.GetRowCellValue(rh, "Παραστατικό").ToString)
                       k.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Customers_list_opens_the_card_of_the_focused_customer()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim code = CustomerWithLedger("Πελάτης Μενού")
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Pelates.PerformClick()
                       Dim pel = Ui.Forms.Pelates
                       pel.BTN_Refresh.PerformClick()
                       Dim menu = RightClick(pel.Grid_List, pel.GV_List, Row(pel.GV_List, "Κωδικός", code), "Επωνυμία")
                       Dim card As Object = Nothing
                       ' The earlier answer function is kept and used for every dialog other than
                       ' the card.
                       Dim answer = w.Answer
                       w.Answer = Function(f)
                                      Dim k = TryCast(f, Kartela_pelath)
                                      If k Is Nothing Then Return answer(f)
                                      ' Nothing is recorded until the card's grid has rows; then
                                      ' its customer and view are kept and the card is closed with
                                      ' Cancel.
                                      If k.GV_List.RowCount = 0 Then Return Nothing
                                      card = {k.Combo_Epwnymia.EditValue, k.RDG_Provolh.EditValue}
                                      Return DialogResult.Cancel
                                  End Function
                       Dim reports = menu.Items.OfType(Of DevExpress.Utils.Menu.DXSubMenuItem)().First(Function(m) m.Caption = "Αναφορές")
                       ' Click invokes the item's click event, as picking it from the open menu
                       ' would. The card should open on the focused customer in the analytic view.
                       Click(reports.Items.OfType(Of DevExpress.Utils.Menu.DXMenuItem)().First(Function(m) m.Caption = "Οικονομική Καρτέλα"))
                       Assert.NotNull(card)
                       Assert.Equal(code, CInt(card(0)))
                       Assert.Equal("Αναλυτική", card(1))
                       pel.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>The card's preview without a stored layout says so; once Settings_Apostoles restores the structure script's
    ''' preinstalled layouts, the analytic one, reached by its Ctrl+O shortcut pressed in the grid, fills its parameters and
    ''' rows, and the summary one previews.</summary>
    <Fact>
    Public Sub Customer_card_prints_through_the_stored_report_layout()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim code = CustomerWithLedger("Πελάτης Εκτύπωσης")
                   ' Clears the layouts in row 2, the row RestoreLayouts fills from row 1, so the
                   ' first preview finds no layout.
                   Db.Exec("UPDATE [DEM_DB].m0_settings_apostoles_email_sms SET email_kartela_analytikh = NULL, email_kartela_synoptikh = NULL WHERE nr01 = 2")
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Oikonomikh_Kartela_Pelath.PerformClick()
                       Dim k = Ui.Forms.Kartela_pelath
                       k.Combo_Date_Apo.EditValue = Date.Today.AddDays(-60)
                       k.Combo_Epwnymia.EditValue = code
                       k.BTN_Refresh.PerformClick()
                       k.BTN_Preview.PerformClick()
                       Assert.True(w.SawText("Δεν βρέθηκε φόρμα εκτύπωσης."))
                       RestoreLayouts()
                       Dim shown As New Dictionary(Of String, String)
                       Dim rows = -1
                       ' The report dialog is recognised by its ListView of parameter names and
                       ' values; dialogs without a ListView are passed over.
                       w.OnDialog = Sub(f)
                                        Dim lv = Find(Of ListView)(f)
                                        If lv Is Nothing Then Return
                                        For Each it As ListViewItem In lv.Items
                                            shown(it.Text) = it.SubItems(1).Text
                                        Next
                                        rows = Find(Of DataGridView)(f).Rows.Count
                                    End Sub
                       ' ^o is Ctrl+O in SendKeys notation; the keys go to the first DataGridView
                       ' inside the card's grid.
                       PressKeys(Find(Of DataGridView)(k.Grid_List), "^o")
                       Assert.Equal("Πελάτης Εκτύπωσης " & Seq, shown("Stoixeia_Epwnymia"))
                       Assert.Equal(code.ToString, shown("Stoixeia_Kwdikos"))
                       ' From 60 days back the total is 250 and the period's charges are the
                       ' single 300, both formatted N2 like the report's values.
                       Assert.Equal(250.ToString("N2"), shown("Footer_Ypoloipo_Synolo"))
                       Assert.Equal(300.ToString("N2"), shown("Footer_Xrewseis_Periodou"))
                       ' The report has the same three rows as the card: the carried row, the
                       ' charge and the payment.
                       Assert.Equal(3, rows)
                       k.RDG_Provolh.EditValue = "Συνοπτική"
                       k.BTN_Preview.PerformClick()
                       Assert.True(w.SawText("ReportPreviewForm: Συνοπτική Καρτέλα Πελάτη"), w.Log)
                       k.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Starts stubs/LocalServers (SMTP keeping .eml files, SMS gateway) on free ports and points the program's
    ''' mail server 1, SMS server and statement-sending settings at them, saved as the program's settings code saves them.</summary>
    Private Shared Sub UseLocalServers()
        ' A test may call this again after switching mail server 1 off; the upserts below leave
        ' one row each however often they run.
        Servers.Start()
        Mod_Check_Settings.Mail_Server_Settings_Save(1, "True", "erp@test.local", "ERP", "erp", "erp", "127.0.0.1", Servers.SmtpPort.ToString, "Κανένα")
        ' ON DUPLICATE KEY UPDATE writes row 1 whether or not it already exists. The key is stored
        ' in the form Fr_Encrypt_Me gives.
        Db.Exec("INSERT INTO [DEM_DB].m0_settings_smsserver (nr01, enabled, server_address, username, authorization_key) VALUES (1, 'True', @p0, 'ERP', @p1) " &
                "ON DUPLICATE KEY UPDATE enabled = 'True', server_address = @p0, username = 'ERP', authorization_key = @p1",
                "http://127.0.0.1:" & Servers.HttpPort & "/?", Fr_Encrypt_Me("local-sms-key", 14))
        ' pel_email p01 and pel_sms p8 name the a01 columns that the e-mail address and mobile
        ' number are read from. These are the columns CustomerToContact and CustomerInDebt fill.
        Db.Exec("INSERT INTO [DEM_DB].m0_settings_pedia_apostolwn (nr01, pel_email, pel_sms, prom_email, prom_sms, cc_email, cc_sms) VALUES (1, 'p01', 'p8', '', '', '', '') " &
                "ON DUPLICATE KEY UPDATE pel_email = 'p01', pel_sms = 'p8', cc_email = '', cc_sms = ''")
        Dim body = Path.Combine(Path.GetTempPath(), "t12_body.docx")
        ' The body document is made only once in the temp folder and is reused by later calls and
        ' later runs.
        If Not File.Exists(body) Then
            Using d = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Create(body, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
                d.AddMainDocumentPart().Document = New DocumentFormat.OpenXml.Wordprocessing.Document(New DocumentFormat.OpenXml.Wordprocessing.Body(
                    New DocumentFormat.OpenXml.Wordprocessing.Paragraph(New DocumentFormat.OpenXml.Wordprocessing.Run(New DocumentFormat.OpenXml.Wordprocessing.Text("Η καρτέλα σας.")))))
            End Using
        End If
        ' [%YPOL%] and [%AFM%] in these texts become the balance and the tax number, as the SMS
        ' assertions show. The Ypervash texts are the ones used for the customer who is over the
        ' credit limit.
        Dim key = Ui.Forms.MainForm.Reg_Path & "\Apostoles\Oikonomikh Kartela Pelath"
        For Each kv In {({"Mail Enabled", "True"}), ({"Mail Subject", "Οικονομική Καρτέλα"}), ({"Mail Message Attachment", body}), ({"Mail Message Attachment Ypervash", body}),
                        ({"SMS Enabled", "True"}), ({"SMS Message Text", "Υπόλοιπο [%YPOL%] ΑΦΜ [%AFM%]"}), ({"SMS Message Text Ypervash", "Υπέρβαση [%YPOL%] ΑΦΜ [%AFM%]"})}
            My.Computer.Registry.SetValue(key, kv(0), kv(1))
        Next
    End Sub

    ''' <summary>A customer whose statement can be sent: e-mail in a01.p01, mobile in a01.p8, tax number in p20.</summary>
    Private Shared Function CustomerToContact(name As String) As Integer
        Dim code = CustomerWithLedger(name)
        ' The mobile is 69 followed by eight digits of Seq, for example 6900001234 for Seq 1234.
        ' The tax number is AFM plus Seq, which is what Texts searches for.
        Db.Exec("UPDATE [PEG_DB].a01 SET p01 = @p1, p8 = @p2, p20 = @p3 WHERE nr01 = @p0", code, "c" & Seq & "@test.local", "69" & (Seq Mod 100000000).ToString("00000000"), "AFM" & Seq)
        Return code
    End Function

    Private Shared Function Mails(code As Integer) As List(Of String)
        ' The kept mail folder is shared by all tests and runs, so mails are picked by the
        ' X-Envelope-To line carrying this customer's address.
        Dim address = "X-Envelope-To: " & Db.Scalar("SELECT p01 FROM [PEG_DB].a01 WHERE nr01 = @p0", code).ToString
        Return Directory.GetFiles(Path.Combine(Servers.OutDir, "mail")).Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains(address)).ToList()
    End Function

    Private Shared Function Texts() As List(Of String)
        ' Seq is read at call time, so this finds the text of the customer created last. The tests
        ' call it after creating the customer whose SMS they check.
        Return Directory.GetFiles(Path.Combine(Servers.OutDir, "sms")).Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains("AFM" & Seq)).ToList()
    End Function

    ''' <summary>The text of the PDF attached to a kept mail, a line a printed line.</summary>
    Private Shared Function PdfText(mail As String) As String
        ' The pattern finds a MIME part whose name ends in .pdf, skips its remaining header lines
        ' up to the blank line, and captures the base64 body after it.
        Dim part = Text.RegularExpressions.Regex.Match(mail, "name=""?[^""\r\n]+\.pdf""?\r?\n(?:\S[^\r\n]*\r?\n)*\r?\n([A-Za-z0-9+/=\r\n]+)")
        Using pdf = UglyToad.PdfPig.PdfDocument.Open(Convert.FromBase64String(part.Groups(1).Value))
            ' Words are grouped by their rounded bottom edge, so each printed line becomes one
            ' text line, and lines are joined by LF. This lets a test check that a value ends its
            ' line.
            Return String.Join(vbLf, pdf.GetPages().SelectMany(Function(p) p.GetWords().GroupBy(Function(x) Math.Round(x.BoundingBox.Bottom)).Select(Function(l) String.Join(" ", l.Select(Function(x) x.Text)))))
        End Using
    End Function

    <Fact>
    Public Sub Customer_card_is_sent_by_email_and_sms_and_the_sending_is_logged()
        Ui.Run(Sub()
                   Db.Connect()
                   UseLocalServers()
                   Dim code = CustomerToContact("Πελάτης Αποστολής")
                   Using w As New DialogWatcher()
                       RestoreLayouts()
                       Ui.Forms.MainForm.BAR_BTN_Oikonomikh_Kartela_Pelath.PerformClick()
                       Dim k = Ui.Forms.Kartela_pelath
                       k.Combo_Date_Apo.EditValue = Date.Today.AddDays(-60)
                       k.Combo_Epwnymia.EditValue = code
                       k.Combo_Date_Apo.EditValue = Date.Today.AddDays(-20)
                       k.BTN_Refresh.PerformClick()
                       ' With mail server 1 switched off, the mail button only asks for the mail
                       ' server to be set up; UseLocalServers then switches it back on.
                       Mod_Check_Settings.Mail_Server_Settings_Save(1, "False", "", "", "", "", "", "", "")
                       k.BTN_Mail_PDF.PerformClick()
                       Assert.True(w.SawText("ρυθμίσετε την επικοινωνία με τον Mail Server"))
                       UseLocalServers()
                       ' Both send dialogs are confirmed with OK as they open.
                       w.OnDialog = Sub(f)
                                        If TypeOf f Is Send_Email Then CType(f, Send_Email).BTN_OK.PerformClick()
                                        If TypeOf f Is Send_SMS Then CType(f, Send_SMS).BTN_OK.PerformClick()
                                    End Sub
                       k.BTN_Mail_PDF.PerformClick()
                       k.BTN_Mail_PDF.PerformClick()
                       k.BTN_SMS.PerformClick()
                       ' The two mail presses give two mails for this customer; the single SMS
                       ' press gives one text.
                       Assert.Equal(2, Mails(code).Count)
                       For Each mail In Mails(code)
                           ' The PDF prints the card's fields as "name: value" lines; 250 is this
                           ' customer's total balance.
                           Assert.Contains("Stoixeia_Epwnymia: Πελάτης Αποστολής " & Seq, PdfText(mail))
                           Assert.Contains("Footer_Ypoloipo_Synolo: " & 250.ToString("N2"), PdfText(mail))
                       Next
                       Dim sms = Texts().Single()
                       Assert.Contains("to=69" & (Seq Mod 100000000).ToString("00000000"), sms)
                       ' [%YPOL%] becomes the euro amount without its space, and [%AFM%] becomes
                       ' the tax number.
                       Assert.Contains("text=Υπόλοιπο " & Euro(250).Replace(" ", "") & " ΑΦΜ AFM" & Seq, sms)
                       Dim logs = Db.Table("SELECT type, email_result, sms_result FROM [DEM_DB].send_to_logs WHERE ID_Synallasomenou = @p0 AND Synallassomenos_Type = 'Pelaths' ORDER BY nr01", code.ToString)
                       ' r(CInt(r("type"))) reads column 1 (email_result) for type 1 and column 2
                       ' (sms_result) for type 2. Each log row is thus checked on the result of
                       ' its own channel.
                       Assert.Equal({"1|Επιτυχημένη Αποστολή", "1|Επιτυχημένη Αποστολή", "2|Επιτυχημένη Αποστολή"}, logs.Rows.Cast(Of DataRow)().Select(Function(r) r("type").ToString & "|" & r(CInt(r("type"))).ToString).ToArray())
                       Dim history As Integer() = Nothing
                       w.OnDialog = Sub(f) If TypeOf f Is Email_SMS_Result Then history = {CType(f, Email_SMS_Result).GV_Results_Email.RowCount, CType(f, Email_SMS_Result).GV_Results_SMS.RowCount}
                       Ui.Forms.MainForm.MyDocs_Directory = Path.Combine(Path.GetTempPath(), "t12_docs_" & Seq)
                       k.BTN_Results.PerformClick()
                       ' The results dialog lists 2 mail rows and 1 SMS row, matching the three
                       ' log rows.
                       Assert.Equal({2, 1}, history)
                       k.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>A contactable customer owing 350 (200 charged 100 days ago, 300 charged 20 days ago, 150 paid 5 days ago) over a credit limit of 100.</summary>
    Private Shared Function CustomerInDebt(name As String) As Integer
        Dim code = NewCustomer(name)
        Dim acc = Db.Scalar("SELECT p21 FROM [PEG_DB].a01 WHERE nr01 = @p0", code)
        ' p27 = 100 puts the credit limit below the 350 owed, so the Ypervash texts apply to this
        ' customer.
        Db.Exec("UPDATE [PEG_DB].a01 SET p01 = @p1, p8 = @p2, p20 = @p3, p27 = 100 WHERE nr01 = @p0", code, "c" & Seq & "@test.local", "69" & (Seq Mod 100000000).ToString("00000000"), "AFM" & Seq)
        Db.Exec("INSERT INTO [PEG_DB].t01 (p01, p02, p02t, p03, p04, p05, p303) VALUES " &
                "(@p0, CURRENT_DATE - INTERVAL 100 DAY, '09:00:00', 200, 0, 'Παλαιά χρέωση', 0), " &
                "(@p0, CURRENT_DATE - INTERVAL 20 DAY, '10:00:00', 300, 0, 'Χρέωση', 0), " &
                "(@p0, CURRENT_DATE - INTERVAL 5 DAY, '11:00:00', 0, 150, 'Πληρωμή', 0)", acc)
        Return code
    End Function

    ''' <summary>Presses one of the buttons of a cell's button editor, as a user clicks it in the grid.</summary>
    Private Shared Sub PressCellButton(view As DevExpress.XtraGrid.Views.Grid.GridView, handle As Integer, field As String, caption As String)
        view.FocusedRowHandle = handle
        view.FocusedColumn = view.Columns(field)
        view.ShowEditor()
        ' The search runs depth-first over the editor's child controls for a Button whose Tag is
        ' the EditorButton with this caption. First throws when no such button exists.
        Dim b = FindAll(Of Button)(view.ActiveEditor).First(Function(x) TypeOf x.Tag Is DevExpress.XtraEditors.Controls.EditorButton AndAlso CType(x.Tag, DevExpress.XtraEditors.Controls.EditorButton).Caption = caption)
        b.PerformClick()
    End Sub

    Private Shared Function FindAll(Of T As Control)(c As Control) As List(Of T)
        ' Direct children of type T come first, then each child's matches in turn. c itself is
        ' never included, and an empty list means no match.
        Dim l = c.Controls.OfType(Of T)().ToList()
        For Each ch As Control In c.Controls
            l.AddRange(FindAll(Of T)(ch))
        Next
        Return l
    End Function

    <Fact>
    Public Sub Customer_balances_age_the_debt_and_send_to_the_ticked_customers_in_bulk()
        Ui.Run(Sub()
                   Db.Connect()
                   UseLocalServers()
                   ' other is ticked for e-mail only and owes 250; code owes 350 over its limit
                   ' and is ticked for both. This way each customer's mail, and code's single SMS,
                   ' can be told apart.
                   Dim other = CustomerToContact("Πελάτης Υπολοίπων")
                   Dim code = CustomerInDebt("Πελάτης Υπολοίπων")
                   Using w As New Driver()
                       RestoreLayouts()
                       Ui.Forms.MainForm.BAR_BTN_Ypoloipa_Pelatwn.PerformClick()
                       Dim y = Ui.Forms.Ypoloipa_pelatwn
                       Edit(y.GV_List, Row(y.GV_List, "Κωδ.", other), "Send Email", "T")
                       Dim h = Row(y.GV_List, "Κωδ.", code)
                       ' Ageing of code's 350: the 300 charged 20 days ago sits in period 1. The
                       ' 150 paid is set against the older 200, leaving 50 in period 4, and
                       ' periods 2 and 3 are empty.
                       Assert.Equal({350D, 300D, 0D, 0D, 50D}, {"Σύνολο", "Περίοδος 1", "Περίοδος 2", "Περίοδος 3", "Περίοδος 4"}.Select(Function(c) CDec(y.GV_List.GetRowCellValue(h, c))).ToArray())
                       Assert.Equal("c" & Seq & "@test.local", y.GV_List.GetRowCellValue(h, "Email Λογιστηρίου"))
                       Edit(y.GV_List, h, "Send SMS", "T")
                       Edit(y.GV_List, h, "Send Email", "T")
                       ' The first bulk send is not confirmed, so the SMS stays Pending. With Yes
                       ' as the answer the second send goes through, and T marks success in both
                       ' result cells.
                       y.BTN_Mass_Send_Selected.PerformClick()
                       Assert.Equal("Pending", y.GV_List.GetRowCellValue(h, "SMS Result"))
                       w.MessageAnswer = DialogResult.Yes
                       y.BTN_Mass_Send_Selected.PerformClick()
                       Assert.Equal("T", y.GV_List.GetRowCellValue(h, "SMS Result"))
                       Assert.Equal("T", y.GV_List.GetRowCellValue(h, "Email Result"))
                       Assert.Contains("X-Envelope-To: c" & Seq & "@test.local", Mails(code).Single())
                       Assert.Contains("Stoixeia_Epwnymia: Πελάτης Υπολοίπων " & Seq & vbLf, PdfText(Mails(code).Single()))
                       Assert.Contains("Footer_Ypoloipo_Synolo: " & 350.ToString("N2"), PdfText(Mails(code).Single()))
                       Assert.Contains("Footer_Ypoloipo_Synolo: " & 250.ToString("N2"), PdfText(Mails(other).Single()))
                       ' The over-limit text carries 350 formatted F2, with no thousands separator
                       ' and no euro sign, unlike the Υπόλοιπο text in the card test.
                       Assert.Contains("text=Υπέρβαση " & 350D.ToString("F2") & " ΑΦΜ AFM" & Seq, Texts().Single())
                       Assert.Equal("Επιτυχημένη Αποστολή", Db.Scalar("SELECT sms_result FROM [DEM_DB].send_to_logs WHERE type = 2 AND ID_Synallasomenou = @p0", code.ToString))
                       ' A single send from the cell button adds a second mail for code, carrying
                       ' the same balance.
                       w.On(Of Send_Email)(Sub(f) f.BTN_OK.PerformClick())
                       PressCellButton(y.GV_List, h, "Email Λογιστηρίου", "Αποστολή Οικονομικής Καρτέλας PDF")
                       Assert.Equal(2, Mails(code).Count)
                       Assert.All(Mails(code), Sub(m) Assert.Contains("Footer_Ypoloipo_Synolo: " & 350.ToString("N2"), PdfText(m)))
                       y.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Customer_balances_ribbon_lays_each_group_out_in_its_rows()
        Ui.Run(Sub()
                   Db.Connect()
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Ypoloipa_Pelatwn.PerformClick()
                       Dim y = Ui.Forms.Ypoloipa_pelatwn
                       Ui.Pump()
                       ' The caption strip is the one whose first item reads "Διάστημα (Μήνες):".
                       ' The strip nearest to its right, on the same parent and top edge, must
                       ' host Spin_Month_Apo.
                       Dim strips = Ui.AllControls(y.RibbonControl1).OfType(Of ToolStrip)().ToList()
                       Dim caption = strips.Single(Function(s) s.Items(0).Text = "Διάστημα (Μήνες):")
                       Dim beside = strips.Where(Function(s) s.Parent Is caption.Parent AndAlso s.Top = caption.Top AndAlso s.Left > caption.Left).OrderBy(Function(s) s.Left).First()
                       Assert.Same(y.Spin_Month_Apo, CType(beside.Tag, DevExpress.XtraBars.BarItemLink).Item)
                       For Each item In {y.Spin_Month_Apo, y.Spin_Num1, y.Spin_Num2, y.Spin_Num3, y.Spin_Num4_Dummy1, y.RDG_Typos_Analyshs}
                           Dim ed = CType(item.Links(0), DevExpress.XtraBars.BarEditItemLink).ActiveEditor
                           ' An editor that hosts a TextBox is checked through that box, otherwise
                           ' the editor itself is checked; the item's name is the failure message.
                           Assert.True(Ui.SeenWhole(If(Ui.AllControls(ed).OfType(Of TextBox)().SingleOrDefault(), ed)), item.Name)
                       Next
                       y.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Customer_balances_mail_and_preview_the_statement_of_a_row()
        Ui.Run(Sub()
                   Db.Connect()
                   UseLocalServers()
                   Dim code = CustomerInDebt("Πελάτης Καρτέλας Email")
                   Using w As New DialogWatcher()
                       RestoreLayouts()
                       Ui.Forms.MainForm.BAR_BTN_Ypoloipa_Pelatwn.PerformClick()
                       Dim y = Ui.Forms.Ypoloipa_pelatwn
                       Dim h = Row(y.GV_List, "Κωδ.", code)
                       Dim sent = False
                       w.OnDialog = Sub(f)
                                        If TypeOf f Is Send_Email Then
                                            ' The mail dialog must open with the customer's
                                            ' accounting e-mail already in its address box.
                                            sent = CType(f, Send_Email).ΤΧΤ_Email_SendTo_Address.Text = "c" & Seq & "@test.local"
                                            CType(f, Send_Email).BTN_OK.PerformClick()
                                        End If
                                    End Sub
                       PressCellButton(y.GV_List, h, "Email Λογιστηρίου", "Αποστολή Οικονομικής Καρτέλας PDF")
                       Assert.True(sent, w.Log)
                       Assert.Equal("T", y.GV_List.GetRowCellValue(h, "Email Result"))
                       Assert.Contains("X-Envelope-To: c" & Seq & "@test.local", Mails(code).Single())
                       Assert.Contains("Stoixeia_Epwnymia: Πελάτης Καρτέλας Email " & Seq, PdfText(Mails(code).Single()))
                       Assert.Contains("Footer_Ypoloipo_Synolo: " & 350.ToString("N2"), PdfText(Mails(code).Single()))
                       ' With the summary analysis chosen, the preview button opens the summary
                       ' card.
                       y.RDG_Typos_Analyshs.EditValue = "Συνοπτική"
                       PressCellButton(y.GV_List, h, "Email Λογιστηρίου", "Προβολή Οικονομικής Καρτέλας PDF")
                       Assert.True(w.SawText("ReportPreviewForm: Συνοπτική Καρτέλα"), w.Log)
                       PressCellButton(y.GV_List, h, "Τηλέφωνο Λογιστηρίου", "Προβολή Μηνύματος")
                       ' The message preview shows the over-limit text with 350 in F2.
                       Assert.True(w.SawText("Υπέρβαση " & 350D.ToString("F2") & " ΑΦΜ AFM" & Seq), w.Log)
                       ' SMS Enabled is set to False and the form is reopened before the send. The
                       ' send is then expected to ask for the sending fields to be set.
                       ' UseLocalServers in later tests sets the value back to True.
                       My.Computer.Registry.SetValue(Ui.Forms.MainForm.Reg_Path & "\Apostoles\Oikonomikh Kartela Pelath", "SMS Enabled", "False")
                       y.Close()
                       Ui.Forms.MainForm.BAR_BTN_Ypoloipa_Pelatwn.PerformClick()
                       PressCellButton(Ui.Forms.Ypoloipa_pelatwn.GV_List, Row(Ui.Forms.Ypoloipa_pelatwn.GV_List, "Κωδ.", code), "Τηλέφωνο Λογιστηρίου", "Αποστολή Μηνύματος")
                       Assert.True(w.SawText("ρυθμίσετε τα πεδία αποστολών"))
                       Ui.Forms.Ypoloipa_pelatwn.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Customer_and_supplier_turnover_by_year()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim code = NewCustomer("Πελάτης Τζίρου")
                   Dim acc = Db.Scalar("SELECT p21 FROM [PEG_DB].a01 WHERE nr01 = @p0", code)
                   ' code: 40000 charged on 1 January this year, 25000 on 1 January last year, and
                   ' 10000 paid on 2 January. Turnover is 65000 (40000 in Year1, 25000 in Year2)
                   ' and the balance is 65000 - 10000 = 55000.
                   Db.Exec("INSERT INTO [PEG_DB].t01 (p01, p02, p03, p04, p303) VALUES (@p0, MAKEDATE(YEAR(CURRENT_DATE), 1), 40000, 0, 0), " &
                           "(@p0, MAKEDATE(YEAR(CURRENT_DATE) - 1, 1), 25000, 0, 0), (@p0, MAKEDATE(YEAR(CURRENT_DATE), 2), 0, 10000, 0)", acc)
                   Dim recent = NewCustomer("Πελάτης Νέος")
                   ' recent: 90000 charged and 1000 paid today, with a NULL charge on the payment
                   ' row. The expected balance of 89000 shows the NULL counted as 0.
                   Db.Exec("INSERT INTO [PEG_DB].t01 (p01, p02, p03, p04, p303) VALUES (@p0, CURRENT_DATE, 90000, 0, 0), (@p0, CURRENT_DATE, NULL, 1000, 0)", Db.Scalar("SELECT p21 FROM [PEG_DB].a01 WHERE nr01 = @p0", recent))
                   Dim idle = {NewCustomer("Πελάτης Χωρίς Κινήσεις"), NewCustomer("Πελάτης Χωρίς Κινήσεις Β")}
                   Db.Exec("UPDATE [PEG_DB].a01 SET p27 = NULL WHERE nr01 = @p0", idle(0))
                   ' The supplier is a row in a00 with account 50-Seq and its own t00 row. Its
                   ' turnover is its credits, 700; less the debits 200 and 100 (one with a NULL
                   ' credit) that leaves a balance of 400.
                   Db.Exec("INSERT INTO [PEG_DB].a00 (p19, p21, p0400) VALUES (@p0, @p1, 0)", "Προμηθευτής Τζίρου " & Seq, "50-" & Seq)
                   Dim supplier = Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].a00")
                   Db.Exec("INSERT INTO [PEG_DB].t00 (p01) VALUES (@p0)", "50-" & Seq)
                   Db.Exec("INSERT INTO [PEG_DB].t01 (p01, p02, p03, p04, p303) VALUES (@p0, CURRENT_DATE, 0, 700, 0), (@p0, CURRENT_DATE, 200, 0, 0), (@p0, CURRENT_DATE, 100, NULL, 0)", "50-" & Seq)
                   Db.Exec("INSERT INTO [PEG_DB].a00 (p19, p21, p0400) VALUES (@p0, @p1, 0), (@p2, @p3, 0)", "Προμηθευτής Χωρίς Κινήσεις " & Seq, "50-" & Seq & "-1", "Προμηθευτής Χωρίς Κινήσεις Β " & Seq, "50-" & Seq & "-2")
                   ' The test relies on the two idle suppliers taking the next two nr01 values
                   ' after supplier, which holds while nothing else writes to a00 in between.
                   Dim idleSuppliers = {CInt(supplier) + 1, CInt(supplier) + 2}
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Tziros_Pelatwn.PerformClick()
                       Dim t = Ui.Forms.Tziros_Pelatwn
                       Dim h = Row(t.GV_List, "Κωδ.", code)
                       Assert.Equal({65000D, 40000D, 25000D, 55000D}, {"Τζίρος (Σύνολο)", "Year1", "Year2", "Υπόλοιπο"}.Select(Function(c) CDec(t.GV_List.GetRowCellValue(h, c))).ToArray())
                       Assert.Equal(89000D, CDec(t.GV_List.GetRowCellValue(Row(t.GV_List, "Κωδ.", recent), "Υπόλοιπο")))
                       Assert.True(idle.All(Function(c) Row(t.GV_List, "Κωδ.", c) >= 0))
                       ' A row without a credit amount (Ποσό) is styled without an error.
                       CellStyle(t, t.GV_List, Row(t.GV_List, "Κωδ.", idle(0)))
                       ' The no-filter entry is neither updated nor renamed.
                       t.LUE_Row_Filter.EditValue = "-1"
                       t.BTN_Update_Filter.PerformClick()
                       t.BTN_Rename_Filter.PerformClick()
                       ' Update and rename each show the no-filter message once, so two messages
                       ' are counted.
                       Assert.Equal(2, w.Seen.Where(Function(x) x.Contains("Δεν έχετε επιλέξει φίλτρο.")).Count())
                       t.Chk_Top10.Checked = True
                       t.Spin_Top10_Years.EditValue = 1
                       t.BTN_Refresh.PerformClick()
                       Assert.True(Row(t.GV_List, "Κωδ.", code) >= 0)
                       Assert.Equal(-1, Row(t.GV_List, "Κωδ.", recent))
                       Dim card As Object = Nothing
                       w.OnDialog = Sub(f) If TypeOf f Is Kartela_pelath Then card = CType(f, Kartela_pelath).Combo_Epwnymia.EditValue
                       ' The Επωνυμία cell button opens the card of that row's customer.
                       PressCellButton(t.GV_List, Row(t.GV_List, "Κωδ.", code), "Επωνυμία", "Προβολή Αναλυτικής Καρτέλας")
                       Assert.Equal(code, CInt(card))
                       t.Close()
                       Ui.Forms.MainForm.BAR_BTN_Tziros_Promhtheytwn.PerformClick()
                       Dim s = Ui.Forms.Tziros_Promhtheytwn
                       h = Row(s.GV_List, "Κωδ.", supplier)
                       Assert.Equal({700D, 700D, 400D}, {"Τζίρος (Σύνολο)", "Year1", "Υπόλοιπο"}.Select(Function(c) CDec(s.GV_List.GetRowCellValue(h, c))).ToArray())
                       Assert.True(idleSuppliers.All(Function(c) Row(s.GV_List, "Κωδ.", c) >= 0))
                       CellStyle(s, s.GV_List, Row(s.GV_List, "Κωδ.", idleSuppliers(0)))
                       ' Restore Layout builds the view again: its nine data bars are not added twice.
                       s.BTN_Restore_Layout.PerformClick()
                       ' Nine format rules after the rebuild means the data bars were replaced,
                       ' not added to the ones already there.
                       Assert.Equal(9, s.GV_List.FormatRules.Count)
                       s.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Income_and_expenses_by_year_and_month_with_the_chart()
        Ui.Run(Sub()
                   Db.Connect()
                   ' The deletes clear whatever an earlier run left in 1990, removing the document
                   ' lines before their documents, so every run starts from the same rows.
                   Const Y = 1990
                   Db.Exec("DELETE FROM [PEG_DB].i01 WHERE p07 = 2 AND p06 IN (SELECT nr01 FROM [PEG_DB].a55 WHERE YEAR(p01) = @p0)", Y)
                   Db.Exec("DELETE FROM [PEG_DB].i01 WHERE p07 = 1 AND p06 IN (SELECT nr01 FROM [PEG_DB].a56 WHERE YEAR(p01) = @p0)", Y)
                   Db.Exec("DELETE FROM [PEG_DB].a55 WHERE YEAR(p01) = @p0", Y)
                   Db.Exec("DELETE FROM [PEG_DB].a56 WHERE YEAR(p01) = @p0", Y)
                   Db.Exec("DELETE FROM [PEG_DB].t01 WHERE YEAR(p02) = @p0", Y)
                   Db.Exec("DELETE FROM [PEG_DB].i15 WHERE p01 = 'T12S'")
                   Db.Exec("INSERT INTO [PEG_DB].i15 (p01, p05, p06) VALUES ('T12S', 1, 1)")
                   ' Day 69 of 1990 is 10 March. Its i01 line (p07 2) has 100 net and 24 VAT,
                   ' giving the income of 124.
                   Db.Exec("INSERT INTO [PEG_DB].a55 (p01) VALUES (MAKEDATE(@p0, 69))", Y)
                   ' MySQL keeps LAST_INSERT_ID() per connection, so this links to the a55 row
                   ' only if both statements run on the same connection.
                   Db.Exec("INSERT INTO [PEG_DB].i01 (p06, p07, p05, p012, p022, fp011, p03) VALUES (LAST_INSERT_ID(), 2, 'T12S', 1, 100, 24, 1)")
                   ' Day 95 of 1990 is 5 April. Its line (p07 1) has 40 net and 9.6 VAT, giving
                   ' the expense of 49.6.
                   Db.Exec("INSERT INTO [PEG_DB].a56 (p01) VALUES (MAKEDATE(@p0, 95))", Y)
                   Db.Exec("INSERT INTO [PEG_DB].i01 (p06, p07, p05, p012, p022, fp011, p03) VALUES (LAST_INSERT_ID(), 1, 'T12S', 1, 40, 9.6, 1)")
                   ' Ledger rows: 124 credited to customer account 30-T12 on 20 March (day 79) and
                   ' 49.6 debited to supplier account 50-T12 on 21 March (day 80).
                   Db.Exec("INSERT INTO [PEG_DB].t01 (p01, p02, p03, p04, p302) VALUES ('30-T12', MAKEDATE(@p0, 79), 0, 124, 0), ('50-T12', MAKEDATE(@p0, 80), 49.6, 0, 0)", Y)
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Esoda_Eksoda.PerformClick()
                       Dim f = Ui.Forms.Esoda_Eksoda
                       f.DT_Hm_Apo.EditValue = New Date(Y, 1, 1)
                       f.DT_Hm_Ews.EditValue = New Date(Y, 12, 31)
                       f.BTN_Refresh.PerformClick()
                       Dim h = Row(f.GV_List, "Έτη", Y)
                       ' Income 124 and expenses 49.6 are gross. Net profit is 100 - 40 = 60, and
                       ' the balance is receipts 124 less payments 49.6, which is 74.4.
                       Assert.Equal({124D, 49.6D, 60D, 124D, 49.6D, 74.4D}, {"Έσοδα Τελικό Σύνολο", "Έξοδα Τελικό Σύνολο", "Κέρδος (Καθαρά)", "Εισπράξεις (Πωλήσεις)", "Πληρωμές (Αγορές)", "Ισοζύγιο"}.Select(Function(c) CDec(f.GV_List.GetRowCellValue(h, c))).ToArray())
                       f.Chk_Chart.Checked = True
                       ' The year chart has four series; the last is Πληρωμές (Σύνολο) rather than
                       ' the grid's Πληρωμές (Αγορές).
                       Assert.Equal({"Έσοδα Τελικό Σύνολο", "Έξοδα Τελικό Σύνολο", "Εισπράξεις (Πωλήσεις)", "Πληρωμές (Σύνολο)"}, f.Chart_Eth.Series.Cast(Of DevExpress.XtraCharts.Series)().Select(Function(x) x.Name).ToArray())
                       f.GV_List.FocusedRowHandle = h
                       f.GV_List.SetMasterRowExpanded(h, 0, True)
                       Dim months = CType(f.GV_List.GetDetailView(h, 0), DevExpress.XtraGrid.Views.Grid.GridView)
                       ' One month row for March and one for April, the months of the two
                       ' documents and the ledger rows.
                       Assert.Equal({"03", "04"}, Enumerable.Range(0, months.RowCount).Select(Function(i) months.GetRowCellValue(i, "Μήνες").ToString.Substring(0, 2)).ToArray())
                       Ui.Pump(300)
                       Dim monthGrid = FindAll(Of DevExpress.XtraGrid.GridControl)(f.Grid_List).Single()
                       ' OnMouseClick is protected and is invoked by reflection on the month
                       ' grid's inner DataGridView. The chart's values then run series by series
                       ' over March and April: income 124 and 0, expenses 0 and 49.6, receipts 124
                       ' and 0, payments 49.6 and 0.
                       GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of DataGridView)(monthGrid), {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                       ' Each default line of the month chart reads its values from its own column of the two month rows.
                       Assert.Equal({124D, 0D, 0D, 49.6D, 124D, 0D, 49.6D, 0D}, f.Chart_Eth.Series.Cast(Of DevExpress.XtraCharts.Series)().SelectMany(Function(x) CType(x.DataSource, DataView).Cast(Of DataRowView)().Select(Function(r) CDec(r(x.ValueDataMembers(0))))).ToArray())
                       ' From 1 March to 7 April: a supplier's ledger credit on 3 April is an expense movement; the one on
                       ' 10 April and a receipt in October fall outside the range, in the year and in the month.
                       Db.Exec("INSERT INTO [PEG_DB].t01 (p01, p02, p03, p04, p302) VALUES ('50-T12', MAKEDATE(@p0, 93), 0, 10, 0), ('50-T12', MAKEDATE(@p0, 100), 0, 20, 0), ('30-T12', MAKEDATE(@p0, 300), 0, 500, 0)", Y)
                       f.DT_Hm_Apo.EditValue = New Date(Y, 3, 1)
                       f.DT_Hm_Ews.EditValue = New Date(Y, 4, 7)
                       f.BTN_Refresh.PerformClick()
                       h = Row(f.GV_List, "Έτη", Y)
                       ' Day 93 is 3 April, day 100 is 10 April and day 300 falls in October. In
                       ' range, expense movements are 10, expenses 49.6 + 10 = 59.6 and profit 60
                       ' - 10 = 50. Receipts 124 and the balance 74.4 stay as they were.
                       Assert.Equal({10D, 59.6D, 50D, 124D, 74.4D}, {"Έξοδα Κινήσεις", "Έξοδα Τελικό Σύνολο", "Κέρδος (Καθαρά)", "Εισπράξεις (Πωλήσεις)", "Ισοζύγιο"}.Select(Function(c) CDec(f.GV_List.GetRowCellValue(h, c))).ToArray())
                       f.GV_List.SetMasterRowExpanded(h, 0, True)
                       months = CType(f.GV_List.GetDetailView(h, 0), DevExpress.XtraGrid.Views.Grid.GridView)
                       ' Month by month, the new expense movement falls in April only.
                       Assert.Equal({0D, 10D}, Enumerable.Range(0, months.RowCount).Select(Function(i) CDec(months.GetRowCellValue(i, "Έξοδα Κινήσεις"))).ToArray())
                       f.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Customer_orders_report_lists_the_orders_of_the_chosen_states()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim code = NewCustomer("Πελάτης Παραγγελίας")
                   ' State codes offset from Seq by 900000000 and 800000000 are unique to this
                   ' run, and the two never coincide.
                   Dim shown = (900000000 + Seq).ToString, other = (800000000 + Seq).ToString
                   Db.Exec("INSERT INTO [PEG_DB].a33 (p01, p02) VALUES (@p0, @p1), (@p2, @p3)", shown, "Ανοιχτή " & Seq, other, "Κλειστή " & Seq)
                   For Each st In {shown, other}
                       ' Each state gets one order totalling 124 with 24 VAT, whose two lines
                       ' below are 2 × 30 = 60 and 1 × 40 = 40.
                       Db.Exec("INSERT INTO [PEG_DB].a57 (p01, p02, p03, p590, p0109, p0105, p0101, p07) VALUES (CURRENT_DATE, '10:00:00', @p0, @p1, 124, 24, 0, 0)", code, st)
                       ' LAST_INSERT_ID() is per connection in MySQL; it ties both lines to the
                       ' order just inserted when the statements share one.
                       Db.Exec("INSERT INTO [PEG_DB].a58 (p00, v101, v102, v103, v104, v105, v107) VALUES (LAST_INSERT_ID(), 'E1', 'Είδος 1', 2, 30, 24, 60), (LAST_INSERT_ID(), 'E2', 'Είδος 2', 1, 40, 24, 40)")
                   Next
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Paraggelies_Pelatwn_Report.PerformClick()
                       Dim p = Ui.Forms.Paraggelies_Pelatwn_List
                       p.PopupContainerControl_Katastaseis.Visible = True
                       p.BTN_Katastaseis_Uncheck.PerformClick()
                       Dim lb = p.CHK_LB_Katastaseis
                       lb.SetItemChecked(Enumerable.Range(0, lb.ItemCount).First(Function(i) lb.GetItemValue(i).ToString = shown), True)
                       ' OnLeave is protected and is invoked by reflection; leaving the popup is
                       ' what copies the checked state codes into Popup_Katastaseis.Tag.
                       GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p.PopupContainerControl_Katastaseis, {EventArgs.Empty})
                       Assert.Equal(shown, p.Popup_Katastaseis.Tag)
                       p.BTN_Refresh.PerformClick()
                       Assert.Equal(2, p.GV_List.RowCount)
                       Assert.All(Enumerable.Range(0, 2), Sub(i) Assert.Equal("Πελάτης Παραγγελίας " & Seq, p.GV_List.GetRowCellValue(i, "Επωνυμία Πελάτη")))
                       ' Only the order in the checked state is listed, as its two lines. The
                       ' summaries give one order total of 124, 60 + 40 = 100 after discounts, and
                       ' 2 + 1 = 3 pieces.
                       Assert.Equal(124D, CDec(p.GV_List.Columns("Σύνολο Παραγγελίας").SummaryItem.SummaryValue))
                       Assert.Equal(100D, CDec(p.GV_List.Columns("Αξία Μετά Εκπτώσεων").SummaryItem.SummaryValue))
                       Assert.Equal(3D, CDec(p.GV_List.Columns("Ποσότητα").SummaryItem.SummaryValue))
                       ' With no state checked, the report lists nothing and shows no message.
                       p.BTN_Katastaseis_Uncheck.PerformClick()
                       GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p.PopupContainerControl_Katastaseis, {EventArgs.Empty})
                       p.BTN_Refresh.PerformClick()
                       Assert.Equal(0, p.GV_List.RowCount)
                       Assert.Empty(w.Seen)
                       p.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Settings_Apostoles' Restore of both card layouts: the structure script's preinstalled ones (row 1) become the user's (row 2).</summary>
    Private Shared Sub RestoreLayouts()
        Dim s = Ui.Forms.Settings_Apostoles
        ' The first tab is selected before the Restore buttons are pressed. Later tests find the
        ' layouts restored even though the form is left with Cancel, so each button stores its
        ' change itself.
        s.Show()
        s.XtraTabControl1.SelectedTabPage = s.XtraTabPage1
        s.BTN_Report_Kartela_Analytikh_Restore.PerformClick()
        s.BTN_Report_Kartela_Synoptikh_Restore.PerformClick()
        s.BTN_Cancel.PerformClick()
    End Sub

    ''' <summary>The Ποσό cell's RowCellStyle handler on row h (the stand-in grid's painting swallows what a handler throws).</summary>
    Private Shared Sub CellStyle(f As Form, v As DevExpress.XtraGrid.Views.Grid.GridView, h As Integer)
        ' The handler is private, so it is found by name and invoked with a fresh
        ' AppearanceObject. GetMethod gives Nothing when the form has no such handler, and the
        ' call then throws.
        f.GetType().GetMethod("GV_List_RowCellStyle", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {v, New DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs(h, v.Columns("Ποσό"), v.GetRowCellValue(h, "Ποσό"), New DevExpress.Utils.AppearanceObject())})
    End Sub

    ''' <summary>A click on a menu item (what the shown menu does when the user picks it).</summary>
    Private Shared Sub Click(item As DevExpress.Utils.Menu.DXMenuItem)
        ' GenerateClickEvent is looked up among both public and non-public instance methods, so it
        ' is found either way.
        GetType(DevExpress.Utils.Menu.DXMenuItem).GetMethod("GenerateClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(item, Nothing)
    End Sub

    ''' <summary>Esc in the open cell editor: the grid drops the typed value.</summary>
    Private Shared Sub Escape(view As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim ed = view.ActiveEditor
        ' OnKeyDown is protected on Control, so the key is raised by reflection on the open
        ' editor. An editor must be open, as after Edit.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ed, {New KeyEventArgs(Keys.Escape)})
    End Sub

    ''' <summary>
    ''' Depth-first in control order: each child is tested before its own children, and the first
    ''' match is returned. c itself is not tested, and Nothing means no match.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(c As Control) As T
        For Each ch As Control In c.Controls
            If TypeOf ch Is T Then Return DirectCast(ch, T)
            Dim r = Find(Of T)(ch)
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Customers_list_search_and_export_to_xlsx_pdf_and_docx()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim code = NewCustomer("Πελάτης Εξαγωγής")
                   Dim name = "Πελάτης Εξαγωγής " & Seq
                   Dim dir = Path.Combine(Path.GetTempPath(), "t12_export_" & Seq)
                   Directory.CreateDirectory(dir)
                   Using w As New Driver()
                       Ui.Forms.MainForm.BAR_BTN_Pelates.PerformClick()
                       Dim pel = Ui.Forms.Pelates
                       pel.BTN_Refresh.PerformClick()
                       pel.Chk_Show_Find.Checked = True
                       ' With Find_Type 2 and the full name as the find text, only this customer's
                       ' row remains.
                       pel.Find_Type.EditValue = "2"
                       pel.GV_List.FindFilterText = name
                       Assert.Equal(1, pel.GV_List.RowCount)
                       ' Each export click takes its file path from the queue, in the order the
                       ' paths were queued.
                       w.Files.Enqueue(Path.Combine(dir, "list.xlsx"))
                       pel.BTN_Export_XLS.PerformClick()
                       w.Files.Enqueue(Path.Combine(dir, "list.docx"))
                       pel.BTN_Export_DOC.PerformClick()
                       w.Files.Enqueue(Path.Combine(dir, "list.pdf"))
                       pel.BTN_Export_PDF.PerformClick()
                       ' Each of the three exports reports success once.
                       Assert.Equal(3, w.Seen.Where(Function(x) x.Contains("Επιτυχής εξαγωγή δεδομένων.")).Count)
                       pel.Close()
                   End Using
                   Using book As New ClosedXML.Excel.XLWorkbook(Path.Combine(dir, "list.xlsx"))
                       Dim sheet = book.Worksheet("Δεδομένα Λίστας")
                       Dim cells = sheet.CellsUsed().Where(Function(c) c.GetString() = name).ToList()
                       Assert.Single(cells)
                       ' The first used cell in the name cell's row holds the customer code.
                       Assert.Equal(code.ToString, sheet.Row(cells(0).Address.RowNumber).CellsUsed().First().GetString())
                   End Using
                   Using doc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(Path.Combine(dir, "list.docx"), False)
                       Dim rows = doc.MainDocumentPart.Document.Body.Descendants(Of DocumentFormat.OpenXml.Wordprocessing.TableRow)().ToList()
                       Assert.Single(rows.Where(Function(r) r.InnerText.Contains(name)))
                   End Using
                   ' A PDF file starts with the bytes %PDF.
                   Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(Path.Combine(dir, "list.pdf")), 0, 4))
               End Sub)
    End Sub

    ''' <summary>
    ''' libX11 functions, used only by PressKeys.
    ''' </summary>
    Private Declare Function XOpenDisplay Lib "libX11" (name As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11" (display As IntPtr) As IntPtr
    Private Declare Function XInternAtom Lib "libX11" (display As IntPtr, name As String, onlyIfExists As Boolean) As IntPtr
    Private Declare Function XChangeProperty Lib "libX11" (display As IntPtr, window As IntPtr, prop As IntPtr, type As IntPtr, format As Integer, mode As Integer, ByRef data As IntPtr, count As Integer) As Integer
    Private Declare Function XCloseDisplay Lib "libX11" (display As IntPtr) As Integer

    ''' <summary>Types keys into a control as a user does. Xvfb runs no window manager, so the test marks the control's
    ''' form active as one would (the root window's _NET_ACTIVE_WINDOW, of type WINDOW); Mono's SendKeys then puts the
    ''' key events in the X event queue of the form's focused control.</summary>
    Private Shared Sub PressKeys(c As Control, keys As String)
        ' XOpenDisplay with a null name opens the display named by the DISPLAY variable.
        Dim d = XOpenDisplay(IntPtr.Zero), h = c.FindForm().Handle
        ' 33 is the predefined WINDOW atom, 32 makes each item 32 bits, and mode 0 replaces any
        ' earlier value. The one item is the form's handle, passed by reference as the data
        ' pointer.
        XChangeProperty(d, XDefaultRootWindow(d), XInternAtom(d, "_NET_ACTIVE_WINDOW", False), New IntPtr(33), 32, 0, h, 1)
        ' XCloseDisplay also flushes the pending request to the X server.
        XCloseDisplay(d)
        Ui.Pump(200)
        c.Focus()
        ' SendWait returns only after the keys have been processed.
        SendKeys.SendWait(keys)
    End Sub

End Class
