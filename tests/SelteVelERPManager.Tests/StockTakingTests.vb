''' <summary>
''' Stock-taking: counts made and edited in Apografh_Apothikhs (+ Add_Edit), run offline
''' (Apografh_Apothikhs_start) and online (Apografh_Apothikhs_Start_Online, Search_Form), posted to the ERP as
''' i01 movements.
''' </summary>
Public Class StockTakingTests

    ''' <summary>A number no other test run uses.</summary>
    Private Shared Function Tag() As Integer
        ' Ticks count 100-nanosecond units, so dividing by 10000 gives milliseconds. Mod 90000000
        ' keeps 0 to 89,999,999, and adding 10000000 makes every result an eight-digit number from
        ' 10,000,000 to 99,999,999. For example, 123,456,789,012 ms leaves 66,789,012 and returns
        ' 76,789,012. Values repeat every 90,000,000 ms (25 hours), and two calls in the same
        ' millisecond return the same number.
        Return CInt(Date.Now.Ticks \ 10000 Mod 90000000) + 10000000
    End Function

    ''' <summary>A store, a warehouse and items with stock in it, the two movement types; returns the warehouse code.</summary>
    Private Shared Function Seed(t As Integer, ParamArray stock() As Double) As String
        ' The tag serves as store code, store title and warehouse code, so later lookups by p610
        ' or xoros = wh find only this run's rows.
        Dim wh = t.ToString()
        Db.Exec("INSERT INTO [PEG_DB].t07 (p01, p02, tit_line1) VALUES (@p0, 'Store', @p0)", wh)
        Db.Exec("INSERT INTO [PEG_DB].i16 (p00, p01) VALUES (@p0, @p1)", wh, "WH " & wh)
        ' The two movement types are inserted together, and only when neither code exists yet. The
        ' tests use 9141 as the import type and 9142 as the export type.
        If CLng(Db.Scalar("SELECT COUNT(*) FROM [PEG_DB].i15 WHERE p01 IN ('9141', '9142')")) = 0 Then
            Db.Exec("INSERT INTO [PEG_DB].i15 (p01, p02, p03, p04, p05, p06) VALUES ('9141', 'Απογραφή +', 1, 0, 1, 0), ('9142', 'Απογραφή -', -1, 0, -1, 0)")
        End If
        ' Each stock value gives one item, in order, with code S<wh>-<i> and barcode B<wh><i>.
        ' Seed(t, 3, 5) gives S<wh>-0 with 3 pieces and S<wh>-1 with 5. With no values, only the
        ' store and warehouse exist.
        For i = 0 To stock.Length - 1
            Dim code = "S" & wh & "-" & i
            ' The tests expect 4.5 (p610) as the unit cost under the purchase-price method and 3
            ' (timh1) under the cost-price method. Items inserted elsewhere with p202 = 1 stay out
            ' of the counts, while these have 0.
            Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p01, p202, p203, ps01, p610, timh1) VALUES (@p0, @p1, @p2, 0, 0, 0, 4.5, 3)", code, "Item " & code, "B" & wh & i)
            ' This stock row is what the count reads as the ERP quantity (pos_pegasus) for the
            ' item in this warehouse.
            Db.Exec("INSERT INTO [PEG_DB].i01_tot1 (code, xoros, ypolp) VALUES (@p0, @p1, @p2)", code, wh, stock(i))
        Next
        Return wh
    End Function

    ''' <summary>Adds a count through the list's add button and Add_Edit; returns its id. With a cost method, the list's
    ''' movement types (9141 in, 9142 out) and that method are chosen too.</summary>
    Private Shared Function NewCount(d As Driver, a As Apografh_Apothikhs, wh As String, name As String, online As Boolean, Optional method As String = Nothing) As Integer
        ' The handler is registered before the add button is clicked, so it runs when Add_Edit
        ' opens. Store and warehouse both take the seeded code, and the online flag decides
        ' whether the count later runs in Apografh_Apothikhs_Start_Online or
        ' Apografh_Apothikhs_start.
        d.On(Of Apografh_Apothikhs_Add_Edit)(Sub(f)
                                                 f.LUE_Katasthma.EditValue = wh
                                                 f.LUE_Apothikh.EditValue = wh
                                                 f.Memo_Perigrafh.Text = name
                                                 f.Chk_Online.Checked = online
                                                 f.BTN_OK.PerformClick()
                                             End Sub)
        a.BTN_Add_Record.PerformClick()
        d.Check()
        ' These settings live on the list form, not on the count. Online counts refuse to start
        ' without a cost method and both types, as Online_start_and_post_refusals shows.
        If method IsNot Nothing Then
            a.LUE_Kin_Eisagwghs.EditValue = "9141"
            a.LUE_Kin_Eksagwghs.EditValue = "9142"
            a.CHK_Ypolog1.Checked = True
            a.COMBO_Ypolog1.EditValue = method
        End If
        ' The id is found by description, so every caller puts its tag into the name to keep it
        ' unique across runs.
        Return CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_apografh WHERE perigrafh = @p0", name))
    End Function

    ''' <summary>The list form opened as its ribbon item opens it.</summary>
    Private Shared Function OpenList() As Apografh_Apothikhs
        ' Clicking the ribbon button opens the form as a user would. The pump lets it load before
        ' the instance is read from Ui.Forms.
        Ui.Forms.MainForm.BAR_BTN_Apografh_Apothikhs.PerformClick()
        Ui.Pump(300)
        Return Ui.Forms.Apografh_Apothikhs
    End Function

    Private Shared Function Cell(view As DevExpress.XtraGrid.Views.Grid.GridView, field As String) As String
        ' A missing cell value becomes an empty string, so assertions compare text without a null
        ' check.
        Return If(view.GetRowCellValue(view.FocusedRowHandle, field), "").ToString()
    End Function

    Private Shared Function Lines(id As Integer) As DataTable
        ' Lines are ordered by item code, which matches Seed's order (S<wh>-0 before S<wh>-1).
        ' Arrays from Nums therefore line up with the stock values given to Seed.
        Return Db.Table("SELECT e.*, i00.pno FROM [DEM_DB].m0_apografh_eidh e JOIN [PEG_DB].i00 ON i00.nr01 = e.mk_eidous WHERE e.list_id = @p0 ORDER BY i00.pno", id)
    End Function

    Private Shared Function Nums(t As DataTable, col As String) As Decimal()
        ' A null cell counts as 0, so an uncounted or unposted line yields 0 instead of failing
        ' the conversion.
        Return t.Rows.Cast(Of DataRow)().Select(Function(r) If(IsDBNull(r(col)), 0D, CDec(r(col)))).ToArray()
    End Function

    ''' <summary>Sets the counted quantity in the online count's item panel (Add_Eidos_Layout) and confirms it.</summary>
    Private Shared Sub CountInPanel(f As Form, qty As Decimal)
        ' The item panel is recognised by having exactly two editable spin editors, and the first
        ' one takes the counted quantity.
        Dim spins = Ui.AllControls(f).OfType(Of DevExpress.XtraEditors.SpinEdit)().Where(Function(s) Not s.ReadOnly).ToList()
        ' Any other XtraMessageBoxForm reaching this handler is left as it is.
        If spins.Count <> 2 Then Return
        spins(0).Value = qty
        ' Setting DialogResult to OK before closing makes the panel report a confirmation to the
        ' count that opened it.
        f.DialogResult = DialogResult.OK
        f.Close()
    End Sub


    ''' <summary>Presses a key on a control as the keyboard does (its KeyDown handlers run).</summary>
    Private Shared Sub Press(c As Control, k As Keys)
        ' OnKeyDown is protected, so it is invoked through reflection on the instance. It raises
        ' KeyDown, which runs the control's handlers.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>A count made through Add_Edit holds one line per participating item with stock in its
    ''' warehouse; an edit renames it; the cost calculation writes the chosen method's cost; the list's settings
    ''' (movement types, cost method) are stored per user on closing and read back on the next opening. Add_Edit
    ''' without a store gives the program's message.</summary>
    <Fact>
    Public Sub Count_add_edit_cost_and_settings()
        Ui.Run(Sub()
                   ' A fresh user name per run means no list settings saved by earlier runs are
                   ' read back at the first opening.
                   Dim user = "j14a" & Tag()
                   Db.Connect(user)
                   Dim t = Tag()
                   ' With stocks 3, 5 and 0, the zero-stock item must not become a line.
                   Dim wh = Seed(t, 3, 5, 0)
                   ' This extra item has stock 2 but p202 = 1, and the assertions below expect it
                   ' to have no line either.
                   Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p202, p203) VALUES (@p0, 'Not counted', 1, 0)", "N" & wh)
                   Db.Exec("INSERT INTO [PEG_DB].i01_tot1 (code, xoros, ypolp) VALUES (@p0, @p1, 2)", "N" & wh, wh)
                   Dim id As Integer
                   Using d As New Driver()
                       Dim a = OpenList()
                       ' First, an Add_Edit is confirmed without a store. It must give the
                       ' missing-store message and add nothing.
                       d.On(Of Apografh_Apothikhs_Add_Edit)(Sub(f) f.BTN_OK.PerformClick())
                       a.BTN_Add_Record.PerformClick()
                       d.Check("Δεν έχετε ορίσει Κατάστημα απογραφής.")
                       id = NewCount(d, a, wh, "Count " & t, False)
                       ' The new count becomes the focused row of the list, and its code column
                       ' shows the id.
                       Assert.Equal(id.ToString(), Cell(a.GV_List, "Κωδ."))
                       d.On(Of Apografh_Apothikhs_Add_Edit)(Sub(f)
                                                                f.Memo_Perigrafh.Text = "Count B " & t
                                                                f.BTN_OK.PerformClick()
                                                            End Sub)
                       ' Editing reopens Add_Edit for the focused count, and only the description
                       ' changes.
                       a.BTN_Edit_Record.PerformClick()
                       d.Check()
                       Assert.Equal("Count B " & t, Cell(a.GV_List, "Περιγραφή Απογραφής"))
                       a.LUE_Kin_Eisagwghs.EditValue = "9141"
                       a.LUE_Kin_Eksagwghs.EditValue = "9142"
                       a.CHK_Ypolog1.Checked = True
                       a.COMBO_Ypolog1.EditValue = "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                       ' The calculation asks a question before running, and YesTo lets the driver
                       ' answer it.
                       d.YesTo = ""
                       a.BTN_Ypologismos_Kostous.PerformClick()
                       d.Check("Ο υπολογισμός ολοκληρώθηκε επιτυχώς")
                       ' The cost of 36 is (3 + 5) pieces times the purchase price 4.5 from Seed.
                       ' The zero-stock and excluded items add nothing.
                       Assert.Equal(36D, CDec(Cell(a.GV_List, "Κόστος (Αποθήκης)")))
                       Dim xlsx = Path.Combine(Path.GetTempPath(), "j14_" & t & ".xlsx")
                       ' The queued path is handed to the save dialog the export opens, so the
                       ' file lands in the temp folder.
                       d.Files.Enqueue(xlsx)
                       a.BTN_Export_XLSX.PerformClick()
                       Using wb As New ClosedXML.Excel.XLWorkbook(xlsx)
                           Dim ws = wb.Worksheet("Δεδομένα Λίστας")
                           ' The row is located by the description text and the column by its
                           ' header, so the check does not depend on column order in the sheet.
                           Dim hit = ws.CellsUsed().First(Function(c) c.GetString() = "Count B " & t)
                           Dim col = ws.CellsUsed().First(Function(c) c.GetString() = "Κόστος (Αποθήκης)").Address.ColumnNumber
                           Assert.Equal(36D, CDec(ws.Cell(hit.Address.RowNumber, col).GetDouble()))
                       End Using
                       ' Closing stores the list settings for this user, and the pump lets the
                       ' close finish before reopening.
                       a.Close()
                       Ui.Pump(200)
                       a = OpenList()
                       ' The second opening sets the cost method again but leaves the movement
                       ' types alone. The third opening therefore shows the re-set method together
                       ' with the types stored at the first closing.
                       a.CHK_Ypolog1.Checked = True
                       a.COMBO_Ypolog1.EditValue = "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                       a.Close()
                       Ui.Pump(200)
                       a = OpenList()
                       Assert.Equal("9141", a.LUE_Kin_Eisagwghs.EditValue.ToString())
                       Assert.Equal("9142", a.LUE_Kin_Eksagwghs.EditValue.ToString())
                       Assert.True(a.CHK_Ypolog1.Checked)
                       Assert.Equal("Τιμή Αγοράς (Από Ιδιότητες Είδους)", a.COMBO_Ypolog1.EditValue.ToString())
                       a.Close()
                   End Using
                   ' The lines are read after all forms are closed. There are two lines, for the
                   ' 3- and 5-piece items. Their differences equal minus the ERP stock, because
                   ' nothing was counted, and their unit cost is the one written by the
                   ' calculation.
                   Dim ls = Lines(id)
                   Assert.Equal(2, ls.Rows.Count)
                   Assert.Equal({3D, 5D}, Nums(ls, "pos_pegasus"))
                   Assert.Equal({-3D, -5D}, Nums(ls, "pos_diafora"))
                   Assert.Equal({4.5D, 4.5D}, Nums(ls, "kostos"))
                   ' The count's header keeps the edited description, the warehouse code, and the
                   ' connected user as remfuser.
                   Dim head = Db.Table("SELECT perigrafh, id_apothikhs, online, remfuser FROM [DEM_DB].m0_apografh WHERE nr01 = @p0", id).Rows(0)
                   Assert.Equal("Count B " & t, head("perigrafh"))
                   Assert.Equal(wh, head("id_apothikhs"))
                   Assert.Equal(user, head("remfuser"))
               End Sub)
    End Sub

    ''' <summary>The offline count: scanning an item's barcode in the offline count adds one piece per scan (auto
    ''' add one); posting the count writes one i01 movement per line with a difference (import type for a surplus,
    ''' export type for a shortage) dated the 31st of December of the count's year, and marks the count finished.
    ''' Too short an input gives the program's message.</summary>
    <Fact>
    Public Sub Offline_count_scan_and_post()
        Ui.Run(Sub()
                   Db.Connect("j14b")
                   Dim t = Tag()
                   ' With stocks 1 and 5, scanning item 0 twice gives a surplus of 1, and item 1,
                   ' left at 0, gives a shortage of 5.
                   Dim wh = Seed(t, 1, 5)
                   Dim id As Integer, applied = ""
                   Using d As New Driver()
                       Dim a = OpenList()
                       id = NewCount(d, a, wh, "Offline " & t, False)
                       d.On(Of Apografh_Apothikhs_start)(Sub(f)
                                                             f.CHK_Search_Barcode.Checked = True
                                                             f.CHK_Auto_Add_One.Checked = True
                                                             ' Two characters are below the three-character
                                                             ' minimum, which gives the first expected message.
                                                             f.TXT_Input.Text = "ab"
                                                             f.BTN_Eidos_Search.PerformClick()
                                                             ' With auto add one on, each scan of B<wh>0 adds one
                                                             ' piece, so two scans count 2.
                                                             For i = 1 To 2
                                                                 f.TXT_Input.Text = "B" & wh & "0"
                                                                 f.BTN_Eidos_Search.PerformClick()
                                                             Next
                                                             ' Two filters saved under one name: the newer is applied; the no-filter entry is not updated.
                                                             For i = 0 To 1
                                                                 ' The same name is queued for both saves. After the
                                                                 ' loop the grid still shows the second filter (item
                                                                 ' S<wh>-1), which the assertion on applied checks.
                                                                 f.GV_List.ActiveFilterString = "[Κωδικός Είδους] = 'S" & wh & "-" & i & "'"
                                                                 d.Inputs.Enqueue("F" & t)
                                                                 f.BTN_Save_Filter.PerformClick()
                                                             Next
                                                             applied = f.GV_List.ActiveFilterString
                                                             ' The "-1" entry is the no-filter entry, and
                                                             ' updating it gives the no-filter-selected message.
                                                             f.LUE_Row_Filter.EditValue = "-1"
                                                             f.BTN_Update_Filter.PerformClick()
                                                             f.GV_List.ActiveFilterString = ""
                                                             f.Close()
                                                         End Sub)
                       a.BTN_Apografh_Start.PerformClick()
                       ' The messages are listed in the order the handler triggers them: the short
                       ' input first, then the filter update.
                       d.Check("Για την Αναζήτηση απαιτείται λεκτικό από 3 χαρκτήρες και άνω.", "Δεν έχετε επιλέξει φίλτρο.")
                       Assert.Contains("S" & wh & "-1'", applied)
                       ' Scans land in pos_fysikh: 2 for item 0 and 0 for the unscanned item 1.
                       Assert.Equal({2D, 0D}, Nums(Lines(id), "pos_fysikh"))
                       a.LUE_Kin_Eisagwghs.EditValue = "9141"
                       a.LUE_Kin_Eksagwghs.EditValue = "9142"
                       ' Posting asks for confirmation, which is answered through YesTo.
                       d.YesTo = ""
                       a.BTN_Save_To_Peg.PerformClick()
                       d.Check("Η Καταχώρηση κινήσεων απογραφής στο ERP ολοκληρώθηκε επιτυχώς.")
                       ' After posting, the finished column shows 1 for the focused count.
                       Assert.Equal("1", Cell(a.GV_List, "Ολοκληρωμένη"))
                       a.Close()
                   End Using
                   ' Movements are found by the warehouse code in p610 and ordered by item code,
                   ' giving item 0 then item 1.
                   Dim mv = Db.Table("SELECT p01, p03, p05, p013, p0601 FROM [PEG_DB].i01 WHERE p610 = @p0 ORDER BY p01", wh)
                   ' Quantities are stored as positive numbers. The difference 2 - 1 = +1 is
                   ' written as 1 with import type 9141, and 0 - 5 = -5 is written as 5 with
                   ' export type 9142.
                   Assert.Equal({1D, 5D}, Nums(mv, "p03"))
                   Assert.Equal({"9141", "9142"}, mv.Rows.Cast(Of DataRow)().Select(Function(r) r("p05").ToString()).ToArray())
                   ' The date is 31 December of the current year, since the count was created
                   ' today.
                   Assert.Equal(New Date(Date.Today.Year, 12, 31), CDate(mv.Rows(0)("p013")))
                   ' No line may remain unfinished or without a movement number above 0. Both
                   ' lines had a difference, so both got a movement.
                   Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_apografh_eidh WHERE list_id = @p0 AND (finished = 0 OR i01_nr01 < 1)", id)))
               End Sub)
    End Sub

    ''' <summary>The online count: a scanned barcode opens the item panel; the counted quantity is posted at once as
    ''' an i01 movement of the difference (import type, cost from the chosen method); zeroing a selected line
    ''' posts an export of its whole stock; closing the count then marks it finished.</summary>
    <Fact>
    Public Sub Online_count_scan_zero_and_close()
        Ui.Run(Sub()
                   Db.Connect("j14c")
                   Dim t = Tag()
                   ' With stocks 3 and 5, item 0 is counted as 7 in the panel and item 1 is
                   ' zeroed.
                   Dim wh = Seed(t, 3, 5)
                   Dim id As Integer
                   Using d As New Driver()
                       Dim a = OpenList()
                       id = NewCount(d, a, wh, "Online " & t, True, "Τιμή Αγοράς (Από Ιδιότητες Είδους)")
                       ' Every XtraMessageBoxForm goes through CountInPanel, which fills only the
                       ' item panel, with 7.
                       d.On(Of DevExpress.XtraEditors.XtraMessageBoxForm)(Sub(f) CountInPanel(f, 7D))
                       d.On(Of Apografh_Apothikhs_Start_Online)(Sub(f)
                                                                    f.CHK_Search_Barcode.Checked = True
                                                                    ' Scanning item 0's barcode opens the panel. Its
                                                                    ' count of 7 against a stock of 3 is posted at once
                                                                    ' as +4.
                                                                    f.TXT_Input.Text = "B" & wh & "0"
                                                                    f.BTN_Eidos_Search.PerformClick()
                                                                    ' Item 1's line is located by its code and made the
                                                                    ' only selected row, so the zeroing affects just
                                                                    ' that line.
                                                                    Dim h = f.GV_List.LocateByDisplayText(0, f.GV_List.Columns("Κωδικός Είδους"), "S" & wh & "-1")
                                                                    f.GV_List.ClearSelection()
                                                                    f.GV_List.FocusedRowHandle = h
                                                                    f.GV_List.SelectRow(h)
                                                                    ' Zeroing posts an export of the whole stock of 5.
                                                                    f.BTN_Delete_Posothtes_Eidwn.PerformClick()
                                                                    f.Close()
                                                                End Sub)
                       a.BTN_Apografh_Start.PerformClick()
                       d.Check()
                       d.YesTo = ""
                       ' Saving an online count closes it, since its movements were already posted
                       ' during the count.
                       a.BTN_Save_To_Peg.PerformClick()
                       d.Check("Η Καταχώρηση κινήσεων της απογραφής στο ERP ολοκληρώθηκε επιτυχώς.")
                       a.Close()
                   End Using
                   Dim mv = Db.Table("SELECT nr01, p01, p03, p04, p05 FROM [PEG_DB].i01 WHERE p610 = @p0 ORDER BY p01", wh)
                   ' The quantities are 4 (7 - 3) and 5, both at the purchase cost of 4.5, import
                   ' then export.
                   Assert.Equal({4D, 5D}, Nums(mv, "p03"))
                   Assert.Equal({4.5D, 4.5D}, Nums(mv, "p04"))
                   Assert.Equal({"9141", "9142"}, mv.Rows.Cast(Of DataRow)().Select(Function(r) r("p05").ToString()).ToArray())
                   Dim ls = Lines(id)
                   Assert.Equal({7D, 0D}, Nums(ls, "pos_fysikh"))
                   ' The warehouse totals read back as 7 and 0, the stock after the two movements.
                   Assert.Equal({7D, 0D}, Nums(Db.Table("SELECT ypolp FROM [PEG_DB].i01_tot1 WHERE xoros = @p0 ORDER BY code", wh), "ypolp"))
                   ' Each line stores the number of the movement posted for it. Both tables are
                   ' ordered by item code, so the arrays pair up.
                   Assert.Equal(Nums(mv, "nr01"), Nums(ls, "i01_nr01"))
                   Assert.True(CBool(Db.Scalar("SELECT finished FROM [DEM_DB].m0_apografh WHERE nr01 = @p0", id)))
               End Sub)
    End Sub

    ''' <summary>The search form: an input that is no barcode or code opens Apografh_Apothikhs_Search_Form with
    ''' the items whose texts match; Enter on the found row returns its code to the online count, which counts it.</summary>
    <Fact>
    Public Sub Online_count_search_form_picks_item()
        Ui.Run(Sub()
                   Db.Connect("j14d")
                   Dim t = Tag()
                   Dim wh = Seed(t, 3, 5)
                   ' Item 1 gets a name containing "widget <tag>". The N item below matches too,
                   ' but it has p202 = 1 and so lies outside the count.
                   Db.Exec("UPDATE [PEG_DB].i00 SET name = @p0 WHERE pno = @p1", "Blue widget " & t, "S" & wh & "-1")
                   Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p202, p203) VALUES (@p0, @p1, 1, 0)", "N" & wh, "Green widget " & t)
                   Dim id As Integer, found As New List(Of String)
                   Using d As New Driver()
                       Dim a = OpenList()
                       ' The cost-price method gives a unit cost of 3 (timh1) instead of 4.5.
                       id = NewCount(d, a, wh, "Search " & t, True, "Τιμή Κόστους (Από Ιδιότητες Είδους)")
                       d.On(Of DevExpress.XtraEditors.XtraMessageBoxForm)(Sub(f) CountInPanel(f, 6D))
                       d.On(Of Apografh_Apothikhs_Search_Form)(Sub(f)
                                                                   For h = 0 To f.GV_List.RowCount - 1
                                                                       found.Add(f.GV_List.GetRowCellValue(h, "Κωδικός Είδους").ToString())
                                                                   Next
                                                                   ' Item 1's row is focused, and Enter goes to the
                                                                   ' DataGridView found inside Grid_List, whose KeyDown
                                                                   ' handlers return the code.
                                                                   f.GV_List.FocusedRowHandle = f.GV_List.LocateByDisplayText(0, f.GV_List.Columns("Κωδικός Είδους"), "S" & wh & "-1")
                                                                   Press(Ui.AllControls(f.Grid_List).OfType(Of DataGridView)().First(), Keys.Enter)
                                                               End Sub)
                       d.On(Of Apografh_Apothikhs_Start_Online)(Sub(f)
                                                                    ' Text search runs with non-counted items off, so
                                                                    ' the search form lists only matching items that
                                                                    ' belong to the count.
                                                                    f.CHK_Search_ETC.Checked = True
                                                                    f.CHK_Search_Mh_Apografomena.Checked = False
                                                                    f.TXT_Input.Text = "widget " & t
                                                                    f.BTN_Eidos_Search.PerformClick()
                                                                    f.Close()
                                                                End Sub)
                       a.BTN_Apografh_Start.PerformClick()
                       d.Check()
                       a.Close()
                   End Using
                   ' Only S<wh>-1 is listed; the N item is excluded although its name matches.
                   Assert.Equal({"S" & wh & "-1"}, found.ToArray())
                   ' Item 1 is counted as 6 through the panel, and item 0 stays at 0.
                   Assert.Equal({0D, 6D}, Nums(Lines(id), "pos_fysikh"))
                   Dim mv = Db.Table("SELECT p01, p03, p04, p05 FROM [PEG_DB].i01 WHERE p610 = @p0", wh)
                   Assert.Equal(1, mv.Rows.Count)
                   ' There is one movement: 6 - 5 = 1 at cost 3, imported with 9141. Item 0 was
                   ' never counted, so nothing is posted for it.
                   Assert.Equal({1D, 3D}, {CDec(mv.Rows(0)("p03")), CDec(mv.Rows(0)("p04"))})
                   Assert.Equal("9141", mv.Rows(0)("p05"))
               End Sub)
    End Sub

    ''' <summary>Serial numbers (offline): a count of a serial-tracked item lists each serial with stock; a scanned
    ''' serial on the list is counted once; a serial not on the list is added after the program's question;
    ''' posting writes the surplus as an i01 movement with its i32 serial movement.</summary>
    <Fact>
    Public Sub Offline_serials_post_i01_and_i32()
        Ui.Run(Sub()
                   Db.Connect("j14f")
                   Dim t = Tag()
                   ' No plain items are seeded. The only item is the serial-tracked one added
                   ' next, with ps01 = 1.
                   Dim wh = Seed(t)
                   Dim pno = "Q" & wh
                   Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p202, p203, ps01) VALUES (@p0, 'Serial item', 0, 0, 1)", pno)
                   Db.Exec("INSERT INTO [PEG_DB].i01_tot1 (code, xoros, ypolp) VALUES (@p0, @p1, 1)", pno, wh)
                   ' Two serials exist for the item, but only SA gets a stock row in the
                   ' warehouse. The count therefore lists SA with ERP quantity 1, and SB appears
                   ' only once scanned.
                   Db.Exec("INSERT INTO [PEG_DB].i31 (p01, p02, p023) VALUES (@p0, @p1, 0), (@p0, @p2, 0)", pno, "SA" & wh, "SB" & wh)
                   Db.Exec("INSERT INTO [PEG_DB].i32_d01 (nr01, p100, p102, p103) SELECT nr01, @p1, 1, 0 FROM [PEG_DB].i31 WHERE p02 = @p0", "SA" & wh, wh)
                   Dim id As Integer, shown As String() = Nothing
                   Using d As New Driver()
                       Dim a = OpenList()
                       id = NewCount(d, a, wh, "Serials " & t, False)
                       ' YesTo is set before the run so that the question about adding SB is
                       ' answered.
                       d.YesTo = ""
                       d.On(Of Apografh_Apothikhs_start)(Sub(f)
                                                             f.CHK_Search_SN.Checked = True
                                                             ' SA is scanned twice, and the second scan gives the
                                                             ' already-counted message. SB is not on the list and
                                                             ' is added after the question.
                                                             For Each sn In {"SA", "SA", "SB"}
                                                                 f.TXT_Input.Text = sn & wh
                                                                 f.BTN_Eidos_Search.PerformClick()
                                                             Next
                                                             ' A new cost for the item updates both serial rows, each keeping its own serial.
                                                             d.Inputs.Enqueue(2.5D)
                                                             f.GV_List.FocusedRowHandle = 0
                                                             f.BTN_Allagh_Kostous_Eidwn.PerformClick()
                                                             ' The serials are read back sorted, so the assertion
                                                             ' does not depend on grid order.
                                                             shown = Enumerable.Range(0, f.GV_List.RowCount).Select(Function(h) f.GV_List.GetRowCellValue(h, "Serial Number").ToString()).OrderBy(Function(x) x).ToArray()
                                                             f.Close()
                                                         End Sub)
                       a.BTN_Apografh_Start.PerformClick()
                       ' The message order follows the scans, then the cost change.
                       d.Check("Έχετε ήδη απογράψει το Serial Number [SA" & wh & "]", "Το είδος ΔΕΝ βρέθηκε στην απογραφή σας. Θέλετε να προστεθεί ?", "Ενημερώθηκαν συνολικά [2] είδη.")
                       Assert.Equal({"SA" & wh, "SB" & wh}, shown)
                       a.LUE_Kin_Eisagwghs.EditValue = "9141"
                       a.LUE_Kin_Eksagwghs.EditValue = "9142"
                       a.BTN_Save_To_Peg.PerformClick()
                       a.Close()
                   End Using
                   ' Ordered by serial, SA has ERP 1 and counted 1, and SB has ERP 0 and counted
                   ' 1.
                   Dim ls = Db.Table("SELECT sn, pos_pegasus, pos_fysikh, i01_nr01, i32_nr01 FROM [DEM_DB].m0_apografh_eidh WHERE list_id = @p0 ORDER BY sn", id)
                   Assert.Equal({"SA" & wh, "SB" & wh}, ls.Rows.Cast(Of DataRow)().Select(Function(r) r("sn").ToString()).ToArray())
                   Assert.Equal({1D, 0D}, Nums(ls, "pos_pegasus"))
                   Assert.Equal({1D, 1D}, Nums(ls, "pos_fysikh"))
                   ' Only SB has a difference, so exactly one i01 row joins an i32 row through
                   ' i32.p00.
                   Dim mv = Db.Table("SELECT i01.p01, i01.p03, i01.p05, i32.p02, i32.p010, i32.nr01 FROM [PEG_DB].i01 JOIN [PEG_DB].i32 ON i32.p00 = i01.nr01 WHERE i01.p610 = @p0", wh)
                   Assert.Equal(1, mv.Rows.Count)
                   ' One piece of the item is imported with 9141, and the i32 row carries SB with
                   ' p010 "1". The quantity is compared as invariant text with three decimals.
                   Assert.Equal({pno, "1.000", "9141", "SB" & wh, "1"}, {mv.Rows(0)("p01").ToString(), CDec(mv.Rows(0)("p03")).ToString(Globalization.CultureInfo.InvariantCulture), mv.Rows(0)("p05").ToString(), mv.Rows(0)("p02").ToString(), mv.Rows(0)("p010").ToString()})
                   ' The SB line, second when ordered by serial, holds the number of that i32
                   ' movement.
                   Assert.Equal(CDec(mv.Rows(0)("nr01")), Nums(ls, "i32_nr01")(1))
               End Sub)
    End Sub

    ''' <summary>Online recount: counting an item again replaces its earlier movement by the net difference from the
    ''' stock before it (the ERP's totals include the earlier movement); restoring the original quantity moves the
    ''' movement to i01_dels and clears the line; deleting the count from the list removes its lines.</summary>
    <Fact>
    Public Sub Online_recount_restore_and_delete_count()
        Ui.Run(Sub()
                   Db.Connect("j14g")
                   Dim t = Tag()
                   Dim wh = Seed(t, 3)
                   Dim code = "S" & wh & "-0"
                   ' The CountInPanel handler captures qty, so changing it between searches
                   ' changes what the next panel receives.
                   Dim id As Integer, qty = 7D, i01 = 0L, p03After As Decimal = 0, status = ""
                   Using d As New Driver()
                       Dim a = OpenList()
                       id = NewCount(d, a, wh, "Recount " & t, True, "Τιμή Κόστους (Από Ιδιότητες Είδους)")
                       d.On(Of DevExpress.XtraEditors.XtraMessageBoxForm)(Sub(f) CountInPanel(f, qty))
                       d.On(Of Apografh_Apothikhs_Start_Online)(Sub(f)
                                                                    ' The search is by code, and the same input is
                                                                    ' searched twice.
                                                                    f.CHK_Search_Code.Checked = True
                                                                    f.TXT_Input.Text = code
                                                                    f.BTN_Eidos_Search.PerformClick()
                                                                    ' The status shows the first count's difference, 7 -
                                                                    ' 3 = +4, formatted with a decimal comma.
                                                                    status = f.TXT_Katastash_2.Text
                                                                    ' The movement number from the first count is kept
                                                                    ' so that movement can be followed through the
                                                                    ' recount and the restore.
                                                                    i01 = CLng(Db.Scalar("SELECT i01_nr01 FROM [DEM_DB].m0_apografh_eidh WHERE list_id = @p0", id))
                                                                    qty = 4D
                                                                    ' The recount is 4. The ERP total already includes
                                                                    ' the earlier +4 (3 + 4 = 7), but the movement is
                                                                    ' rewritten as the net difference from the stock
                                                                    ' before it, 4 - 3 = 1, under the same number.
                                                                    f.BTN_Eidos_Search.PerformClick()
                                                                    p03After = CDec(Db.Scalar("SELECT p03 FROM [PEG_DB].i01 WHERE nr01 = @p0", i01))
                                                                    d.YesTo = ""
                                                                    f.GV_List.FocusedRowHandle = 0
                                                                    f.GV_List.SelectRow(0)
                                                                    ' The restore asks a question, so YesTo is set just
                                                                    ' for this step and reset right after it.
                                                                    f.BTN_Epanafora_Posothtas.PerformClick()
                                                                    d.YesTo = Nothing
                                                                    f.Close()
                                                                End Sub)
                       a.BTN_Apografh_Start.PerformClick()
                       d.Check()
                       Assert.Equal("+ 4,00", status)
                       Assert.Equal(1D, p03After)
                       ' The restore moves the movement from i01 to i01_dels with its last
                       ' quantity 1 and this user. The total goes back to 3, and the line loses
                       ' its movement number (-1) and its count.
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [PEG_DB].i01 WHERE nr01 = @p0", i01)))
                       Assert.Equal(1L, CLng(Db.Scalar("SELECT COUNT(*) FROM [PEG_DB].i01_dels WHERE nr01 = @p0 AND p03 = 1 AND remduser = 'j14g'", i01)))
                       Assert.Equal(3D, CDec(Db.Scalar("SELECT ypolp FROM [PEG_DB].i01_tot1 WHERE xoros = @p0", wh)))
                       Dim line = Lines(id).Rows(0)
                       Assert.Equal({-1D, 0D}, {CDec(line("i01_nr01")), CDec(line("pos_fysikh"))})
                       Assert.False(CBool(line("changed")))
                       d.YesTo = ""
                       ' Removing the count asks for confirmation, then deletes the header and its
                       ' lines.
                       a.BTN_Remove_Record.PerformClick()
                       d.Check("Η διαγραφή ολοκληρώθηκε επιτυχώς.")
                       a.Close()
                   End Using
                   Assert.Equal(0, Lines(id).Rows.Count)
                   Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_apografh WHERE nr01 = @p0", id)))
               End Sub)
    End Sub

    ''' <summary>Refusals: an online count does not start without a cost method or without both movement types, is
    ''' not closed while lines are uncounted, and a finished count is not posted again.</summary>
    <Fact>
    Public Sub Online_start_and_post_refusals()
        Ui.Run(Sub()
                   ' A fresh user name means no stored settings preset the method or the types.
                   Db.Connect("j14h" & Tag())
                   Dim t = Tag()
                   Dim wh = Seed(t, 2, 4)
                   Using d As New Driver()
                       Dim a = OpenList()
                       ' This online count has no cost method, so starting it must be refused.
                       Dim id = NewCount(d, a, wh, "Refusals " & t, True)
                       a.BTN_Apografh_Start.PerformClick()
                       d.Check("Δεν έχετε επιλέξει καμία μέθοδο υπολογισμού κόστους. Είναι υποχρεωτικό για τις Online απογραφές.")
                       a.CHK_Ypolog1.Checked = True
                       a.COMBO_Ypolog1.EditValue = "Τιμή Κόστους (Από Ιδιότητες Είδους)"
                       a.LUE_Kin_Eisagwghs.EditValue = "9141"
                       ' With only the import type set, the start is refused for missing movement
                       ' types.
                       a.BTN_Apografh_Start.PerformClick()
                       d.Check("Δεν έχετε επιλέξει τύπους κινήσεων ειδών")
                       a.LUE_Kin_Eksagwghs.EditValue = "9142"
                       ' Both types are set but no line is counted, so closing is refused with 0
                       ' of 2 lines reported.
                       a.BTN_Save_To_Peg.PerformClick()
                       d.Check("Έχετε απογράψει [0] από τα [2].")
                       ' Marking every line changed directly in the database lets the next save
                       ' pass the counted-lines check and close the count. The save after it is
                       ' then refused as already finished.
                       Db.Exec("UPDATE [DEM_DB].m0_apografh_eidh SET changed = 1 WHERE list_id = @p0", id)
                       a.BTN_Save_To_Peg.PerformClick()
                       a.BTN_Save_To_Peg.PerformClick()
                       d.Check("Η Απογραφή που επιλέξατε είναι ήδη ολοκληρωμένη.")
                       Assert.Equal("1", Cell(a.GV_List, "Ολοκληρωμένη"))
                       a.Close()
                   End Using
               End Sub)
    End Sub

End Class
