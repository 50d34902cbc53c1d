''' <summary>
''' Customer orders, health-fund (EOPYY) invoicing, patients, doctors, B2B and the hearing-aid catalogue:
''' each screen opened as its MainForm ribbon item opens it, driven through its own buttons.
''' </summary>
Public Class OrdersTests

    ''' <summary>A code no other test run uses.</summary>
    Private Shared Function Tag() As String
        ' Takes the clock in milliseconds (Ticks \ 10000, since a tick is 100 ns) and keeps its
        ' last eight digits, because \ binds tighter than Mod. For example, 63800012345678 ms
        ' gives 12345678, so the tag is "J12345678". The value wraps every 100,000 seconds, and
        ' two calls in the same millisecond return the same tag. Leading zeros are dropped, so a
        ' small remainder gives a shorter tag. Callers that cut characters from the end of the tag
        ' depend on its length.
        Return "J" & (Date.Now.Ticks \ 10000 Mod 100000000).ToString()
    End Function

    ''' <summary>The handle of the first row whose field shows the value, or -1.</summary>
    Private Shared Function RowOf(view As DevExpress.XtraGrid.Views.Grid.GridView, field As String, value As String) As Integer
        ' Walks the view's row handles 0 … RowCount-1 in their shown order, so rows hidden by a
        ' filter are not searched.
        For h = 0 To view.RowCount - 1
            ' A null cell is compared as "", so searching for "" also matches empty cells. The
            ' comparison is exact text, with case and culture formatting as ToString produces
            ' them. Callers pass the result straight to FocusedRowHandle or a cell read, where -1
            ' focuses no data row.
            If If(view.GetRowCellValue(h, field), "").ToString() = value Then Return h
        Next
        Return -1
    End Function

    ''' <summary>Points the program's Taxis settings (m0_settings_taxis Type='Request') at the tax-number service of the
    ''' tests' LocalServers.</summary>
    Private Shared Sub UseTaxisServer()
        ' The local servers are started before their port is read, because HttpPort is what the
        ' settings row below is pointed at.
        Servers.Start()
        ' Only the row whose Type is 'Request' is rewritten. The address ends in "/" so the
        ' program can append its own path, and the fixed credentials go with it. This must run
        ' before a doctor form presses its Taxis check, or the check uses whatever address the row
        ' held before.
        Db.Exec("UPDATE [DEM_DB].m0_settings_taxis SET Taxis_Address = @p0, Username = 'taxis-local', Password = 'taxis-local-pass' WHERE Type = 'Request'",
                "http://127.0.0.1:" & Servers.HttpPort & "/")
    End Sub

    ''' <summary>A number as plain text ("12.5").</summary>
    Private Shared Function Num(value As Object) As String
        ' Goes through Decimal so Double and Decimal cells format alike. The invariant culture
        ' gives "." as separator, and "0.####" keeps at most four decimals with no trailing zeros.
        ' For example, 241.935483… gives "241.9355", 0.40 gives "0.4" and 200.00 gives "200".
        ' Asserted strings depend on this exact rounding.
        Return CDec(value).ToString("0.####", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A cell value as text, numbers without trailing zeros.</summary>
    Private Shared Function Num0(value As Object) As String
        ' Only Decimal and Double go through Num. Integers, Longs and strings are shown by
        ' ToString as they are, Nothing becomes "", and DBNull also prints as "". This lets one
        ' Select over an ItemArray compare mixed columns with plain strings.
        Return If(TypeOf value Is Decimal OrElse TypeOf value Is Double, Num(value), If(value, "").ToString())
    End Function

    ''' <summary>Right-clicks a grid row as a user does and chooses the item of the program's row menu with this caption.</summary>
    Private Shared Sub RowMenu(grid As DevExpress.XtraGrid.GridControl, view As DevExpress.XtraGrid.Views.Grid.GridView, rowHandle As Integer, caption As String)
        ' Filled by the handler below with the menu item the program builds for this row. It stays
        ' Nothing if no item has the caption.
        Dim item As DevExpress.Utils.Menu.DXMenuItem = Nothing
        ' Catches the program's own row menu as it is being built. Setting e.Allow = False stops
        ' the popup from being shown, so no menu window is left open to block the test while the
        ' item is still captured.
        Dim take As DevExpress.XtraGrid.Views.Grid.GridView.PopupMenuShowingEventHandler =
            Sub(s, e)
                ' Matches on the exact caption text. With several items of the same caption, the
                ' first one wins.
                item = e.Menu.Items.Cast(Of DevExpress.Utils.Menu.DXMenuItem)().FirstOrDefault(Function(i) i.Caption = caption)
                e.Allow = False
            End Sub
        ' The handler is attached before the click and removed in Finally, so later menus of this
        ' view, in this test or another, are not swallowed.
        AddHandler view.PopupMenuShowing, take
        Try
            ' The row is focused first because the program's menu acts on the focused row. The
            ' display rectangle below also uses rowHandle as the DataGridView row index, which
            ' assumes the handle equals the displayed position.
            view.FocusedRowHandle = rowHandle
            ' The rows are drawn by an inner DataGridView. The right click goes to that control
            ' because that is where the menu is raised from.
            Dim dgv = Ui.AllControls(grid).OfType(Of DataGridView)().First()
            ' The first visible column is used, so the click lands on a real cell even when
            ' leading columns are hidden.
            Dim col = dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index
            Dim r = dgv.GetCellDisplayRectangle(col, rowHandle, False)
            ' OnMouseUp is protected, so it is invoked by reflection. The click is a right-button
            ' up event 3 px inside the cell, which is what triggers the menu as a user's click
            ' would.
            GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New MouseEventArgs(MouseButtons.Right, 1, r.X + 3, r.Y + 3, 0)})
        Finally
            RemoveHandler view.PopupMenuShowing, take
        End Try
        ' The assertion comes after the handler is removed, so a missing caption fails with its
        ' name instead of a null reference on the next line.
        Assert.True(item IsNot Nothing, "No menu item " & caption)
        ' GenerateClickEvent is non-public and raises the item's Click as a real selection would,
        ' running the program's handler for the focused row.
        item.GetType().GetMethod("GenerateClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item, Nothing)
    End Sub

    ''' <summary>Writes a one-sheet workbook (first row: headings) for the Excel imports.</summary>
    Private Shared Function Workbook(name As String, ParamArray rows()() As Object) As String
        ' The workbook goes in the temp folder under the given name. Callers add the test tag so
        ' runs do not share a file, and the returned path is handed to the file dialog.
        Dim file = Path.Combine(Path.GetTempPath(), name & ".xlsx")
        Using wb As New ClosedXML.Excel.XLWorkbook()
            ' One sheet is created, named "Fyllo". The import forms read whichever sheet is
            ' chosen, and here there is only this one.
            Dim ws = wb.Worksheets.Add("Fyllo")
            ' Rows may have different lengths. Each value is written at row r+1, column c+1
            ' because ClosedXML cells are 1-based, and the first array passed becomes the heading
            ' row.
            For r = 0 To rows.Length - 1
                For c = 0 To rows(r).Length - 1
                    ' FromObject keeps numbers as numbers and strings as text. For example, a
                    ' price of 80 arrives as a numeric cell, not as "80".
                    ws.Cell(r + 1, c + 1).Value = ClosedXML.Excel.XLCellValue.FromObject(rows(r)(c))
                Next
            Next
            wb.SaveAs(file)
        End Using
        Return file
    End Function

    ''' <summary>Presses a key in a grid as a user does (the grid's rows are shown in a DataGridView).</summary>
    Private Shared Sub Press(grid As Control, key As Keys)
        ' Uses the first DataGridView inside the grid, the same inner control RowMenu clicks on.
        Dim dgv = Ui.AllControls(grid).OfType(Of DataGridView)().First()
        ' OnKeyDown is protected, so it is invoked by reflection. With Keys.Enter on the warehouse
        ' search list, this is what chooses the focused row.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>
    ''' Reads a cell by explicit row handle, with null shown as "". Callers use it with RowOf when
    ''' the row of interest is not the focused one.
    ''' </summary>
    Private Shared Function Cell0(view As DevExpress.XtraGrid.Views.Grid.GridView, rowHandle As Integer, field As String) As String
        Return If(view.GetRowCellValue(rowHandle, field), "").ToString()
    End Function

    ''' <summary>
    ''' Reads from the focused row. After an Add or Edit, this is the row the program left focused,
    ''' which is what several tests assert on.
    ''' </summary>
    Private Shared Function Cell(view As DevExpress.XtraGrid.Views.Grid.GridView, field As String) As String
        Return If(view.GetRowCellValue(view.FocusedRowHandle, field), "").ToString()
    End Function


#Region "Customer orders"

    ''' <summary>
    ''' The user name used for Db.Connect and as peg_user in the settings tables. Each Orders
    ''' instance deletes and re-inserts this user's m1_paraggelies_settings row, so every test using
    ''' it starts from the same retail and insurer defaults, with the internal ones set to '-1'.
    ''' </summary>
    Private Const OrderUser As String = "jobs16"

    ''' <summary>The ERP's order reference data (customer, document, VAT regime with its VAT map, payment method, active
    ''' status, seller, transport purpose and place, vehicle, store, warehouse), an item with stock in the warehouse,
    ''' and the order user's retail defaults pointing at them.</summary>
    Private NotInheritable Class Orders
        ''' <summary>
        ''' The field initializer runs before the constructor body, so T already holds a fresh tag
        ''' when Code and Item are built from it.
        ''' </summary>
        Public ReadOnly T As String = Tag()
        ''' <summary>
        ''' A numeric text used as the shared key of the document type, VAT regime, store, warehouse
        ''' and related rows below, so one value ties them all to the settings row.
        ''' </summary>
        Public ReadOnly Code As String
        Public ReadOnly Item As String
        ''' <summary>
        ''' Generated ids of the rows created in the constructor. Each is read back through NewId
        ''' right after its insert.
        ''' </summary>
        Public ReadOnly Customer, Payment, Status, Purpose, Place, Vehicle As Integer

        ''' <summary>
        ''' The price list goes into the customer row. With the default "2", the order price
        ''' asserted later is 100, the second of the item's four prices 50/100/124/90.
        ''' </summary>
        Public Sub New(Optional pricelist As String = "2")
            ' Keeps "9" plus the tag's last five characters. For example, "J12345678" gives
            ' "945678". Tests add 500000 or 800000 to this number to get keys that differ from it
            ' but stay in the same run.
            Code = "9" & T.Substring(T.Length - 5)
            Item = "I" & T
            ' The i13 row '7' with 24 is inserted only if missing, so repeated runs keep one row.
            ' The item below has fpa 7, and the order totals expect 24% VAT on it: 200 + 48 = 248.
            Db.Exec("INSERT INTO [PEG_DB].i13 (p01, p03) SELECT '7', 24 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM [PEG_DB].i13 WHERE p01 = '7')")
            ' One batch with @p0 = Code creates the rows keyed by Code. The us0 row for the order
            ' user is inserted only when absent, so the user exists without being duplicated.
            Db.Exec("INSERT INTO [PEG_DB].a10 (p00, p01, p02, p02_1, ptax) VALUES ('ΠΑΡ', @p0, 'Παραγγελία', '', 0);" &
                    "INSERT INTO [PEG_DB].a26 (p01, p02, p04) VALUES (@p0, 'Κανονικό', 0);" &
                    "INSERT INTO [PEG_DB].a27 (p1, p2, p3) VALUES (@p0, '7', '7');" &
                    "INSERT INTO [PEG_DB].t07 (p01, p02, tit_line1, tit_line2) VALUES (@p0, @p1, '', '');" &
                    "INSERT INTO [PEG_DB].i16 (p00, p01, p02, p7, p101, t07p01) VALUES (@p0, @p2, '', '', '', @p0);" &
                    "INSERT INTO [PEG_DB].us0 (p01, p100) SELECT @p3, 'Jobs16' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM [PEG_DB].us0 WHERE p01 = @p3)",
                    Code, "Katasthma " & T, "Apothikh " & T, OrderUser)
            ' Each NewId inserts and returns the new row's generated id, which is kept because the
            ' settings row and the tests point at these ids, not at names.
            Payment = NewId("INSERT INTO [PEG_DB].a14 (p01) VALUES ('Μετρητά')")
            Status = NewId("INSERT INTO [PEG_DB].a33 (p02, p03, p05, p05_1, p101) VALUES (@p0, 0, 0, 0, '0')", "Energh " & T)
            ' Makes the status row's p01 equal its own generated id. Its key is only known after
            ' the insert, so this cannot be done in the insert itself.
            Db.Exec("UPDATE [PEG_DB].a33 SET p01 = nr01 WHERE nr01 = @p0", Status)
            ' Purpose and place go in the same table and differ only in their flag columns, so
            ' both ids come from erpa13.
            Purpose = NewId("INSERT INTO [PEG_DB].erpa13 (p01, p101, p102, p103) VALUES ('Πώληση', 1, 0, 0)")
            Place = NewId("INSERT INTO [PEG_DB].erpa13 (p01, p101, p102, p103) VALUES ('Έδρα', 0, 0, 1)")
            Vehicle = NewId("INSERT INTO [PEG_DB].a20 (p01, p02) VALUES ('IX', '')")
            ' The customer's tax number is '099990016', the number the local tax service knows in
            ' the doctors test. p45 holds Code, and p02 holds the payment id created above.
            Customer = NewId("INSERT INTO [PEG_DB].a01 (p19, p190, p20, p0400, p48, p45, p02) VALUES (@p0, '', '099990016', 0, @p1, @p2, @p3)", "Pelaths " & T, pricelist, Code, Payment)
            ' The item is sold at VAT code 7 with prices 50/100/124/90. Five pieces are put in
            ' stock in warehouse Code, so an order of two is within stock.
            Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p01, p9000, p9001, p9902, p9908, fpa, timh1, timh2, timh3, timh4, ps01, p203) VALUES (@p0, @p1, @p2, '', '', 0, 0, 7, 50, 100, 124, 90, 0, 0);" &
                    "INSERT INTO [PEG_DB].i01_tot1 (code, xoros, ypolp) VALUES (@p0, @p3, 5)", Item, "Eidos " & T, "B" & T, Code)
            ' Deleting first keeps exactly one settings row for the user, whatever earlier runs
            ' left behind.
            Db.Exec("DELETE FROM [DEM_DB].m1_paraggelies_settings WHERE peg_user = @p0", OrderUser)
            ' @p1 (Code) fills the document, store, warehouse and VAT fields; @p2 is the status,
            ' @p3 the purpose, @p4 the place as both from and to, @p5 the vehicle, @p6 the
            ' customer and @p7 the payment. Every esw_ field is '-1' or '', so a test that moves
            ' stock must set the internal defaults itself.
            Db.Exec("INSERT INTO [DEM_DB].m1_paraggelies_settings (peg_user, lian_parastatiko, lian_katastash, lian_skopos_diakinhshs, lian_apo, lian_pros, lian_oxhma, lian_katasthma, lian_apothikh, lian_shmeiwseis, " &
                    "tim_pelaths, tim_ypokatasthma, tim_parastatiko, tim_kathestws_fpa, tim_times_me_fpa, tim_tropos_eisprakshs, tim_katastash, tim_skopos_diakinhshs, tim_apo, tim_pros, tim_oxhma, tim_katasthma, tim_apothikh, tim_shmeiwseis, " &
                    "esw_parastatiko, esw_katastash, esw_skopos_diakinhshs, esw_oxhma, esw_katasthma, esw_shmeiwseis) " &
                    "VALUES (@p0, @p1, @p2, @p3, @p4, @p4, @p5, @p1, @p1, 'Shmeiwseis', @p6, '-1', @p1, @p1, 1, @p7, @p2, @p3, @p4, @p4, @p5, @p1, @p1, '', '-1', '-1', '-1', '-1', '-1', '')",
                    OrderUser, Code, Status, Purpose, Place, Vehicle, Customer, Payment)
        End Sub
    End Class

    ''' <summary>A new order from the orders list: the item found through the warehouse search list, two pieces at the
    ''' customer's price list, are written as ERP order a57 with its line a58 and this program's m1_paraggelies rows,
    ''' and the list shows the order; an order without items, or a search before the customer is chosen, is refused.
    ''' With a removed line hidden, editing the line shown first changes that line, not the removed one; an item whose
    ''' subgroup has an adult subsidy of 50% without a cap keeps its subsidy of 0.40 on a price of 0.80. The list's
    ''' no-filter entry is refused as a filter to update.</summary>
    <Fact>
    Public Sub Paraggelies_add_order_with_item_search()
        ' The whole scenario runs inside Ui.Run. Forms are opened, driven and closed within it,
        ' and the database asserts come after the Driver is disposed.
        Ui.Run(Sub()
                   Db.Connect(OrderUser)
                   Dim o As New Orders()
                   ' A subgroup id used only by the subsidy settings and the second item below, so
                   ' the subsidy applies to no other item.
                   Dim ypoomada = NewId("INSERT INTO [PEG_DB].i22 (p00, p01) VALUES (@p0, '')", "Ypoomada " & o.T)
                   ' Adds item "S"+T in that subgroup at price 0.8, and a subsidy row with adult
                   ' rate 0.5 and max amount 0, whose ypoomades holds the id in brackets. Worked:
                   ' 0.8 × 0.5 = 0.4, the subsidy asserted for step 2.
                   Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p01, p9000, p9001, p9902, p9908, fpa, timh1, timh2, timh3, timh4, ps01, p203) VALUES (@p0, @p1, @p2, '', '', @p3, 0, 7, 0.5, 0.8, 0.8, 0.8, 0, 0);" &
                           "INSERT INTO [PEG_DB].i01_tot1 (code, xoros, ypolp) VALUES (@p0, @p4, 5);" &
                           "INSERT INTO [DEM_DB].m1_paraggelies_pososta_settings (kat1_max_poso, kat1_pososto, kat2_max_poso, kat2_pososto, ypoomades) VALUES (0, 0.5, 0, 0, @p5)",
                           "S" & o.T, "Mpataria " & o.T, "BS" & o.T, ypoomada, o.Code, "[" & ypoomada & "]")
                   ' MessageAnswer Yes confirms the program's questions, such as the delete
                   ' confirmation in step 1, so the flow goes on without stopping.
                   Using d As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       ' When the warehouse search list opens, the row with the order item's code
                       ' is focused and Enter chooses it. This is how each search on the order
                       ' form picks the item.
                       d.On(Of Common_Apothikh_Search_List)(Sub(f)
                                                             f.GV_List.FocusedRowHandle = RowOf(f.GV_List, "Κωδικός", o.Item)
                                                             Press(f.Grid_List, Keys.Enter)
                                                         End Sub)
                       ' stepNo counts openings of the order editor. The list's Add button is
                       ' pressed three times, so steps 1, 2 and 3 run the three branches below.
                       Dim stepNo = 0, edited = "", subsidy = ""
                       d.On(Of Paraggelies_Add_Edit)(Sub(f)
                                                      stepNo += 1
                                                      ' Step 1 builds two lines of one piece each. It
                                                      ' deletes the first, hides deleted lines, then edits
                                                      ' the line now shown first to two pieces, and closes
                                                      ' without OK so nothing is saved.
                                                      If stepNo = 1 Then
                                                          f.LUE_Pelaths.EditValue = o.Customer
                                                          ' Two passes of the same search and add give two
                                                          ' separate lines, each of quantity 1.
                                                          For Each q In {1D, 1D}
                                                              f.TXT_Search.Text = o.Item
                                                              f.BTN_Anazhthsh.PerformClick()
                                                              f.SPIN_Eidos_Posothta.EditValue = q
                                                              f.BTN_Add_To_List.PerformClick()
                                                          Next
                                                          ' Deleting row 0 marks that line as removed. With
                                                          ' Chk_Show_Deleted off, row 0 of the view becomes
                                                          ' the second line, which the next menu edits.
                                                          RowMenu(f.Grid_List, f.GV_List, 0, "Διαγραφή Εγγραφής")
                                                          f.Chk_Show_Deleted.Checked = False
                                                          RowMenu(f.Grid_List, f.GV_List, 0, "Διαχείριση Εγγραφής")
                                                          f.SPIN_Eidos_Posothta.EditValue = 2D
                                                          f.BTN_Add_To_List.PerformClick()
                                                          ' Reads the DataTable behind the grid, not the view,
                                                          ' so the hidden removed line is included. The
                                                          ' expected "-1:1 2:2" shows the removed line kept
                                                          ' quantity 1 under Α/Α -1, and the line that was
                                                          ' edited now has 2.
                                                          edited = String.Join(" ", CType(f.Grid_List.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("Α/Α").ToString() & ":" & Num(r("Ποσότητα"))))
                                                          ' Closing without OK keeps step 1 out of the
                                                          ' database. The single-order assertion below relies
                                                          ' on this.
                                                          f.Close()
                                                          Return
                                                      End If
                                                      ' Step 2 only checks the subsidy. With prices
                                                      ' including VAT, the "S" item's total is 0.8 and its
                                                      ' second discount is 0.4, 50% with no cap. The form
                                                      ' is closed without saving.
                                                      If stepNo = 2 Then
                                                          f.LUE_Pelaths.EditValue = o.Customer
                                                          f.CHK_Times_Me_FPA.Checked = True
                                                          f.TXT_Search.Text = "S" & o.T
                                                          f.BTN_Anazhthsh.PerformClick()
                                                          subsidy = f.CHK_Enhlhkas.Checked & " " & Num(f.Spin_Eidos_Synolo.Value) & " " & Num(f.SPIN_Ekp2_Poso.Value)
                                                          f.Close()
                                                          Return
                                                      End If
                                                      ' The first OK comes before any line exists, which
                                                      ' gives the "no item" message. Searching before the
                                                      ' customer is set gives the "no customer" message.
                                                      ' Only after that are the customer, quantity 2 and
                                                      ' the final OK applied.
                                                      f.BTN_OK.PerformClick()
                                                      f.TXT_Search.Text = "Eidos " & o.T
                                                      f.BTN_Anazhthsh.PerformClick()
                                                      f.LUE_Pelaths.EditValue = o.Customer
                                                      f.BTN_Anazhthsh.PerformClick()
                                                      f.SPIN_Eidos_Posothta.EditValue = 2D
                                                      f.BTN_Add_To_List.PerformClick()
                                                      f.BTN_OK.PerformClick()
                                                  End Sub)
                       ' Opening through the ribbon item is the same path a user takes.
                       ' Ui.Pump(300) then lets the list finish loading before its controls are
                       ' used.
                       Ui.Forms.MainForm.BAR_BTN_Paraggelies_Pelatwn.PerformClick()
                       Dim list = Ui.Forms.Paraggelies
                       Ui.Pump(300)
                       ' "-1" is the list's no-filter entry. Updating it is refused with the "no
                       ' filter chosen" message checked below.
                       list.LUE_Row_Filter.EditValue = "-1"
                       list.BTN_Update_Filter.PerformClick()
                       list.BTN_Add_Record.PerformClick()
                       list.BTN_Add_Record.PerformClick()
                       list.BTN_Add_Record.PerformClick()
                       ' After the third Add, the focused row is the saved order. Num0 turns
                       ' 200.00 into "200", so the row reads customer, status, 200, 48 and 248,
                       ' where 48 is 24% of 200.
                       Dim shown = {"Πελάτης", "Κατάσταση", "Αρχική Αξία", "Φ.Π.Α", "Σύνολο (Μετά Έκπτωσης & Φόρων)"}.Select(Function(c) Num0(list.GV_List.GetRowCellValue(list.GV_List.FocusedRowHandle, c))).ToArray()
                       list.Close()
                       d.Check("Η Παραγγελία δεν έχει κανένα Είδος.", "Δεν έχετε ορίσει Πελάτη / Παραστατικό / Καθεστώς Φ.Π.Α / Τιμοκατάλογο.", "Δεν έχετε επιλέξει φίλτρο.")
                       Assert.Equal("-1:1 2:2", edited)
                       Assert.Equal("True 0.8 0.4", subsidy)
                       Assert.Equal({"Pelaths " & o.T, "Energh " & o.T, "200", "48", "248"}, shown)
                   End Using
                   ' The join to m1_paraggelies requires the program's own order row too. A count
                   ' of one proves steps 1 and 2 saved nothing.
                   Dim head = Db.Table("SELECT a57.nr01, a57.p03, a57.p05, a57.p09, a57.p590, a57.p703, a57.p0121, a57.p0109 FROM [PEG_DB].a57 JOIN [DEM_DB].m1_paraggelies ON m1_paraggelies.mk_a57 = a57.nr01 WHERE a57.p03 = @p0", o.Customer.ToString()).Rows
                   Assert.Equal(1, head.Count)
                   ' Skip(1) drops nr01, which the test cannot know beforehand. The rest are the
                   ' customer, Code for document, status, store and warehouse fields, and the
                   ' total 248.
                   Assert.Equal({o.Customer.ToString(), o.Code, o.Code, o.Status.ToString(), o.Code, o.Code, "248"}, head(0).ItemArray.Skip(1).Select(Function(x) Num0(x)).ToArray())
                   ' The line is also joined to the program's m1_paraggelies_eggrafes row.
                   ' Single() fails if the order holds more or fewer than one line.
                   Dim line = Db.Table("SELECT a58.v101, a58.v103, a58.v104, a58.v107, a58.vapc1 FROM [PEG_DB].a58 JOIN [DEM_DB].m1_paraggelies_eggrafes ON mk_a58 = a58.nr01 WHERE a58.p00 = @p0", head(0)("nr01")).Rows
                   Assert.Equal({o.Item, "2", "100", "200", o.Code}, line.Cast(Of DataRow).Single().ItemArray.Select(Function(x) Num0(x)).ToArray())
               End Sub)
    End Sub

    ''' <summary>An item that follows serial numbers, searched by its code, asks for one of the serials in stock in the
    ''' warehouse; the order line carries it and the order reserves it (i32 movement type 2), so a second order
    ''' searching the same serial is told it is reserved.</summary>
    <Fact>
    Public Sub Paraggelies_Add_Edit_serial_pick_reserves_the_serial()
        Ui.Run(Sub()
                   Db.Connect(OrderUser)
                   Dim o As New Orders()
                   Dim sn = "SN" & o.T
                   ' Marks the item with ps01 = 1. It then adds one serial with its barcode and a
                   ' stock movement into warehouse Code. The i32 row, linked through
                   ' LAST_INSERT_ID() to that movement, carries p010 = 1 and the serial.
                   Db.Exec("UPDATE [PEG_DB].i00 SET ps01 = 1 WHERE pno = @p0;" &
                           "INSERT INTO [PEG_DB].i15 (p01, p03, p04) SELECT 'AG16', 1, 0 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM [PEG_DB].i15 WHERE p01 = 'AG16');" &
                           "INSERT INTO [PEG_DB].i31 (p01, p02, p015, p023) VALUES (@p0, @p1, @p2, 0);" &
                           "INSERT INTO [PEG_DB].i01 (p01, p03, p05, p012, p610) VALUES (@p0, 1, 'AG16', 1, @p3);" &
                           "INSERT INTO [PEG_DB].i32 (p00, p01, p010, p02) VALUES (LAST_INSERT_ID(), @p0, 1, @p1)", o.Item, sn, "EOP" & o.T, o.Code)
                   ' Filled from the editor after the save in step 1, and used to find the order's
                   ' line afterwards.
                   Dim orderNo As Long = 0
                   Using d As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       ' The serial question has no typed form here, so it is matched by its text.
                       ' The first serial in its list box is chosen, and the dialog closes with
                       ' OK.
                       d.OnText("Το Είδος Παρακολουθεί Serial Number", Sub(f)
                                                                          Dim box = Ui.AllControls(f).OfType(Of DevExpress.XtraEditors.ListBoxControl)().First()
                                                                          box.SelectedIndex = 0
                                                                          f.DialogResult = DialogResult.OK
                                                                      End Sub)
                       Dim stepNo = 0
                       ' Step 1 searches by item code, which raises the serial question, then adds
                       ' and saves the order. Step 2 searches for the serial itself and stops
                       ' before adding, so it only produces the "reserved" message.
                       d.On(Of Paraggelies_Add_Edit)(Sub(f)
                                                      stepNo += 1
                                                      f.LUE_Pelaths.EditValue = o.Customer
                                                      f.TXT_Search.Text = If(stepNo = 1, o.Item, sn)
                                                      f.BTN_Anazhthsh.PerformClick()
                                                      If stepNo = 2 Then Return
                                                      f.BTN_Add_To_List.PerformClick()
                                                      f.BTN_OK.PerformClick()
                                                      orderNo = f.Last_Inserted_ID
                                                  End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Paraggelies_Pelatwn.PerformClick()
                       Dim list = Ui.Forms.Paraggelies
                       Ui.Pump(300)
                       list.BTN_Add_Record.PerformClick()
                       list.BTN_Add_Record.PerformClick()
                       list.Close()
                       d.Check("Το Serial Number που αναζητάτε είναι δεσμευμένο από Παραγγελία Πελάτη.")
                   End Using
                   ' The line is found by the order id kept from step 1. A count of one shows step
                   ' 2 added nothing.
                   Dim line = Db.Table("SELECT a58.nr01, a58.v103, a58.v160 FROM [PEG_DB].a58 WHERE a58.p00 = @p0", orderNo).Rows
                   Assert.Equal(1, line.Count)
                   Assert.Equal("1", Num0(line(0)("v103")))
                   Assert.Contains(sn, line(0)("v160").ToString())
                   ' The serial's i32 row with p010 = 2 must point at the new line's id. That row
                   ' is the reservation the second search was refused on.
                   Assert.Equal(line(0)("nr01").ToString(), Db.Scalar("SELECT p00 FROM [PEG_DB].i32 WHERE p02 = @p0 AND p010 = 2", sn).ToString())
               End Sub)
    End Sub

    ''' <summary>Moving an order's items to another store and warehouse (the list's row menu) writes an internal transfer
    ''' document a61/a62 from the order's warehouse to the chosen one with the user's internal defaults, and points the
    ''' order and its lines at the new store and warehouse; no target warehouse is refused.</summary>
    <Fact>
    Public Sub Paraggelies_Allagh_Katasthma_moves_items()
        Ui.Run(Sub()
                   Db.Connect(OrderUser)
                   Dim o As New Orders()
                   ' A second store and warehouse code, 500000 above Code, for example 945678 →
                   ' 1445678. It is new for each run and never equals Code.
                   Dim target = (CLng(o.Code) + 500000).ToString()
                   ' Creates the target store and warehouse and an internal document type keyed by
                   ' Code, plus the a64 row keyed by Code that the internal defaults point at.
                   Db.Exec("INSERT INTO [PEG_DB].t07 (p01, p02, tit_line1, tit_line2) VALUES (@p0, @p1, '', '');" &
                           "INSERT INTO [PEG_DB].i16 (p00, p01, p02, p7, p101, t07p01) VALUES (@p0, @p2, '', '', '', @p0);" &
                           "INSERT INTO [PEG_DB].a30 (p00, p01, p02, p02_1) VALUES ('ΕΣΩ', @p3, 'Εσωτερική', '');" &
                           "INSERT INTO [PEG_DB].a64 (p01, p02, p101) VALUES (@p3, 'Nea', '0')", target, "Allo Katasthma " & o.T, "Allh Apothikh " & o.T, o.Code)
                   ' The internal defaults that Orders left at '-1' are filled here. Without them
                   ' the move has no document type to write the transfer with.
                   Db.Exec("UPDATE [DEM_DB].m1_paraggelies_settings SET esw_parastatiko = @p1, esw_katastash = @p1, esw_skopos_diakinhshs = @p2, esw_oxhma = @p3, esw_katasthma = @p1, esw_shmeiwseis = 'Metafora' WHERE peg_user = @p0",
                           OrderUser, o.Code, o.Purpose, o.Vehicle)
                   ' The order is written directly, not through the editor, with store and
                   ' warehouse set to Code. CURDATE/CURTIME stamp it for today.
                   Dim order = NewId("INSERT INTO [PEG_DB].a57 (p01, p02, p03, p05, p590, p703, p0121) VALUES (CURDATE(), CURTIME(), @p0, @p1, @p2, @p1, @p1)", o.Customer, o.Code, o.Status)
                   ' The m1_paraggelies row makes the order one of the program's own, and the a58
                   ' line holds two pieces from warehouse Code.
                   Db.Exec("INSERT INTO [DEM_DB].m1_paraggelies (mk_a57) VALUES (@p0);" &
                           "INSERT INTO [PEG_DB].a58 (p00, vd100, v101, v102, v103, v108, timh1, timh2, timh3, timh4, vapc1, p703) VALUES (@p0, 1, @p1, 'Eidos', 2, 7, 50, 100, 124, 90, @p2, @p2)", order, o.Item, o.Code)
                   Using d As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       ' The first OK has no target store or warehouse and is refused. Then both
                       ' are set to the target code and confirmed.
                       d.On(Of Paraggelies_Allagh_Katasthma)(Sub(f)
                                                              f.BTN_OK.PerformClick()
                                                              f.LUE_Pros_Katasthma.EditValue = target
                                                              f.LUE_Pros_Apothikh.EditValue = target
                                                              f.BTN_OK.PerformClick()
                                                          End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Paraggelies_Pelatwn.PerformClick()
                       Dim list = Ui.Forms.Paraggelies
                       Ui.Pump(300)
                       ' The order's row is found by its id in the "Κωδ." column, and the move is
                       ' chosen from its row menu.
                       RowMenu(list.Grid_List, list.GV_List, RowOf(list.GV_List, "Κωδ.", order.ToString()), "Διακίνηση Ειδών Μεταξύ Καταστημάτων / Αποθηκών")
                       ' Read after the move from the still-focused row, so the list already shows
                       ' the new store and warehouse names.
                       Dim shown = {"Κατάστημα Κίνησης", "Αποθήκη Κίνησης"}.Select(Function(c) Cell(list.GV_List, c)).ToArray()
                       list.Close()
                       d.Check("Δεν έχετε συμπληρώσει όλα τα βασικά στοιχεία Παραγγελίας", "Δημιουργήθηκε η Παραγγελία με Μοναδικό Κωδικό")
                       Assert.Equal({"Allo Katasthma " & o.T, "Allh Apothikh " & o.T}, shown)
                   End Using
                   ' The transfer is found by its target warehouse p04. Skip(1) drops nr01; the
                   ' rest are Code as source, the target, Code, and the notes "Metafora" from the
                   ' internal defaults.
                   Dim doc = Db.Table("SELECT a61.nr01, a61.p03, a61.p04, a61.p05, a61.p30 FROM [PEG_DB].a61 WHERE a61.p04 = @p0", target).Rows(0)
                   Assert.Equal({o.Code, target, o.Code, "Metafora"}, doc.ItemArray.Skip(1).Select(Function(x) x.ToString()).ToArray())
                   ' The transfer line carries the order line's item and quantity 2, from Code to
                   ' the target.
                   Assert.Equal({o.Item, "2", o.Code, target}, Db.Table("SELECT v101, v103, p03, p04 FROM [PEG_DB].a62 WHERE p00 = @p0", doc("nr01")).Rows(0).ItemArray.Select(Function(x) Num0(x)).ToArray())
                   ' Both the order line's vapc1 and the order's p703 and p0121 now hold the
                   ' target code, so the order follows the moved stock.
                   Assert.Equal(target, Db.Scalar("SELECT vapc1 FROM [PEG_DB].a58 WHERE p00 = @p0", order))
                   Assert.Equal({target, target}, Db.Table("SELECT p703, p0121 FROM [PEG_DB].a57 WHERE nr01 = @p0", order).Rows(0).ItemArray.Select(Function(x) x.ToString()).ToArray())
               End Sub)
    End Sub

    ''' <summary>The user's order defaults, from the orders list's settings button: saved for retail, internal and
    ''' insurer orders (the retail warehouse chosen among the store's warehouses) and shown again on the next
    ''' opening; each of the program's required groups left empty is refused in turn.</summary>
    <Fact>
    Public Sub Paraggelies_Proepiloges_saves_user_defaults()
        Ui.Run(Sub()
                   Db.Connect(OrderUser)
                   Dim o As New Orders()
                   ' Adds an internal document type and a64 row keyed by Code for the internal
                   ' defaults. The user's settings row is deleted so the editor starts empty, not
                   ' from the Orders defaults.
                   Db.Exec("INSERT INTO [PEG_DB].a30 (p00, p01, p02, p02_1) VALUES ('ΕΣΩ', @p0, 'Εσωτερική', ''); INSERT INTO [PEG_DB].a64 (p01, p02, p101) VALUES (@p0, 'Nea', '0');" &
                           "DELETE FROM [DEM_DB].m1_paraggelies_settings WHERE peg_user = @p1", o.Code, OrderUser)
                   Dim reopened As String = ""
                   Using d As New Driver()
                       Dim stepNo = 0
                       d.On(Of Paraggelies_Proepiloges)(Sub(f)
                                                         stepNo += 1
                                                         ' In a one-line If, every statement after Then
                                                         ' belongs to it, so Return runs only on the second
                                                         ' opening. That opening just reads what was saved.
                                                         If stepNo = 2 Then reopened = f.TXT_Kwdikos.Text & "|" & f.TXT_Lian_Apothikh_Kwd.Text & "|" & f.CHK_Tim_Times_Me_FPA.Checked : Return
                                                         ' Each OK before the last is refused for the next
                                                         ' missing group, in the order of the four messages
                                                         ' checked below. The fields for that group are
                                                         ' filled after each refusal.
                                                         f.BTN_OK.PerformClick()
                                                         f.LUE_Lian_Katastash.EditValue = o.Status
                                                         f.BTN_OK.PerformClick()
                                                         f.LUE_Lian_Parastatiko.EditValue = o.Code
                                                         f.LUE_Lian_Katasthma.EditValue = o.Code
                                                         ' The warehouse is chosen after the store, because
                                                         ' the retail warehouse is picked among the chosen
                                                         ' store's warehouses.
                                                         f.LUE_Lian_Apothikh.EditValue = o.Code
                                                         f.BTN_OK.PerformClick()
                                                         f.LUE_Esw_Parastatiko.EditValue = o.Code
                                                         f.LUE_Esw_Katastash.EditValue = o.Code
                                                         f.LUE_Esw_Skopos_Diakinhshs.EditValue = o.Purpose
                                                         f.LUE_Esw_Oxhma.EditValue = o.Vehicle
                                                         f.BTN_OK.PerformClick()
                                                         f.LUE_Tim_Pelaths.EditValue = o.Customer
                                                         f.LUE_Tim_Parastatiko.EditValue = o.Code
                                                         f.LUE_Tim_Kathestws_FPA.EditValue = o.Code
                                                         f.LUE_Tim_Tropos_Eisprakshs.EditValue = o.Payment
                                                         f.LUE_Tim_Katastash.EditValue = o.Status
                                                         f.LUE_Tim_Skopos_Diakinhshs.EditValue = o.Purpose
                                                         f.LUE_Tim_Apo.EditValue = o.Place
                                                         f.LUE_Tim_Pros.EditValue = o.Place
                                                         f.LUE_Tim_Oxhma.EditValue = o.Vehicle
                                                         f.CHK_Tim_Times_Me_FPA.Checked = True
                                                         f.BTN_OK.PerformClick()
                                                     End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Paraggelies_Pelatwn.PerformClick()
                       Dim list = Ui.Forms.Paraggelies
                       Ui.Pump(300)
                       ' Pressed twice: the first opening fills and saves, and the second reopens
                       ' to show what was stored.
                       list.Bar_Button_Settings.PerformClick()
                       list.Bar_Button_Settings.PerformClick()
                       list.Close()
                       d.Check("Δεν έχετε ορίσει την [Κατάσταση Παραγγελίας]", "Δεν έχετε ορίσει [Κατάστημα Κίνησης] ή [Αποθήκη Κίνησης]",
                               "παραγγελίας εσωτερικής διακίνησης.", "παραγγελίας προς τιμολόγηση στον ΕΟΠΥΥ.")
                   End Using
                   ' A count of one proves the save inserted once. Skip(1) leaves the eight stored
                   ' values, with tim_times_me_fpa as "1" for the ticked box.
                   Dim row = Db.Table("SELECT nr01, lian_katastash, lian_katasthma, lian_apothikh, esw_parastatiko, esw_katasthma, tim_pelaths, tim_apothikh, tim_times_me_fpa FROM [DEM_DB].m1_paraggelies_settings WHERE peg_user = @p0", OrderUser).Rows
                   Assert.Equal(1, row.Count)
                   Assert.Equal({o.Status.ToString(), o.Code, o.Code, o.Code, o.Code, o.Customer.ToString(), o.Code, "1"}, row(0).ItemArray.Skip(1).Select(Function(x) x.ToString()).ToArray())
                   ' On reopening, TXT_Kwdikos shows the row's own nr01, so the editor loaded the
                   ' stored row rather than starting a new one.
                   Assert.Equal(row(0)("nr01").ToString() & "|" & o.Code & "|True", reopened)
               End Sub)
    End Sub

    ''' <summary>Subsidy percentages per item subgroup, from the orders list: added and edited through Add_Edit and listed with
    ''' the subgroup names; a set without subgroups or percentages, or with a subgroup another set has, is refused;
    ''' a confirmed deletion removes it.</summary>
    <Fact>
    Public Sub Paraggelies_pososta_settings_add_edit_remove()
        Ui.Run(Sub()
                   Db.Connect(OrderUser)
                   Dim o As New Orders()
                   ' Creates a group with subgroups A and M, the subgroups the subsidy sets are
                   ' made of.
                   Dim k As New Katalogos()
                   Dim shown As New List(Of String)
                   Using d As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       Dim stepNo = 0
                       ' Openings: 1 from Add, 2 from Edit, 3 from the second Add. Step 3 is
                       ' refused because it reuses A; step 1 first meets the two empty-input
                       ' refusals.
                       d.On(Of Paraggelies_pososta_settings_Add_Edit)(Sub(f)
                                                                       stepNo += 1
                                                                       If stepNo = 1 Then
                                                                           ' An empty OK gives the "no subgroup" message. A
                                                                           ' with no rate gives the "none of the 2 categories"
                                                                           ' message. Only then are both subgroups and a rate
                                                                           ' set.
                                                                           f.BTN_OK.PerformClick()
                                                                           f.CHECKED_COMBO_Ypoomades.SetEditValue(k.A.ToString())
                                                                           f.BTN_OK.PerformClick()
                                                                       End If
                                                                       ' All statements after Then belong to this one-line
                                                                       ' If. Step 3 tries A again with rate 0.5 and returns
                                                                       ' after the duplicate refusal.
                                                                       If stepNo = 3 Then f.CHECKED_COMBO_Ypoomades.SetEditValue(k.A.ToString()) : f.SPIN_Kat1_Pososto.EditValue = 0.5D : f.BTN_OK.PerformClick() : Return
                                                                       ' Steps 1 and 2 both give A and M. The edit keeps
                                                                       ' the same subgroups and only changes the rate to
                                                                       ' 0.75.
                                                                       If stepNo < 3 Then f.CHECKED_COMBO_Ypoomades.SetEditValue(k.A & ", " & k.M)
                                                                       f.SPIN_Kat1_Pososto.EditValue = If(stepNo = 1, 0.5D, 0.75D)
                                                                       f.SPIN_Kat1_Max_Poso.EditValue = 300D
                                                                       f.BTN_OK.PerformClick()
                                                                   End Sub)
                       ' Add then read the subgroup names, Edit then read the new rate, a refused
                       ' Add, and finally a Remove confirmed by MessageAnswer Yes.
                       d.On(Of Paraggelies_pososta_settings)(Sub(f)
                                                              f.BTN_Add_Record.PerformClick()
                                                              ' The list shows subgroup names joined by ", ", not
                                                              ' the stored ids.
                                                              shown.Add(Cell(f.GV_List, "Υποομάδες Ειδών"))
                                                              f.BTN_Edit_Record.PerformClick()
                                                              shown.Add(Num0(f.GV_List.GetRowCellValue(f.GV_List.FocusedRowHandle, "(Ενήλικες) Ποσοστό Επιδότησης")))
                                                              f.BTN_Add_Record.PerformClick()
                                                              f.BTN_Remove_Record.PerformClick()
                                                          End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Paraggelies_Pelatwn.PerformClick()
                       Dim list = Ui.Forms.Paraggelies
                       Ui.Pump(300)
                       list.BAR_BTN_Settings_Pososta.PerformClick()
                       list.Close()
                       d.Check("Δεν έχετε ορίσει καμία Υποομάδα Ειδών.", "για καμία από τις 2 κατηγορίες.", "υπάρχουν και σε άλλη εγγραφή.")
                   End Using
                   Assert.Equal({"Akoustika " & k.T & ", Megafwna " & k.T, "0.75"}, shown)
                   ' Matches the bracketed id form used for ypoomades, like the subsidy row of the
                   ' first order test. A count of 0 shows the set holding A is gone.
                   Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m1_paraggelies_pososta_settings WHERE ypoomades LIKE @p0", "%[" & k.A & "]%")))
               End Sub)
    End Sub

#End Region

#Region "Patients"

    ''' <summary>A social-security number (AMKA): the ten digits given and their check digit.</summary>
    Private Shared Function Amka(tenDigits As String) As String
        ' A check digit over ten digits. Digits at odd positions (second, fourth, …) are doubled,
        ' and two-digit products add their digits. The check digit is what brings the sum to a
        ' multiple of ten.
        Dim sum = 0
        For i = 0 To 9
            ' tenDigits must be exactly ten decimal digits, or Substring or CInt throws. Doubling
            ' a digit gives at most 18.
            Dim d = CInt(tenDigits.Substring(i, 1)) * If(i Mod 2 = 1, 2, 1)
            ' For example, 5 × 2 = 10 gives 1 + 0 = 1.
            sum += d \ 10 + d Mod 10
        Next
        ' Worked: "0503851234" gives the digit sum 0+1+0+6+8+1+1+4+3+8 = 32 and check digit (10 −
        ' 2) Mod 10 = 8, so "05038512348". The outer Mod turns a sum already ending in 0 into 0,
        ' not 10.
        Return tenDigits & ((10 - sum Mod 10) Mod 10)
    End Function

    ''' <summary>A patient added from the patients list is stored with the doctor, city and store chosen and the birth
    ''' date that the (valid) social-security number carries; no name, a number failing its check digit, or a
    ''' name that another patient already has each gives the program's message.</summary>
    <Fact>
    Public Sub Astheneis_add_and_errors()
        Ui.Run(Sub()
                   Db.Connect()
                   ' The number starts with "050385", which the program reads as the birth date 5
                   ' March 1985 asserted below. The tag's last four characters serve as the store,
                   ' city and region keys.
                   Dim t = Tag(), code = t.Substring(t.Length - 4), ssn = Amka("050385" & code)
                   ' The doctor is given the same store code as the patient's.
                   Dim doc = NewId("INSERT INTO [DEM_DB].m1_doctors (epwnymo, onoma, katasthma_id) VALUES (@p0, 'Giatros', @p1)", "Doc" & t, code)
                   Db.Exec("INSERT INTO [PEG_DB].t07 (p01, p02, tit_line1) VALUES (@p0, @p1, @p1)", code, "Katasthma " & t)
                   ' The region and city rows are keyed by the same code, so the list can show the
                   ' city and its "Nomos".
                   Db.Exec("INSERT INTO [PEG_DB].d23 (p01, p02) VALUES (@p0, 'Xwra'); INSERT INTO [PEG_DB].d27 (d23, p01, p02) VALUES (@p0, @p0, 'Nomos');" &
                           "INSERT INTO [PEG_DB].d22 (p01, p02, p03) VALUES (@p0, @p1, @p0)", code, "Polh " & t)
                   Dim stepNo = 0
                   Using d As New Driver()
                       ' Opening 1 comes from the first Add and saves the patient. Opening 2 comes
                       ' from the second Add and only runs into the duplicate-name refusal.
                       d.On(Of Astheneis_Add_Edit)(Sub(f)
                                                    stepNo += 1
                                                    ' An OK before any name gives the "no name" message.
                                                    f.BTN_OK.PerformClick()
                                                    f.TXT_Epwnymo.Text = "Pat" & t
                                                    f.TXT_Onoma.Text = "Onoma"
                                                    ' Both statements are inside this one-line If. The
                                                    ' second patient, with the same surname and name, is
                                                    ' saved and refused as a duplicate.
                                                    If stepNo = 2 Then f.BTN_OK.PerformClick() : Return
                                                    ' The doctor's id is given as four-digit text, for
                                                    ' example 57 → "0057", the form of the lookup's
                                                    ' keys.
                                                    f.LUE_Doctors.EditValue = doc.ToString("D4")
                                                    ' Adding one to the last digit, mod 10, always
                                                    ' breaks the check digit, for example 8 → 9 or 9 →
                                                    ' 0. This gives the "AMKA not valid" message.
                                                    f.TXT_AMKA.Text = ssn.Substring(0, 10) & ((CInt(ssn.Substring(10)) + 1) Mod 10)
                                                    f.BTN_OK.PerformClick()
                                                    f.TXT_AMKA.Text = ssn
                                                    f.LUE_Polh.EditValue = code
                                                    f.LUE_Katasthma_Elledor.EditValue = code
                                                    f.TXT_Thl_Kinhto.Text = "6900000000"
                                                    f.BTN_OK.PerformClick()
                                                End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Astheneis.PerformClick()
                       Dim list = Ui.Forms.Astheneis
                       Ui.Pump(300)
                       list.BTN_Add_Record.PerformClick()
                       ' The new patient is focused by surname before the cells are read, since
                       ' the list's order is not assumed.
                       list.GV_List.FocusedRowHandle = RowOf(list.GV_List, "Επώνυμο", "Pat" & t)
                       Dim shown = {"Γιατρός", "Πόλη", "Νομός", "Κατάστημα Elledor", "Τηλέφωνο Κινητό"}.Select(Function(c) Cell(list.GV_List, c)).ToArray()
                       list.BTN_Add_Record.PerformClick()
                       list.Close()
                       d.Check("Δεν έχετε συμπληρώσει Ονοματεπώνυμο.", "Το [AMKA] που έχετε συμπληρώσει δεν είναι σωστό.", "Το Ονοματεπώνυμο που συμπληρώσατε υπάρχει ήδη σε διαφορετικό ασθενή.")
                       Assert.Equal({"Doc" & t & " Giatros", "Polh " & t, "Nomos", "Katasthma " & t, "6900000000"}, shown)
                   End Using
                   ' One row by surname proves the duplicate was not saved.
                   Dim row = Db.Table("SELECT amka, hm_gennhshs, nr01_giatrou, p01_polhs, nr01_katasthmata FROM [DEM_DB].m1_b2b_astheneis WHERE epwnymo = @p0", "Pat" & t).Rows
                   Assert.Equal(1, row.Count)
                   ' The birth date comes from the number's first six digits, not from any field
                   ' the handler set.
                   Assert.Equal(New Date(1985, 3, 5), CDate(row(0)("hm_gennhshs")))
                   Assert.Equal({ssn, doc.ToString(), code, code}, {row(0)("amka"), row(0)("nr01_giatrou"), row(0)("p01_polhs"), row(0)("nr01_katasthmata")}.Select(Function(x) x.ToString()).ToArray())
               End Sub)
    End Sub

    ''' <summary>The patients list filtered shows its filter panel in the list's own colours; a patient saved with the
    ''' empty date (what the editor writes for an empty birth date) shows no birth date and no age.</summary>
    <Fact>
    Public Sub Astheneis_filter_panel_and_empty_birth_date()
        Ui.Run(Sub()
                   Db.Connect("t22_filter") ' a user of its own: the list keeps its filter in the user's saved layout
                   Dim t = Tag()
                   ' '0001-01-01' is the value the editor writes for an empty birth date. This
                   ' patient checks how the list shows it.
                   Db.Exec("INSERT INTO [DEM_DB].m1_b2b_astheneis (epwnymo, onoma, hm_gennhshs, enabled) VALUES (@p0, 'Onoma', '0001-01-01', 1)", "Pat" & t)
                   ' Today + 5 days − 40 years is a birthday five days ahead, so the age shown is
                   ' one less than 40.
                   Db.Exec("INSERT INTO [DEM_DB].m1_b2b_astheneis (epwnymo, onoma, hm_gennhshs, enabled) VALUES (@p0, 'Onoma', @p1, 1)", "Age" & t, Date.Today.AddDays(5).AddYears(-40))
                   Ui.Forms.MainForm.BAR_BTN_Astheneis.PerformClick()
                   Dim list = Ui.Forms.Astheneis
                   Ui.Pump(300)
                   ' Filtering makes the list show its filter panel, and leaves only the
                   ' empty-date patient as row 0.
                   list.GV_List.ActiveFilterString = "[Επώνυμο] = 'Pat" & t & "'"
                   Ui.Pump(100)
                   Assert.Equal(1, list.GV_List.RowCount)
                   Assert.Equal({"", ""}, {list.GV_List.GetRowCellDisplayText(0, "Ημ. Γέννησης"), list.GV_List.GetRowCellDisplayText(0, "Ηλικία")})
                   ' The grid is drawn to a bitmap. The pixel 30 px from the right and 6 px from
                   ' the bottom lies in the filter panel, which must be LightYellow.
                   Using bmp As New Bitmap(list.Grid_List.Width, list.Grid_List.Height)
                       list.Grid_List.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
                       Assert.Equal(Color.LightYellow.ToArgb(), bmp.GetPixel(bmp.Width - 30, bmp.Height - 6).ToArgb())
                   End Using
                   ' A patient whose 40th birthday is five days away is still 39.
                   list.GV_List.ActiveFilterString = "[Επώνυμο] = 'Age" & t & "'"
                   Assert.Equal("39", list.GV_List.GetRowCellDisplayText(0, "Ηλικία"))
                   ' A filter saved under a name an older filter has is the one selected and applied; the fixed
                   ' no-filter entry cannot be renamed.
                   Using d As New Driver("F" & t, "F" & t, "G" & t)
                       list.Chk_Show_Row_Filters.Checked = True
                       list.GV_List.ActiveFilterString = "[Επώνυμο] = 'Pat" & t & "'"
                       list.BTN_Save_Filter.PerformClick()
                       list.GV_List.ActiveFilterString = "[Επώνυμο] = 'Age" & t & "'"
                       list.BTN_Save_Filter.PerformClick()
                       ' After the second save, row 0 is the "Age" patient, so the filter saved
                       ' under the reused name is the one applied.
                       Assert.Equal("Age" & t, list.GV_List.GetRowCellValue(0, "Επώνυμο"))
                       ' "-1" is the fixed no-filter entry. Renaming it is refused with the "no
                       ' filter chosen" message.
                       list.LUE_Row_Filter.EditValue = "-1"
                       list.BTN_Rename_Filter.PerformClick()
                       d.Check("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Δεν έχετε επιλέξει φίλτρο.")
                   End Using
                   list.Close()
               End Sub)
    End Sub

#End Region

#Region "Health-fund (EOPYY) invoicing"

    ''' <summary>EOPYY invoicing: a subsidised retail sale line of the user's retail document type and store is listed;
    ''' marking it sets its EOPYY amounts (the subsidy, split by its VAT rate), which the grid's footer totals (a
    ''' quantity of one shows as 1.00, without a leading zero); the export writes them as a Windows-1253 CSV, and the new order for the health fund (the user's insurer
    ''' defaults) carries the totals and a line linked to the sale line, without a rebate once the rebate entered is set back to zero. For a user without order defaults it says so and
    ''' locks its editing tools.</summary>
    <Fact>
    Public Sub Timologhsh_EOPYY_marks_line_exports_csv_and_orders()
        Ui.Run(Sub()
                   ' A user with no order defaults. The EOPYY form should warn and disable every
                   ' group of its editing page, checked just below. The Orders rows are written
                   ' for OrderUser all the same.
                   Db.Connect("nodefaults16")
                   Dim o As New Orders()
                   ' The patient is a customer whose p804 holds "05038512348", the number Amka
                   ' builds from "0503851234".
                   Dim patient = NewId("INSERT INTO [PEG_DB].a01 (p19, p190, p20, p804, p0400) VALUES (@p0, '', '', '05038512348', 0)", "Asthenhs " & o.T)
                   ' A retail document of type Code in store Code for the patient, which the
                   ' invoicing list looks for.
                   Dim doc = NewId("INSERT INTO [PEG_DB].a55 (p01, p05, p03, p0121, p701, p06) VALUES (CURDATE(), @p0, @p1, @p0, 'Α', '17')", o.Code, patient)
                   ' The m1_paraggelies_eggrafes row carries a subsidy of 300 in ekp2_poso. Its
                   ' mk_a58, Code + 800000, is the same link the sale line carries in p305.
                   Dim subsidy = NewId("INSERT INTO [DEM_DB].m1_paraggelies_eggrafes (mk_a58, ekp1_poso, ekp2_poso) VALUES (@p0, 0, 300)", CInt(o.Code) + 800000)
                   ' A sale line of one piece with gross 1240 into warehouse Code, linked by p305
                   ' to the subsidy row above. Its description includes Greek letters so the CSV
                   ' encoding can be checked.
                   Dim line = NewId("INSERT INTO [PEG_DB].i01 (p06, p07, p01, p02, p03, p04, p010, p010a, p011, fp011, p309, p306, p305, p610) VALUES (@p0, 2, @p1, 'Akoustiko Ελληνικά', 1, 1240, 0, 24.19, 758.06, 181.94, 1, 0, @p2, @p3)",
                                    doc, o.Item, CInt(o.Code) + 800000, o.Code)
                   ' The CSV name includes the tag, and the save dialog is given this path.
                   Dim csv = Path.Combine(Path.GetTempPath(), "eopyy-" & o.T & ".csv")
                   Dim totals As String = "", quantity As String = ""
                   Using d As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       d.OnText("Αποθήκευση Αρχείου", Sub(f) Ui.FileDialogAccept(f, csv))
                       Ui.Forms.MainForm.BAR_BTN_Timologhsh_EOPYY.PerformClick()
                       Ui.Pump(300)
                       ' With no defaults, none of the editing groups may be enabled. Any() over
                       ' the groups must be false.
                       Assert.False(Ui.Forms.Timologhsh_EOPYY.RibbonPage_Epeksergasia.Groups.Cast(Of DevExpress.XtraBars.Ribbon.RibbonPageGroup)().Any(Function(g) g.Enabled))
                       Ui.Forms.Timologhsh_EOPYY.Close()
                       ' Reconnecting as OrderUser, whose defaults the constructor wrote, gives
                       ' the full form on the second opening.
                       Db.Connect(OrderUser)
                       Ui.Forms.MainForm.BAR_BTN_Timologhsh_EOPYY.PerformClick()
                       Dim form = Ui.Forms.Timologhsh_EOPYY
                       Ui.Pump(300)
                       ' The sale line is found by its movement id. On failure, the Driver's log
                       ' is shown to explain an empty list.
                       Dim h = RowOf(form.GV_List, "ΜΚ Κίνησης Είδους", line.ToString())
                       Assert.True(h >= 0, d.Log)
                       ' "T" is the value the selection column takes for a marked row. Marking
                       ' sets the line's EOPYY amounts.
                       form.GV_List.SetRowCellValue(h, "Επιλογή", "T")
                       ' The grid is drawn once and the bitmap thrown away, before the footer's
                       ' SummaryText is read.
                       Using bmp As New Bitmap(form.Grid_List.Width, form.Grid_List.Height)
                           form.Grid_List.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
                       End Using
                       quantity = form.GV_List.Columns("Ποσότητα").SummaryText
                       ' A rebate of 100 is applied and then set back to 0. The totals and the
                       ' order that follow must carry no rebate.
                       form.Spin_Rebate_Poso.EditValue = 100D
                       form.BTN_Rebate_Refresh.PerformClick()
                       form.Spin_Rebate_Poso.EditValue = 0D
                       form.BTN_Rebate_Refresh.PerformClick()
                       ' Pieces, net, VAT and total from the bar fields. Worked: the subsidy 300
                       ' split at 24% gives 300 / 1.24 = 241.9355 net and 300 − 241.9355 = 58.0645
                       ' VAT, so "1|241.9355|58.0645|300".
                       totals = String.Join("|", {form.BAR_TXT_Temaxia, form.BAR_TXT_1_Kathara, form.BAR_TXT_1_FPA, form.BAR_TXT_2_Synolo}.Select(Function(b) Num(b.EditValue)))
                       form.BTN_Export_CSV.PerformClick()
                       form.BTN_Add_Paraggelia.PerformClick()
                       form.Close()
                       d.Check("Δεν βρέθηκαν ρυθμίσεις για τον χρήστη", "Η παραγγέλια καταχωρήθηκε επιτυχώς.")
                   End Using
                   Assert.Equal("1|241.9355|58.0645|300", totals)
                   ' The expected text is built with the same format, "0.00 " with a trailing
                   ' space, in the current culture, so the separator matches whatever the footer
                   ' shows.
                   Assert.Equal((1D).ToString("0.00 "), quantity)
                   ' The file is read as Windows-1253, the encoding it must be written in.
                   Dim content = File.ReadAllText(csv, System.Text.Encoding.GetEncoding(1253))
                   ' Fields are separated by ";" and the net uses a comma decimal, "241,9355". The
                   ' line ends with the sale line's id and an empty serial, "SN:  ".
                   Assert.Contains("1;" & o.Item & ";Akoustiko Ελληνικά;1;241,9355;0;0;0;0;0;0;SN:  ;0;0;0;0;;" & line & ";", content)
                   ' Windows-1253 uses one byte per character, so the character index of
                   ' "Ελληνικά" in the decoded text is also its byte offset. The eight bytes found
                   ' there must be the word's 1253 encoding.
                   Assert.Equal(System.Text.Encoding.GetEncoding(1253).GetBytes("Ελληνικά"), File.ReadAllBytes(csv).Skip(content.IndexOf("Ελληνικά")).Take(8).ToArray())
                   ' The newest order for the patient customer is the one the form just created.
                   Dim head = Db.Table("SELECT nr01, p05, p09, p0100, p0101, p0105, p0109, p207, p307, p703 FROM [PEG_DB].a57 WHERE p03 = @p0 ORDER BY nr01 DESC LIMIT 1", o.Customer.ToString()).Rows(0)
                   ' Two-decimal values: 241.9355 rounds to 241.94 and 58.0645 to 58.06, with
                   ' total 300 and no rebate (p0101 = 0).
                   Assert.Equal({o.Code, o.Code, "241.94", "0", "58.06", "300", "241.94", "58.06", o.Code}, head.ItemArray.Skip(1).Select(Function(x) Num0(x)).ToArray())
                   ' v306 holds the sale line's id, linking the order line back to the marked
                   ' sale.
                   Assert.Equal({o.Item, "241.94", "58.06", line.ToString()}, Db.Table("SELECT v101, v107, v105b, v306 FROM [PEG_DB].a58 WHERE p00 = @p0", head("nr01")).Rows(0).ItemArray.Select(Function(x) Num0(x)).ToArray())
               End Sub)
    End Sub

    ''' <summary>EOPYY export of more than a hundred marked lines: the CSV holds every one of them.</summary>
    <Fact>
    Public Sub Timologhsh_EOPYY_exports_over_a_hundred_lines()
        Ui.Run(Sub()
                   Db.Connect(OrderUser)
                   Dim o As New Orders()
                   Dim doc = NewId("INSERT INTO [PEG_DB].a55 (p01, p05, p03, p0121, p701, p06) VALUES (CURDATE(), @p0, @p1, @p0, 'Α', '18')", o.Code, o.Customer)
                   ' Enumerable.Repeat builds 101 identical value tuples joined by ", ", so one
                   ' statement inserts 101 lines into the same document.
                   Db.Exec("INSERT INTO [PEG_DB].i01 (p06, p07, p01, p02, p03, p04, p309, p306, p610) VALUES " & String.Join(", ", Enumerable.Repeat("(@p0, 2, @p1, 'Akoustiko', 1, 100, 1, 0, @p2)", 101)), doc, o.Item, o.Code)
                   Dim csv = Path.Combine(Path.GetTempPath(), "eopyy-" & o.T & ".csv")
                   Using d As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       d.OnText("Αποθήκευση Αρχείου", Sub(f) Ui.FileDialogAccept(f, csv))
                       Ui.Forms.MainForm.BAR_BTN_Timologhsh_EOPYY.PerformClick()
                       Dim form = Ui.Forms.Timologhsh_EOPYY
                       Ui.Pump(300)
                       ' Every listed row is marked, not only this test's. The assertion counts
                       ' just the lines starting with this item's code.
                       For h = 0 To form.GV_List.RowCount - 1
                           form.GV_List.SetRowCellValue(h, "Επιλογή", "T")
                       Next
                       form.BTN_Export_CSV.PerformClick()
                       form.Close()
                       d.Check("ολοκληρώθηκαν επιτυχώς")
                   End Using
                   ' Exactly 101 lines for the item, one above a hundred.
                   Assert.Equal(101, File.ReadAllLines(csv, System.Text.Encoding.GetEncoding(1253)).Count(Function(l) l.StartsWith("1;" & o.Item & ";")))
               End Sub)
    End Sub

    ''' <summary>EOPYY invoicing defaults: stored for the user (price mode as true/false), shown again and updated on the
    ''' next opening; missing required fields are refused.</summary>
    <Fact>
    Public Sub Settings_M1_EOPYY_saves_and_updates_defaults()
        Ui.Run(Sub()
                   Db.Connect(OrderUser)
                   Dim o As New Orders()
                   ' The user's EOPYY defaults are removed, so the first opening starts empty and
                   ' saves a new row.
                   Db.Exec("DELETE FROM [DEM_DB].m1_settings_eopyy WHERE peg_user = @p0", OrderUser)
                   Dim reopened As String = ""
                   Using d As New Driver()
                       Dim stepNo = 0
                       d.On(Of Settings_M1_EOPYY)(Sub(f)
                                                   stepNo += 1
                                                   ' The second opening reads back the saved ids and
                                                   ' changes only the notes. A row count of one below
                                                   ' proves this saved as an update.
                                                   If stepNo = 2 Then
                                                       reopened = f.TXT_Pelaths_ID.Text & "|" & f.TXT_Apothiki_Eksagwghs_ID.Text & "|" & f.TXT_Times_Me_FPA_ID.Text
                                                       f.TXT_Shmeiwseis.Text = "Deuterh"
                                                       f.BTN_OK.PerformClick()
                                                       Return
                                                   End If
                                                   f.BTN_OK.PerformClick()
                                                   ' Each id is passed as an unsigned long (CULng), the
                                                   ' type these lookups are given.
                                                   f.LUE_Pelaths.EditValue = CULng(o.Customer)
                                                   f.LUE_Parastatiko_Pwlhshs.EditValue = CULng(o.Code)
                                                   f.LUE_Kathestws_FPA.EditValue = CULng(o.Code)
                                                   ' The price-mode lookup is given 1. It is stored and
                                                   ' shown again as "1".
                                                   f.LUE_Times_Me_FPA.EditValue = CULng(1)
                                                   f.LUE_Tropos_Eisprakshs.EditValue = CULng(o.Payment)
                                                   f.LUE_Apothiki_Eksagwghs.EditValue = CULng(o.Code)
                                                   f.LUE_Katastash_Paraggelias.EditValue = CULng(o.Status)
                                                   f.TXT_Shmeiwseis.Text = "Prwth"
                                                   f.BTN_OK.PerformClick()
                                               End Sub)
                       ' Two presses of the ribbon item: the first creates the defaults, the
                       ' second reopens and updates them.
                       Ui.Forms.MainForm.BAR_BTN_Settings_M1_EOPYY_Defaults.PerformClick()
                       Ui.Forms.MainForm.BAR_BTN_Settings_M1_EOPYY_Defaults.PerformClick()
                       d.Check("Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "Η αποθήκευση ολοκληρώθηκε επιτυχώς.")
                   End Using
                   Assert.Equal(o.Customer & "|" & o.Code & "|1", reopened)
                   Dim rows = Db.Table("SELECT pelaths, parastatiko, times_me_fpa, tropos_eisprakshs, katastash, shmeiwseis FROM [DEM_DB].m1_settings_eopyy WHERE peg_user = @p0", OrderUser).Rows
                   Assert.Equal(1, rows.Count)
                   Assert.Equal({o.Customer.ToString(), o.Code, "1", o.Payment.ToString(), o.Status.ToString(), "Deuterh"}, rows(0).ItemArray.Select(Function(x) x.ToString()).ToArray())
               End Sub)
    End Sub

#End Region

#Region "Excel imports"

    ''' <summary>EOPYY barcodes from Excel: the serial and barcode columns of the chosen sheet are matched to the ERP's
    ''' hearing-aid serials, the check reports the rows found, "only the file's serials" limits the list to them, and
    ''' the update stores the new barcode (i31.p015); no serial column, or the same column twice, is refused.</summary>
    <Fact>
    Public Sub Barcode_EOPYY_Import_updates_serial_barcodes()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim t = Tag(), sn = "SN" & t
                   ' The item has p9902 = 2, and its serial has an empty barcode (p015 '') for the
                   ' import to fill.
                   Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p9902) VALUES (@p0, 'Akoustiko', 2); INSERT INTO [PEG_DB].i31 (p01, p02, p015, p023) VALUES (@p0, @p1, '', 0)", "I" & t, sn)
                   ' Three rows: a heading, the known serial with its new barcode, and a serial
                   ' the ERP lacks. This is why the check reports 3 rows in the file and 1 match.
                   Dim xlsx = Workbook("barcodes-" & t, {"Serial", "Barcode"}, {sn, "EOP" & t}, {"XX" & t, "EOPXX"})
                   Dim listed As New List(Of String)
                   Using d As New Driver()
                       d.OnText("Αναζήτηση Αρχείου Excel", Sub(f) Ui.FileDialogAccept(f, xlsx))
                       Ui.Forms.MainForm.BAR_BTN_EOPYY_Barcode_Import.PerformClick()
                       Dim form = Ui.Forms.Barcode_EOPYY_Import
                       Ui.Pump(300)
                       form.BTN_Excel_Open.PerformClick()
                       ' A check before any column is chosen gives the "no serial column" message.
                       ' Choosing column A for both gives the "same column" message.
                       form.BTN_Check_Data.PerformClick()
                       form.Combo_Sthlh_Serial.EditValue = "A"
                       form.Combo_Sthlh_Barcode.EditValue = "A"
                       form.BTN_Check_Data.PerformClick()
                       form.Combo_Sthlh_Barcode.EditValue = "B"
                       form.BTN_Check_Data.PerformClick()
                       ' The row of the known serial shows the new barcode read from column B.
                       listed.Add(Cell0(form.GV_List, RowOf(form.GV_List, "Serial Number", sn), "Νέο Barcode ΕΟΠΥΥ"))
                       ' "Only the file's serials" is turned on and the grid refreshed. One row
                       ' remains, the file's single ERP serial.
                       form.BarCheck_Mono_Arxeiou.Checked = True
                       form.BTN_Refresh_Grid.PerformClick()
                       listed.Add(form.GV_List.RowCount.ToString())
                       form.BarCheck_Mono_Arxeiou.Checked = False
                       form.BTN_Check_Data.PerformClick()
                       ' Update writes the new barcode to i31.p015, reported as 1 new barcode.
                       form.BTN_Update_Data.PerformClick()
                       form.Close()
                       d.Check("Δεν έχετε ορίσει σε ποιά στήλη του Excel θα γίνει η αναζήτηση εύρεσης Serial Number", "Έχετε επιλέξει ίδια στήλη",
                               "[3]  Εγγραφές στο αρχείο Excel.", "[1]  Serial Numbers του ERP που ταιριάζουν.", "Καταχωρήθηκαν [1] Νέα Barcodes.")
                   End Using
                   Assert.Equal({"EOP" & t, "1"}, listed)
                   Assert.Equal("EOP" & t, Db.Scalar("SELECT p015 FROM [PEG_DB].i31 WHERE p02 = @p0", sn))
               End Sub)
    End Sub

    ''' <summary>A purchase document from a supplier's Excel file: the rows whose factory code is an ERP item are listed
    ''' with their serials and the file's purchase price, and the ERP import file groups them per item (quantity, price,
    ''' serial lines); a check before a file is chosen, or an export of an empty list, is refused.</summary>
    <Fact>
    Public Sub Parastatiko_Apo_Excel_Unitron_builds_erp_file()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim t = Tag()
                   ' The item's factory code p9001 is "F"+t, which the file's first column is
                   ' matched against. Its own price, 50, differs from the file's 80, so the listed
                   ' price proves it came from the file.
                   Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p9001, ps01, p203, timh1) VALUES (@p0, 'Akoustiko', @p1, 1, 0, 50)", "I" & t, "F" & t)
                   ' Two rows name the item with different serials. A third row has an unknown
                   ' factory code and must not be listed.
                   Dim xlsx = Workbook("unitron-" & t, {"Kwdikos", "Serial", "Timh"}, {"F" & t, "S1" & t, 80}, {"F" & t, "S2" & t, 80}, {"Agnwsto" & t, "S3" & t, 10})
                   Dim csv = Path.Combine(Path.GetTempPath(), "unitron-" & t & ".csv")
                   Dim listed As New List(Of String)
                   Using d As New Driver()
                       d.OnText("Αναζήτηση Αρχείου Excel", Sub(f) Ui.FileDialogAccept(f, xlsx))
                       d.OnText("Αποθήκευση Αρχείου", Sub(f) Ui.FileDialogAccept(f, csv))
                       ' The question whether to open the saved file is answered No, so nothing is
                       ' launched.
                       d.OnText("Θέλετε να ανοίξετε το αρχείο ?", Sub(f) f.DialogResult = DialogResult.No)
                       Ui.Forms.MainForm.BAR_BTN_Parastatiko_Apo_Xls_Unitron.PerformClick()
                       Dim form = Ui.Forms.Parastatiko_Apo_Excel_Unitron
                       Ui.Pump(300)
                       ' A check before a file is chosen, and an export of the still-empty list,
                       ' each give their message.
                       form.BTN_Check_Data.PerformClick()
                       form.BTN_Export_To_ERP_File.PerformClick()
                       form.BTN_Excel_Open.PerformClick()
                       ' Chk_Titloi marks the first row as headings so it is not matched. Columns
                       ' A, B and C are factory code, serial and purchase price.
                       form.Chk_Titloi.Checked = True
                       form.RDG_Sysxetismos.EditValue = "1"
                       form.Combo_Sthlh_Kwd_Ergostasiou.EditValue = "A"
                       form.Combo_Sthlh_SN.EditValue = "B"
                       form.Combo_Timh_Agoras_XLS.EditValue = "C"
                       form.BTN_Check_Data.PerformClick()
                       For h = 0 To form.GV_List.RowCount - 1
                           listed.Add(form.GV_List.GetRowCellValue(h, "Κωδικός").ToString() & "/" & form.GV_List.GetRowCellValue(h, "Serial Number").ToString() & "/" & Num0(form.GV_List.GetRowCellValue(h, "Τιμή Αγοράς")))
                       Next
                       form.BTN_Export_To_ERP_File.PerformClick()
                       form.Close()
                       d.Check("Δεν έχετε επιλέξει αρχείο ή φύλλο εργασίας Excel.", "Η λίστα δεν έχει εγγραφές.", "Η αναζήτηση δεδομένων ολοκληρώθηκε.", "Επιτυχής εξαγωγή δεδομένων.")
                   End Using
                   Assert.Equal({"I" & t & "/S1" & t & "/80", "I" & t & "/S2" & t & "/80"}, listed)
                   Dim content = File.ReadAllText(csv)
                   ' The ERP file has one line per item: quantity 2, price 80, and both serials
                   ' after "SN:".
                   Assert.Contains("1;I" & t & ";;2;80;;;;;;;SN: S1" & t & " S2" & t & " ;", content)
                   ' It also holds one line per serial, starting with "2;".
                   Assert.Contains("2;S1" & t & ";", content)
                   Assert.Contains("2;S2" & t & ";", content)
               End Sub)
    End Sub

#End Region

#Region "B2B"

    ''' <summary>Incoming B2B orders: an order from the B2B shows with its patient and doctor, and its detail levels show the
    ''' order line (with the ERP item) and the line's hearing-aid material, colour and vent as the settings name them, and
    ''' each of its ear moulds with the gallery picture of its type, also when the moulds' view shows only the second.</summary>
    <Fact>
    Public Sub B2B_Incomming_shows_order_with_lines_and_details()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim t = Tag()
                   Dim doc = NewId("INSERT INTO [DEM_DB].m1_doctors (epwnymo, onoma) VALUES (@p0, 'Giatros')", "Doc" & t)
                   Dim pat = NewId("INSERT INTO [DEM_DB].m1_b2b_astheneis (epwnymo, onoma, nr01_giatrou) VALUES (@p0, 'Asth', @p1)", "Pat" & t, doc)
                   Dim item = NewId("INSERT INTO [PEG_DB].i00 (pno, name) VALUES (@p0, @p1)", "P" & t, "Akoustiko " & t)
                   Dim yliko = NewId("INSERT INTO [DEM_DB].m1_akoustika_ylika (styl, name, enabled) VALUES ('RIC', @p0, 1)", "Yliko " & t)
                   ' The order is typed 'Ακουστικά' and its patient has a doctor, so the list
                   ' shows the patient and doctor names.
                   Dim order = NewId("INSERT INTO [DEM_DB].m1_b2b_paraggelies (aa_paraggelias_pelath, hm_kataxwrhshs, wra_kataxwrhshs, id_asthenh, type) VALUES (7, CURDATE(), CURTIME(), @p0, 'Ακουστικά')", pat)
                   Dim line = NewId("INSERT INTO [DEM_DB].m1_b2b_paraggelies_eggrafes (id_paraggelias, mk_eidous, perigrafh_eidous, posothta, timh, teliko_synolo) VALUES (@p0, @p1, 'Apo B2B', 2, 100, 248)", order, item)
                   ' The line's hearing-aid detail names material 'Yliko B2B' and points at the
                   ' settings material by id. The detail view shows both names.
                   Db.Exec("INSERT INTO [DEM_DB].m1_b2b_paraggelies_eggrafes_akoustika (id_paraggelias, id_eggrafhs, styl, id_ylikou, yliko) VALUES (@p0, @p1, 'RIC', @p2, 'Yliko B2B')", order, line, yliko)
                   ' One mould per width, 10 and 20. Each has its own type and gallery picture, so
                   ' a picture's width shows which mould's type it came from.
                   Dim moulds = {10, 20}.Select(Function(w)
                                                    Dim pic = NewId("INSERT INTO [DEM_DB].m0_image_gallery (name, pic) VALUES (@p0, @p1)", "Eikona " & t, Db.Jpeg(w))
                                                    Dim typos = NewId("INSERT INTO [DEM_DB].m1_akoustika_typoi (name, styl, picture) VALUES (@p0, 'Custom', @p1)", "Typos " & t, pic)
                                                    Return NewId("INSERT INTO [DEM_DB].m1_b2b_paraggelies_eggrafes_ekmageia (id_paraggelias, id_eggrafhs, id_ekmageiou, ekmageio) VALUES (@p0, @p1, @p2, 'Ekmageio B2B')", order, line, typos)
                                                End Function).ToArray()
                   Using d As New Driver()
                       Ui.Forms.MainForm.BAR_BTN_Paraggelies_B2B.PerformClick()
                       Dim view = Ui.Forms.B2B_Incomming
                       Ui.Pump(300)
                       Dim h = RowOf(view.GV_List, "Κωδ.", order.ToString())
                       Assert.True(h >= 0, d.Log)
                       view.GV_List.FocusedRowHandle = h
                       Assert.Equal({"Pat" & t & " Asth", "Doc" & t & " Giatros", "7"}, {"Όνομα Ασθενούς", "Γιατρός Ασθενούς", "Α/Α Παραγγελίας Πελάτη"}.Select(Function(c) Cell(view.GV_List, c)).ToArray())
                       ' Relation 0 of the order is its lines. Relation 0 of a line is its
                       ' hearing-aid detail, and relation 1 is its moulds.
                       view.GV_List.ExpandMasterRow(h, 0)
                       Dim lines = CType(view.GV_List.GetDetailView(h, 0), DevExpress.XtraGrid.Views.Grid.GridView)
                       Assert.Equal(1, lines.RowCount)
                       Assert.Equal({"P" & t, "Akoustiko " & t, "2"}, {"Κωδ. Είδους", "Περιγραφή Είδους (Από Αποθήκη)", "Ποσότητα"}.Select(Function(c) Num0(lines.GetRowCellValue(0, c))).ToArray())
                       lines.ExpandMasterRow(0, 0)
                       Dim details = CType(lines.GetDetailView(0, 0), DevExpress.XtraGrid.Views.Grid.GridView)
                       Assert.Equal({"Yliko B2B", "Yliko " & t}, {"Υλικό (Από Παραγγελία)", "Υλικό (Από Ρυθμίσεις)"}.Select(Function(c) details.GetRowCellValue(0, c).ToString()).ToArray())
                       lines.ExpandMasterRow(0, 1)
                       Dim ekmageia = CType(lines.GetDetailView(0, 1), DevExpress.XtraGrid.Views.Grid.GridView)
                       Assert.Equal({10, 20}, {0, 1}.Select(Function(r) CType(ekmageia.GetRowCellValue(r, "Εικόνα"), Image).Width).ToArray())
                       ' With only the second mould shown, its row still shows the 20-wide
                       ' picture, so the picture follows the mould, not the row position.
                       ekmageia.ActiveFilterString = "[Κωδ.] = " & moulds(1)
                       Assert.Equal(20, CType(ekmageia.GetRowCellValue(0, "Εικόνα"), Image).Width)
                       view.Close()
                       ' No message may appear while the order and its details are shown.
                       Assert.Empty(d.Seen)
                   End Using
               End Sub)
    End Sub

#End Region

#Region "Doctors"

    ''' <summary>A doctor added from the doctors list takes the registry details found for its tax number (asked and
    ''' confirmed) and is listed with its store; no surname, no store, no tax number, a malformed one or one
    ''' the registry lacks each gives the program's message.</summary>
    <Fact>
    Public Sub Doctors_add_with_tax_number_lookup_and_errors()
        Ui.Run(Sub()
                   Db.Connect()
                   UseTaxisServer()
                   Dim t = Tag()
                   ' The store code is the tag without its letter. The doctor form's store lookup
                   ' is later set to it.
                   Db.Exec("INSERT INTO [PEG_DB].t07 (p01, p02, tit_line1) VALUES (@p0, @p1, '')", t.Substring(1), "Katasthma " & t)
                   Using d As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       d.On(Of Doctors_Add_Edit)(Sub(f)
                                                  ' Order of refusals: no surname, no tax number,
                                                  ' "12345" as malformed, "099999999" as not in the
                                                  ' registry. Then "099990016" is found, and the
                                                  ' import question is answered Yes.
                                                  f.BTN_OK.PerformClick()
                                                  f.BTN_Check_Taxis.PerformClick()
                                                  f.TXT_AFM.Text = "12345"
                                                  f.BTN_Check_Taxis.PerformClick()
                                                  f.TXT_AFM.Text = "099999999"
                                                  f.BTN_Check_Taxis.PerformClick()
                                                  f.TXT_AFM.Text = "099990016"
                                                  f.BTN_Check_Taxis.PerformClick()
                                                  ' The name is set after the import, so the tag stays
                                                  ' in Όνομα while the surname and address come from
                                                  ' the registry.
                                                  f.TXT_Onoma.Text = t
                                                  ' This OK lacks the store and is refused. It is
                                                  ' confirmed once the store is set.
                                                  f.BTN_OK.PerformClick()
                                                  f.LUE_Katasthmata.EditValue = t.Substring(1)
                                                  f.BTN_OK.PerformClick()
                                              End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Doctors.PerformClick()
                       Dim list = Ui.Forms.Doctors_List
                       Ui.Pump(300)
                       list.BTN_Add_Record.PerformClick()
                       Dim shown = {"Α.Φ.Μ", "Επώνυμο", "Όνομα", "Τ.Κ", "Πόλη", "Κατάστημα Εξυπηρέτησης"}.Select(Function(c) Cell(list.GV_List, c)).ToArray()
                       list.Close()
                       d.Check("Συμπληρώστε Επώνυμο. Είναι υποχρεωτικό πεδίο.", "Συμπληρώστε Α.Φ.Μ. για την αναζήτηση στοιχείων στο TAXIS.",
                               "δεν αντιστοιχούν σε μορφή Α.Φ.Μ.", "Ο Α.Φ.Μ. 099999999 δεν βρέθηκε στο μητρώο.", "Θέλετε να γίνει εισαγωγή των στοιχείων ?",
                               "Συμπληρώστε κατάστημα εξυπηρέτησης. Είναι υποχρεωτικό πεδίο.")
                       ' Surname, postcode and city are the registry's answer for 099990016,
                       ' served by the local tax service.
                       Assert.Equal({"099990016", "ΠΛΑΣΜΑΤΙΚΗ ΕΤΑΙΡΕΙΑ ΔΟΚΙΜΩΝ Α.Ε.", t, "99901", "ΔΟΚΙΜΟΥΠΟΛΗ", "Katasthma " & t}, shown)
                   End Using
                   ' The address is stored in the doctor's row too, not only shown.
                   Assert.Equal("ΟΔΟΣ ΔΟΚΙΜΗΣ1", Db.Scalar("SELECT dieythinsh FROM [DEM_DB].m1_doctors WHERE onoma = @p0", t))
               End Sub)
    End Sub

    ''' <summary>A doctor's ledger, opened from the list's surname button: a charge and a credit for one of the doctor's
    ''' patients are stored and shown, and the list's balance follows; a credit without a patient is refused.
    ''' The doctors report lists the doctor's entries.</summary>
    <Fact>
    Public Sub Doctors_Economics_and_report()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim t = Tag()
                   Db.Exec("INSERT INTO [PEG_DB].t07 (p01, p02, tit_line1) VALUES (@p0, @p1, '')", t.Substring(1), "Katasthma " & t)
                   ' The doctor's store is the one created above. The patient below points at this
                   ' doctor, so it can be chosen in the doctor's ledger.
                   Dim doc = NewId("INSERT INTO [DEM_DB].m1_doctors (epwnymo, onoma, katasthma_id) VALUES (@p0, 'Giatros', @p1)", "Doc" & t, t.Substring(1))
                   Dim pat = NewId("INSERT INTO [DEM_DB].m1_b2b_astheneis (epwnymo, onoma, dieythynsh, nr01_giatrou) VALUES (@p0, 'Asth', 'Odos', @p1)", "Pat" & t, doc)
                   Dim ledger As New List(Of String), report As New List(Of String)
                   Using d As New Driver()
                       Dim stepNo = 0
                       d.On(Of Doctors_Economics_Add_Edit)(Sub(f)
                                                            stepNo += 1
                                                            ' Opening 1 saves a charge of 50. Opening 2 enters a
                                                            ' credit of 20 for one hearing aid. Its first OK
                                                            ' lacks the patient and is refused; the patient is
                                                            ' then set as four-digit text and confirmed.
                                                            f.Combo_Kin_Code.EditValue = If(stepNo = 1, "Χρέωση", "Πίστωση")
                                                            f.Spin_Poso.EditValue = If(stepNo = 1, 50D, 20D)
                                                            If stepNo = 2 Then
                                                                f.Combo_Typos.EditValue = "Ακουστικό"
                                                                f.Spin_Temaxia.EditValue = 1D
                                                                f.BTN_OK.PerformClick()
                                                                f.LUE_Asthenhs.EditValue = pat.ToString("D4")
                                                            End If
                                                            f.BTN_OK.PerformClick()
                                                        End Sub)
                       d.On(Of Doctors_Economics)(Sub(f)
                                                   ' Two Adds, one for the charge and one for the
                                                   ' credit. The refresh then lists them with the
                                                   ' patient shown on the credit.
                                                   f.BTN_Add_Record.PerformClick()
                                                   f.BTN_Add_Record.PerformClick()
                                                   f.BTN_Refresh.PerformClick()
                                                   For h = 0 To f.GV_List.RowCount - 1
                                                       ledger.Add(f.GV_List.GetRowCellValue(h, "Ασθενής / Πελάτης").ToString() & "|" & Num(f.GV_List.GetRowCellValue(h, "Χρέωση")) & "|" & Num(f.GV_List.GetRowCellValue(h, "Πίστωση")))
                                                   Next
                                               End Sub)
                       d.On(Of Doctors_Report)(Sub(f)
                                                f.BTN_Refresh.PerformClick()
                                                For h = 0 To f.GV_List.RowCount - 1
                                                    ' The report lists every doctor, so only rows with
                                                    ' this doctor's code are kept.
                                                    If f.GV_List.GetRowCellValue(h, "Κωδ. Επιστήμονα").ToString() = doc.ToString() Then report.Add(Num(f.GV_List.GetRowCellValue(h, "Χρέωση")) & "|" & Num(f.GV_List.GetRowCellValue(h, "Πίστωση")))
                                                Next
                                            End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Doctors.PerformClick()
                       Dim list = Ui.Forms.Doctors_List
                       Ui.Pump(300)
                       list.GV_List.FocusedRowHandle = RowOf(list.GV_List, "Κωδ.", doc.ToString())
                       ' The surname column's editor is a button editor. An editor instance is
                       ' created from it, and its first button is clicked to open the doctor's
                       ' ledger for the focused row.
                       Dim button = CType(list.GV_List.Columns("Επώνυμο").ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit)
                       Ui.AllControls(button.CreateEditor()).OfType(Of Button)().First(Function(b) b.Tag Is button.Buttons(0)).PerformClick()
                       list.BTN_Refresh.PerformClick()
                       ' The row is focused again after refreshing before the balance is read.
                       list.GV_List.FocusedRowHandle = RowOf(list.GV_List, "Κωδ.", doc.ToString())
                       Dim balance = CDec(Cell(list.GV_List, "Υπόλοιπο"))
                       list.BTN_Report_1.PerformClick()
                       list.Close()
                       d.Check("Δεν έχετε επιλέξει ασθενή. Είναι υποχρεωτικό πεδίο για τις Πιστώσεις.")
                       ' The balance is credit minus charge: 20 − 50 = −30.
                       Assert.Equal(-30D, balance)
                   End Using
                   ' The ledger holds a row with 0 and 0, the charge of 50 with no patient, and
                   ' the credit of 20 with "(id) surname name".
                   Assert.Equal({"|0|0", "|50|0", "(" & pat.ToString("D4") & ") Pat" & t & " Asth|0|20"}, ledger)
                   ' The report rows are sorted before comparing, so their order in the report
                   ' does not matter.
                   Assert.Equal({"0|20", "50|0"}, report.OrderBy(Function(x) x).ToArray())
               End Sub)
    End Sub

#End Region

#Region "Hearing-aid catalogue"

    Private Shared Function NewId(sql As String, ParamArray values() As Object) As Integer
        ' "SELECT LAST_INSERT_ID()" is appended to the insert in the same batch, so the id read is
        ' the one this insert generated on this connection. Only the id's Integer value is kept.
        Return CInt(Db.Scalar(sql & "; SELECT LAST_INSERT_ID();", values))
    End Function

    ''' <summary>An item group of the ERP with subgroups A (hearing aids) and M (speakers), each with its set of
    ''' technical characteristics: TA (value VA) for A, TM (value VM) for M.</summary>
    Private NotInheritable Class Katalogos
        ''' <summary>
        ''' G is the group; A and M are its subgroups; TA and TM are their characteristics; VA and
        ''' VM are the characteristics' values.
        ''' </summary>
        Public ReadOnly G, A, M, TA, TM, VA, VM As Integer
        Public ReadOnly T As String = Tag()

        Public Sub New()
            ' The group comes first, because both subgroups are inserted with p01 = G.
            G = NewId("INSERT INTO [PEG_DB].i21 (p00) VALUES (@p0)", "Omada " & T)
            A = NewId("INSERT INTO [PEG_DB].i22 (p00, p01) VALUES (@p0, @p1)", "Akoustika " & T, G)
            M = NewId("INSERT INTO [PEG_DB].i22 (p00, p01) VALUES (@p0, @p1)", "Megafwna " & T, G)
            TA = Characteristic(A, "TA", VA)
            TM = Characteristic(M, "TM", VM)
        End Sub

        ''' <summary>
        ''' Creates a characteristic set for the subgroup under group G and adds the
        ''' characteristic's code to it. The value's id comes back through value and the
        ''' characteristic's id through the return value. VA and VM are ReadOnly, so they can only
        ''' be passed ByRef here, inside the constructor.
        ''' </summary>
        Private Function Characteristic(subgroup As Integer, code As String, ByRef value As Integer) As Integer
            Dim set_ = NewId("INSERT INTO [PEG_DB].i54 (p010, p011, p02) VALUES (@p0, @p1, @p2)", G, subgroup, "STX " & code & T)
            Db.Exec("INSERT INTO [PEG_DB].i55 (p01, p02) VALUES (@p0, @p1)", set_, code & T)
            value = NewId("INSERT INTO [PEG_DB].i60 (p01, p02) VALUES (@p0, @p1)", code & T, "Timh " & code & T)
            Return NewId("INSERT INTO [PEG_DB].i53 (p01, p02) VALUES (@p0, @p1)", code & T, "Xarakthristiko " & code & T)
        End Function
    End Class

    ''' <summary>A designer field (control or bar item) of a form by its name, where forms of one kind name them alike.</summary>
    Private Shared Function Field(f As Object, name As String) As Object
        ' The member is looked up as a non-public instance property of the form, the way these
        ' designer members are reached. The result is an Object, so the calls on it elsewhere are
        ' late-bound, and a wrong name fails with a null reference.
        Return f.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
    End Function

    ''' <summary>A catalogue list as its ribbon item opens it: editing with no row shown and adding with no description
    ''' are refused with the program's messages; then name is added and edited to name & " B" (fill sets the other
    ''' fields of Add_Edit), each shown focused in the list.</summary>
    Private Shared Sub AddAndRename(Of TList As Form, TEdit As Form)(item As DevExpress.XtraBars.BarItem, name As String, fill As Action(Of TEdit))
        ' Holds the description of the focused row after the Add and after the Edit.
        Dim shown As New List(Of String)
        Using d As New Driver()
            Dim stepNo = 0
            ' Opening 1 (the first Add) presses OK on the empty form to get the "missing data"
            ' message. Opening 2 fills in the name and saves. Opening 3 (Edit) fills in name & "
            ' B".
            d.On(Of TEdit)(Sub(f)
                               stepNo += 1
                               ' Both statements belong to this one-line If, so fill also runs
                               ' before the rename, and it can set fields that depend on the mode.
                               If stepNo > 1 Then fill(f) : Field(f, "TXT_Perigrafh").Text = If(stepNo = 2, name, name & " B")
                               Field(f, "BTN_OK").PerformClick()
                           End Sub)
            d.On(Of TList)(Sub(f)
                               Dim v = Field(f, "GV_List")
                               ' The filter "[Κωδ.] < 0" hides every row, so Edit with nothing
                               ' shown is refused. The filter is then cleared.
                               v.ActiveFilterString = "[Κωδ.] < 0"
                               Field(f, "BTN_Edit_Record").PerformClick()
                               v.ActiveFilterString = ""
                               Field(f, "BTN_Add_Record").PerformClick()
                               Field(f, "BTN_Add_Record").PerformClick()
                               shown.Add(Cell(v, "Περιγραφή"))
                               Field(f, "BTN_Edit_Record").PerformClick()
                               shown.Add(Cell(v, "Περιγραφή"))
                           End Sub)
            ' Opening the list runs the list handler, which opens the editor through its buttons.
            item.PerformClick()
            d.Check("Δεν έχετε επιλέξει εγγραφή.", "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.")
        End Using
        Assert.Equal({name, name & " B"}, shown)
    End Sub

    ''' <summary>Materials, through AddAndRename: the edited material keeps its style, the user and no lock; a confirmed
    ''' delete removes it and leaves no lock either.</summary>
    <Fact>
    Public Sub Akoustika_Ylika_add_edit_and_empty_description()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim name = "Yliko " & Tag()
                   AddAndRename(Of Settings_M1_Akoustika_Ylika, Settings_M1_Akoustika_Ylika_Add_Edit)(Ui.Forms.MainForm.BAR_BTN_Settings_M1_Akoystika_Ylika, name,
                                         Sub(f)
                                             ' Fill sets the style and the enabled box on the add
                                             ' and on the edit.
                                             f.Combo_Styl.Text = "RIC"
                                             f.CHK_Enabled.Checked = True
                                         End Sub)
                   ' The row is found by the edited name. remfuser holds the connected user's
                   ' name.
                   Dim row = Db.Table("SELECT nr01, styl, enabled, remfuser FROM [DEM_DB].m1_akoustika_ylika WHERE name = @p0", name & " B").Rows(0)
                   Assert.Equal("RIC", row("styl"))
                   Assert.Equal("tester", row("remfuser"))
                   Using d As New Driver() With {.YesTo = ""}
                       d.On(Of Settings_M1_Akoustika_Ylika)(Sub(f)
                                                             ' The edited material is focused by its id and
                                                             ' deleted, with the question's answer set through
                                                             ' YesTo.
                                                             f.GV_List.FocusedRowHandle = RowOf(f.GV_List, "Κωδ.", row("nr01").ToString())
                                                             f.BTN_Remove_Record.PerformClick()
                                                         End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Settings_M1_Akoystika_Ylika.PerformClick()
                       d.Check("Η διαγραφή ολοκληρώθηκε επιτυχώς.")
                   End Using
                   Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m1_akoustika_ylika WHERE nr01 = @p0", row("nr01"))))
                   ' No lock row may remain for the table after the add, edit and delete.
                   Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_akoustika_ylika'")))
               End Sub)
    End Sub

    ''' <summary>Colours, through AddAndRename: a colour keeps its style and ARGB value, which the edit changes; a delete
    ''' answered No at the second question keeps it and leaves no lock; renaming the no-filter entry is refused.</summary>
    <Fact>
    Public Sub Akoustika_Colors_add_edit_and_empty_description()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim name = "Xrwma " & Tag()
                   AddAndRename(Of Settings_M1_Akoustika_Colors, Settings_M1_Akoustika_Colors_Add_Edit)(Ui.Forms.MainForm.BAR_BTN_Settings_M1_Akoustika_Colors, name,
                                         Sub(f)
                                             f.Combo_Styl.Text = "BTE"
                                             ' Do_Edit tells the add from the edit. Red on the add
                                             ' and Blue on the edit mean a stored Blue proves the
                                             ' edit was saved.
                                             f.CPE_Xrwma.Color = If(f.Do_Edit, Color.Blue, Color.Red)
                                         End Sub)
                   Dim row = Db.Table("SELECT nr01, styl, xrwma FROM [DEM_DB].m1_akoustika_colors WHERE name = @p0", name & " B").Rows(0)
                   Assert.Equal("BTE", row("styl"))
                   ' The colour is stored as its ARGB integer.
                   Assert.Equal(Color.Blue.ToArgb(), CInt(row("xrwma")))
                   ' Only the first delete question is answered Yes. The second is answered No, so
                   ' the colour stays.
                   Using d As New Driver("Xwris " & name) With {.YesTo = "Θέλετε να διαγράψετε τα στοιχεία του χρώματος"}
                       d.On(Of Settings_M1_Akoustika_Colors)(Sub(f)
                                                              f.GV_List.FocusedRowHandle = RowOf(f.GV_List, "Κωδ.", row("nr01").ToString())
                                                              f.BTN_Remove_Record.PerformClick()
                                                              f.LUE_Row_Filter.EditValue = "-1"
                                                              f.BTN_Rename_Filter.PerformClick()
                                                          End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Settings_M1_Akoustika_Colors.PerformClick()
                       d.Check("Η κίνηση είνα οριστική", "Δεν έχετε επιλέξει φίλτρο.")
                   End Using
                   ' The colour still exists, and no lock row remains for it after the refused
                   ' delete.
                   Assert.Equal(1L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m1_akoustika_colors WHERE nr01 = @p0", row("nr01"))))
                   Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_akoustika_colors' AND Rec_Num = @p0", row("nr01"))))
               End Sub)
    End Sub

    ''' <summary>Vents, through AddAndRename: the edited vent stays enabled.</summary>
    <Fact>
    Public Sub Akoustika_Vent_add_edit_and_errors()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim name = "Vent " & Tag()
                   ' Fill only ticks the enabled box. The edited vent must be stored enabled.
                   AddAndRename(Of Settings_M1_Akoustika_Vent, Settings_M1_Akoustika_Vent_Add_Edit)(Ui.Forms.MainForm.BAR_BTN_Settings_M1_Kat_Vent, name, Sub(f) f.CHK_Enabled.Checked = True)
                   Assert.True(CBool(Db.Scalar("SELECT enabled FROM [DEM_DB].m1_akoustika_vent WHERE name = @p0", name & " B")))
               End Sub)
    End Sub

    ''' <summary>Hearing-aid types: a type that charges an ERP item stores the item's id and code and the discount;
    ''' charging without an item, or leaving out the description, is refused. The new type gets the focus, also when
    ''' the list shows it first; renaming the no-filter entry is refused.</summary>
    <Fact>
    Public Sub Akoustika_Typoi_add_with_charged_item_and_errors()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim t = Tag(), name = "Typos " & t
                   Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name) VALUES (@p0, @p1)", "P" & t, "Eidos " & t)
                   ' The item's generated id is read back by its code, because the type stores
                   ' both the id and the code.
                   Dim itemId = CInt(Db.Scalar("SELECT nr01 FROM [PEG_DB].i00 WHERE pno = @p0", "P" & t))
                   ' An older type that the list shows with the focus before the new type is
                   ' added.
                   Db.Exec("INSERT INTO [DEM_DB].m1_akoustika_typoi (name, styl, picture) VALUES (@p0, 'BTE', -1)", "Palios " & name)
                   Dim shown As String = "", focused As String = ""
                   Using d As New Driver("Xwris " & name)
                       Dim stepNo = 0
                       d.On(Of Settings_M1_Akoustika_Typoi_Add_Edit)(Sub(f)
                                                                      stepNo += 1
                                                                      ' Opening 1 only presses OK on the empty form.
                                                                      ' Opening 2 first ticks "charge an item" without an
                                                                      ' item and is refused, then sets the item and a
                                                                      ' discount of 15 and saves.
                                                                      If stepNo = 1 Then f.BTN_OK.PerformClick() : Return
                                                                      f.Combo_Styl.Text = "Custom"
                                                                      f.TXT_Perigrafh.Text = name
                                                                      f.CHK_Xrewsh_Eidous.Checked = True
                                                                      f.BTN_OK.PerformClick()
                                                                      f.GLUE_Eidh_Apothikhs.EditValue = itemId
                                                                      f.SPIN_Ekptwsh.EditValue = 15D
                                                                      f.BTN_OK.PerformClick()
                                                                  End Sub)
                       d.On(Of Settings_M1_Akoustika_Typoi)(Sub(f)
                                                             f.BTN_Add_Record.PerformClick()
                                                             ' Two clicks on the code header sort it newest first, so the new type comes first, above
                                                             ' the older type that has the focus.
                                                             Dim dgv = Ui.AllControls(f.Grid_List).OfType(Of DataGridView)().First()
                                                             ' Each grid column of the DataGridView carries its
                                                             ' GridColumn in Tag. The header to click is the one
                                                             ' whose field is "Κωδ.".
                                                             Dim col = dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) DirectCast(c.Tag, DevExpress.XtraGrid.Columns.GridColumn).FieldName = "Κωδ.").Index
                                                             For i = 1 To 2
                                                                 ' OnColumnHeaderMouseClick is protected and is
                                                                 ' called with row index -1 for the header.
                                                                 GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellMouseEventArgs(col, -1, 3, 3, New MouseEventArgs(MouseButtons.Left, 1, 3, 3, 0))})
                                                             Next
                                                             ' The older type is focused, so the check below
                                                             ' shows the new type takes the focus even though it
                                                             ' does not already have it.
                                                             f.GV_List.FocusedRowHandle = RowOf(f.GV_List, "Περιγραφή", "Palios " & name)
                                                             f.BTN_Add_Record.PerformClick()
                                                             focused = Cell(f.GV_List, "Περιγραφή")
                                                             f.BTN_Refresh.PerformClick()
                                                             Dim h = RowOf(f.GV_List, "Περιγραφή", name)
                                                             ' The list shows the charged item's description as
                                                             ' well as its code and id.
                                                             shown = If(f.GV_List.GetRowCellValue(h, "Περιγραφή Είδους Τιμολόγησης"), "").ToString()
                                                             f.LUE_Row_Filter.EditValue = "-1"
                                                             f.BTN_Rename_Filter.PerformClick()
                                                         End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Settings_M1_Kat_Typoi.PerformClick()
                       d.Check("Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "δεν έχετε επιλέξει είδος προς χρέωση.", "Δεν έχετε επιλέξει φίλτρο.")
                   End Using
                   Assert.Equal("Eidos " & t, shown)
                   Assert.Equal(name, focused)
                   Dim row = Db.Table("SELECT styl, mk_eidous_erp, kwd_eidous_erp, ekptwsh, xrewsh_eidous_erp FROM [DEM_DB].m1_akoustika_typoi WHERE name = @p0", name).Rows(0)
                   Assert.Equal("Custom", row("styl"))
                   Assert.Equal(itemId, CInt(row("mk_eidous_erp")))
                   Assert.Equal("P" & t, row("kwd_eidous_erp"))
                   Assert.Equal(15D, CDec(row("ekptwsh")))
               End Sub)
    End Sub

    ''' <summary>General B2B settings: the hearing-aid subgroups (with their group) and the RIC characteristic with
    ''' its values are stored in rows 1 and 2; subgroups of two groups, no subgroup, or a characteristic
    ''' without values are refused.</summary>
    <Fact>
    Public Sub B2B_Settings_store_subgroups_and_characteristic()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim k As New Katalogos()
                   ' A subgroup under a group id 100000 above G, so choosing it with A mixes two
                   ' groups.
                   Dim other = NewId("INSERT INTO [PEG_DB].i22 (p00, p01) VALUES (@p0, @p1)", "Allh " & k.T, k.G + 100000)
                   Using d As New Driver()
                       d.On(Of Settings_M1_B2B_Settings)(Sub(f)
                                                          ' An empty subgroup choice is refused first. A and
                                                          ' the other group's subgroup are refused next. A
                                                          ' characteristic without values is refused last;
                                                          ' then the values are added and saved.
                                                          f.CHK_COMBO_Ypoomades_Akoustikwn.SetEditValue("")
                                                          f.BTN_OK.PerformClick()
                                                          f.CHK_COMBO_Ypoomades_Akoustikwn.SetEditValue(k.A & ", " & other)
                                                          f.BTN_OK.PerformClick()
                                                          f.CHK_COMBO_Ypoomades_Akoustikwn.SetEditValue(k.A.ToString())
                                                          f.LUE_STX_RIC.EditValue = k.TA
                                                          f.BTN_OK.PerformClick()
                                                          f.CHK_COMBO_RIC_Times.SetEditValue(k.VA.ToString())
                                                          f.BTN_OK.PerformClick()
                                                      End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Settings_B2B_Genikes_Rythmiseis.PerformClick()
                       d.Check("Δεν έχετε ορίσει τις υποομάδες ειδών που δηλώνουν [Ακουστικά].", "πρέπει να ανήκουν στην ίδια ομάδα ειδών.",
                               "Έχετε ορίσει Τεχνικό Χαρακτηριστικό χωρίς να ορίσετε Τιμές.")
                   End Using
                   ' Row 1 holds the subgroups and their group. Row 2 holds the characteristic and
                   ' its values.
                   Dim rows = Db.Table("SELECT nr01, id1, id2 FROM [DEM_DB].m1_b2b_settings WHERE nr01 IN (1, 2) ORDER BY nr01").Rows
                   Assert.Equal(k.A.ToString(), rows(0)("id1"))
                   Assert.Equal(k.G.ToString(), rows(0)("id2"))
                   Assert.Equal(k.TA.ToString(), rows(1)("id1"))
                   Assert.Equal(k.VA.ToString(), rows(1)("id2"))
               End Sub)
    End Sub

    ''' <summary>Parts of a hearing-aid type (RIC Open speakers), opened from the types list: a part combination added
    ''' through Add_Edit shows the RIC characteristic of the B2B settings and the chosen speaker subgroup; one
    ''' without a part subgroup is refused. The compatible-shells editor stores its subgroup, characteristic,
    ''' values and discount in B2B settings row 16.</summary>
    <Fact>
    Public Sub Akoustika_Typoi_Parts_add_and_shell_parts()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim k As New Katalogos()
                   ' Settings rows 1 and 2 are set directly to this catalogue, so the parts editor
                   ' shows TA and VA.
                   Db.Exec("UPDATE [DEM_DB].m1_b2b_settings SET id1 = @p0, id2 = @p1 WHERE nr01 = 1", k.A.ToString(), k.G.ToString())
                   Db.Exec("UPDATE [DEM_DB].m1_b2b_settings SET id1 = @p0, id2 = @p1 WHERE nr01 = 2", k.TA.ToString(), k.VA.ToString())
                   ' Counted first, so the assertion checks that exactly one part was added across
                   ' the refused and the saved attempt.
                   Dim before = CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m1_akoustika_typoi_parts"))
                   Dim shown As New List(Of String)
                   Using d As New Driver()
                       Dim stepNo = 0
                       d.On(Of Settings_M1_Akoustika_Typoi_Parts_Add_Edit)(Sub(f)
                                                                            stepNo += 1
                                                                            ' Each opening records the characteristic and values
                                                                            ' it starts with. Both must be TA/VA from settings
                                                                            ' row 2.
                                                                            shown.Add(If(f.GLUE_Akoustika_STX1.EditValue, "").ToString() & "/" & If(f.CHK_COMBO_Akoustika_STX1_Times.EditValue, "").ToString())
                                                                            f.BTN_OK.PerformClick()
                                                                            ' On opening 1, the first OK has no part subgroup
                                                                            ' and is refused, and the handler stops. Opening 2
                                                                            ' sets subgroup M and a workshop discount of 10
                                                                            ' before saving.
                                                                            If stepNo = 1 Then Return
                                                                            f.GLUE_Ypoomades_Megafwnwn.EditValue = k.M
                                                                            f.Spin_Ekptwsh_Ergasthrio.EditValue = 10D
                                                                            f.BTN_OK.PerformClick()
                                                                        End Sub)
                       d.On(Of Settings_M1_Ekmageia_Parts_Edit)(Sub(f)
                                                                 ' Fills the compatible-shells editor with M, TM, VM
                                                                 ' and a discount of 5, which go to settings row 16.
                                                                 f.GLUE_Ypoomades_Megafwnwn.EditValue = k.M
                                                                 f.CHK_Megafwna_STX1.Checked = True
                                                                 f.GLUE_Megafwna_STX1.EditValue = k.TM
                                                                 f.CHK_COMBO_Megafwna_STX1_Times.SetEditValue(k.VM.ToString())
                                                                 f.Spin_Ekptwsh.EditValue = 5D
                                                                 f.BTN_OK.PerformClick()
                                                             End Sub)
                       d.On(Of Settings_M1_Akoustika_Typoi_Parts)(Sub(f)
                                                                   f.BTN_Add_Record.PerformClick()
                                                                   f.BTN_Add_Record.PerformClick()
                                                                   ' The list shows the characteristic and value names,
                                                                   ' the subgroup name, and the discount 10 as
                                                                   ' 0.100000.
                                                                   For Each c In {"[Ακουστικό] Τεχν. Χαρ. 1", "[Ακουστικό] Τιμές Τεχν. Χαρ. 1", "[Part] Υποομάδα Ειδών", "Έκπτωση Εργαστηρίου"}
                                                                       shown.Add(Cell(f.GV_List, c))
                                                                   Next
                                                                   f.BTN_Ekmageia_Parts.PerformClick()
                                                               End Sub)
                       d.On(Of Settings_M1_Akoustika_Typoi)(Sub(f) f.BTN_Parts_RIC_Open_Megafwna.PerformClick())
                       Ui.Forms.MainForm.BAR_BTN_Settings_M1_Kat_Typoi.PerformClick()
                       d.Check("[Προσδιορισμός Part] Δεν έχετε ορίσει υποομάδα Part.")
                   End Using
                   ' Commas are replaced by points, so decimals compare the same in any culture.
                   Assert.Equal({k.TA & "/" & k.VA, k.TA & "/" & k.VA, "Xarakthristiko TA" & k.T, "Timh TA" & k.T, "Megafwna " & k.T, "0.100000"}, shown.Select(Function(x) x.Replace(",", ".")).ToArray())
                   Dim part = Db.Table("SELECT type, part_name, part_ypoomada, akoustika_stx2 FROM [DEM_DB].m1_akoustika_typoi_parts ORDER BY nr01 DESC LIMIT 1").Rows(0)
                   Assert.Equal(before + 1, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m1_akoustika_typoi_parts")))
                   ' The new part is the last row. Its type, part name and subgroup M are stored,
                   ' and the second characteristic is left at -1.
                   Assert.Equal({"RIC Open", "Μεγάφωνα", k.M.ToString(), "-1"}, part.ItemArray.Select(Function(x) x.ToString()).ToArray())
                   Dim shell = Db.Table("SELECT id1, id2, id3, id4, id6 FROM [DEM_DB].m1_b2b_settings WHERE nr01 = 16").Rows(0)
                   ' Row 16 holds M, TM, VM, -1 and the discount as "5.00".
                   Assert.Equal({k.M.ToString(), k.TM.ToString(), k.VM.ToString(), "-1", "5.00"}, shell.ItemArray.Select(Function(x) x.ToString().Replace(",", ".")).ToArray())
               End Sub)
    End Sub

    ''' <summary>B2B availability: the chosen warehouses and least stock are stored in row 1; no warehouse is refused.</summary>
    <Fact>
    Public Sub B2B_Diathesimothta_stores_warehouses()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim t = Tag()
                   ' Two warehouses inserted in one statement, with codes "A"+t and "B"+t.
                   Db.Exec("INSERT INTO [PEG_DB].i16 (p00, p01) VALUES (@p0, @p1), (@p2, @p3)", "A" & t, "Apothikh A " & t, "B" & t, "Apothikh B " & t)
                   Using d As New Driver()
                       d.On(Of Settings_M0_B2B_Diathesimothta)(Sub(f)
                                                                ' An empty choice is refused. The two warehouses
                                                                ' with a least stock of 2 are then saved.
                                                                f.CHK_COMBO_Apothikes.SetEditValue("")
                                                                f.BTN_OK.PerformClick()
                                                                f.CHK_COMBO_Apothikes.SetEditValue("A" & t & ", B" & t)
                                                                f.SPIN_Elaxisto_Ypoloipo.EditValue = 2D
                                                                f.BTN_OK.PerformClick()
                                                            End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Settings_B2B_Diathesimothta.PerformClick()
                       d.Check("Δεν έχετε ορίσει καμία αποθήκη.")
                   End Using
                   Dim row = Db.Table("SELECT apothikes, elaxisto_ypoloipo FROM [DEM_DB].m0_b2b_diathesimothta WHERE nr01 = 1").Rows(0)
                   ' The warehouses are stored as one text, joined by ", ".
                   Assert.Equal("A" & t & ", B" & t, row("apothikes"))
                   Assert.Equal(2D, CDec(row("elaxisto_ypoloipo")))
               End Sub)
    End Sub

    ''' <summary>B2B help files: a help document added with its text is listed; editing loads the stored document back
    ''' and renames it; an empty description is refused; updating the no-filter entry is refused; a confirmed deletion
    ''' removes it.</summary>
    <Fact>
    Public Sub B2B_HelpFiles_add_edit_remove()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim name = "Help " & Tag()
                   Dim loadedText As String = ""
                   Using d As New Driver()
                       Dim stepNo = 0
                       d.On(Of Settings_M1_HelpFiles_Add_Edit)(Sub(f)
                                                                stepNo += 1
                                                                ' Opening 1 (first Add) is refused for lacking a
                                                                ' description. Opening 2 saves the name and text.
                                                                ' Opening 3 (Edit) reads the stored text before
                                                                ' renaming.
                                                                If stepNo = 1 Then f.BTN_OK.PerformClick() : Return
                                                                If stepNo = 3 Then loadedText = f.RichEditControl1.Text
                                                                f.TXT_Perigrafh.Text = If(stepNo = 2, name, name & " B")
                                                                If stepNo = 2 Then f.RichEditControl1.Text = "Odhgies B2B " & name
                                                                f.BTN_OK.PerformClick()
                                                            End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Settings_B2B_HelpFiles.PerformClick()
                       Dim list = Ui.Forms.Settings_M1_B2B_HelpFiles
                       Ui.Pump(300)
                       list.BTN_Add_Record.PerformClick()
                       list.BTN_Add_Record.PerformClick()
                       Assert.Equal(name, Cell(list.GV_List, "Περιγραφή"))
                       ' The help file's id is read from the focused row after the save and is
                       ' used to check the rename and the delete.
                       Dim id = CInt(Cell(list.GV_List, "Κωδ."))
                       list.BTN_Edit_Record.PerformClick()
                       Assert.Equal(name & " B", Cell(list.GV_List, "Περιγραφή"))
                       Assert.Equal(name & " B", Db.Scalar("SELECT perigrafh FROM [DEM_DB].m1_b2b_helpfiles WHERE nr01 = @p0", id))
                       list.LUE_Row_Filter.EditValue = "-1"
                       list.BTN_Update_Filter.PerformClick()
                       ' MessageAnswer is set to Yes only here, just before Remove, so its
                       ' question is confirmed.
                       d.MessageAnswer = DialogResult.Yes
                       list.BTN_Remove_Record.PerformClick()
                       list.Close()
                       d.Check("Δεν έχετε συμπληρώσει την περιγραφή.", "Δεν έχετε επιλέξει φίλτρο.")
                       Assert.Contains("Odhgies B2B " & name, loadedText)
                       ' No row with the id remains after the confirmed delete.
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m1_b2b_helpfiles WHERE nr01 = @p0", id)))
                   End Using
               End Sub)
    End Sub

#End Region

End Class
