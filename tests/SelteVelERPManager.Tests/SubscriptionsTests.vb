Imports DevExpress.XtraEditors

''' <summary>Customer subscriptions, renewals, renewal notices, automation settings and the services catalogue.</summary>
Public Class SubscriptionsTests

    ''' <summary>
    ''' Shared login for every test that needs all rights; the defaults and rights tests connect
    ''' under names of their own, so deleting their settings or rights rows leaves this user's rows
    ''' alone.
    ''' </summary>
    Private Const User As String = "jobs17_user"

    ''' <summary>Gives the user the enabled m0_users_access rows that Settings_Users_Add_Edit writes for checked rights.</summary>
    Private Shared Sub Grant(user As String, kathgoria As String, ParamArray perigrafes() As String)
        ' Each description becomes one enabled row, so a right is granted by the pair of category
        ' and description, not by a setting id known in advance.
        For Each p In perigrafes
            ' Looks up the setting id from category and description, so the test does not depend
            ' on the numbering of the settings table.
            Dim id = Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_users_access_settings WHERE kathgoria = @p0 AND perigrafh = @p1", kathgoria, p)
            ' Deleting before inserting keeps a single row per user and setting, so granting the
            ' same right again in this test or a later run adds no duplicate.
            Db.Exec("DELETE FROM [DEM_DB].m0_users_access WHERE user_id = @p0 AND setting_id = @p1", user, id)
            Db.Exec("INSERT INTO [DEM_DB].m0_users_access (user_id, setting_id, enabled) VALUES (@p0, @p1, '1')", user, id)
        Next
    End Sub

    ''' <summary>Every right of both subscription categories, as ticking them all in the user editor stores them.</summary>
    Private Shared Sub GrantAll()
        ' Takes every setting whose module is 'E' and grants it through Grant, so a right added to
        ' that module later is granted as well.
        For Each r As DataRow In Db.Table("SELECT kathgoria, perigrafh FROM [DEM_DB].m0_users_access_settings WHERE module = 'E'").Rows
            ' Both columns are read as strings because Grant matches them as text parameters.
            Grant(User, r(0).ToString, r(1).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Returns the key generated by the insert, which lets the tests build rows that point at each
    ''' other without reading them back.
    ''' </summary>
    Private Shared Function Insert(sql As String, ParamArray values() As Object) As Integer
        ' Appending the MySQL LAST_INSERT_ID select to the same SQL text runs it right after the
        ' insert, so it returns that insert's generated key; CInt fails loudly if nothing was
        ' inserted.
        Return CInt(Db.Scalar(sql & "; SELECT LAST_INSERT_ID()", values))
    End Function

    ''' <summary>An ERP item (VAT class 1 = 24%) with its purchase and sale prices; returns its nr01 and code.</summary>
    Private Shared Function NewItem(buy As Decimal, sell As Decimal, ByRef code As String) As Integer
        ' Eight hex characters of a new Guid make the code unique on each call, so names built
        ' from it ("Είδος ", "Πελάτης ", "Υπηρεσία " plus the code) match one row when looked up
        ' later.
        code = "S" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Inserts the VAT class row only when none with p01 = '1' exists, so any number of calls
        ' leave one such row.
        Db.Exec("INSERT INTO [PEG_DB].i13 (p01, p03) SELECT '1', 24 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM [PEG_DB].i13 WHERE p01 = '1')")
        ' Written with the same guard as the VAT row: the row is added once and later calls leave
        ' it as it is.
        Db.Exec("INSERT INTO [PEG_DB].a27 (p1, p2, p3) SELECT '1', '1', '1' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM [PEG_DB].a27 WHERE p1 = '1' AND p2 = '1')")
        ' @p2 (buy) goes into timh1 and p610 and @p3 (sell) into timh2 to timh4. fpa 1 points at
        ' the VAT class ensured above, so a sale of 30.00 carries 7.20 of VAT.
        Return Insert("INSERT INTO [PEG_DB].i00 (pno, name, timh1, timh2, timh3, timh4, p610, fpa, p9908, p203) VALUES (@p0, @p1, @p2, @p3, @p3, @p3, @p2, 1, '1', 0)", code, "Είδος " & code, buy, sell)
    End Function

    ''' <summary>A customer, an ERP item and an enabled yearly service selling it.</summary>
    Private Shared Function NewService(buy As Decimal, sell As Decimal, ByRef customer As Integer, ByRef item As Integer) As Integer
        ' NewItem fills code through ByRef, so the customer and service below can reuse the item's
        ' unique code in their names.
        Dim code As String = Nothing
        ' item goes back to the caller, so renewal tests can compare the order line's item code
        ' with this item's pno.
        item = NewItem(buy, sell, code)
        ' Each service gets a customer of its own, so queries of the order tables by customer see
        ' only this test's orders.
        customer = Insert("INSERT INTO [PEG_DB].a01 (p19, p0400, p45) VALUES (@p0, 0, '1')", "Πελάτης " & code)
        ' Period 1 of 'Έτη' makes a yearly service, and katakermatismos_enabled 0 sells it without
        ' a cost split. Split tests change these columns afterwards.
        Return Insert("INSERT INTO [DEM_DB].m0_syndromes_yphresies (perigrafh, enabled, nr01_i00, periodos_pos, periodos_type, katakermatismos_enabled, nr01_eidous_katakermatismou) VALUES (@p0, 1, @p1, 1, 'Έτη', 0, 0)", "Υπηρεσία " & code, item)
    End Function

    ''' <summary>
    ''' Answers message boxes as a user who agrees (Yes to questions but not to opening an exported file, OK otherwise)
    ''' and hands each other dialog once to drive, which fills it and presses its button; a dialog still open when drive
    ''' is done is cancelled.
    ''' </summary>
    Private Shared Function Watch(Optional drive As Action(Of Form) = Nothing) As Driver
        ' Any dialog that the set rules do not answer is passed to drive; the tests use that
        ' callback to fill and confirm the program's forms.
        Dim w As New Driver() With {.YesTo = "", .Other = drive}
        ' The question about opening an exported file is answered No, so the export test leaves
        ' the written file alone and can open it itself.
        w.OnText("ανοίξετε το αρχείο", Sub(f) f.DialogResult = DialogResult.No)
        Return w
    End Function

    ''' <summary>The ERP lookups an order takes (document type 1701, payment, an active order state, movement reasons and
    ''' places, vehicle, store 17 with warehouse 1701); fixed codes, written once.</summary>
    Private Shared Sub OrderLookups()
        ' INSERT IGNORE with fixed keys makes each statement a no-op once the row exists, so every
        ' test may call this. The 1701 keys are the codes OrderDefaults stores and the defaults
        ' test picks.
        Db.Exec("INSERT IGNORE INTO [PEG_DB].a10 (nr01, p00, p01, p02, p02_1, ptax) VALUES (1701, 'ΠΣ', '1701', 'Παραγγελία Συνδρομής', '', 1)")
        Db.Exec("INSERT IGNORE INTO [PEG_DB].a14 (nr01, p01) VALUES (1701, 'Μετρητά')")
        Db.Exec("INSERT IGNORE INTO [PEG_DB].a33 (nr01, p02, p101, p03, p05, p05_1) VALUES (1701, 'Ανοικτή', '255', 0, 0, 0)")
        ' Two rows at once: 1701 is the movement reason, and 1702 is the place used for both apo
        ' and pros in the order defaults.
        Db.Exec("INSERT IGNORE INTO [PEG_DB].erpa13 (nr01, p01, p101, p103) VALUES (1701, 'Πώληση', 1, 1), (1702, 'Έδρα', 0, 1)")
        Db.Exec("INSERT IGNORE INTO [PEG_DB].a20 (nr01, p01, p02) VALUES (1701, 'Ταχυμεταφορά', '')")
        ' Store '17' is what the defaults give as katasthma; the warehouse on the next line points
        ' back to it through t07p01 = '17'.
        Db.Exec("INSERT IGNORE INTO [PEG_DB].t07 (nr01, p01, p02, tit_line1, tit_line2) VALUES (1701, '17', 'Κατάστημα 17', '', '')")
        ' Warehouse 1701 belongs to store 17, matching the store and warehouse pair the defaults
        ' store.
        Db.Exec("INSERT IGNORE INTO [PEG_DB].i16 (nr01, p00, p01, t07p01) VALUES (1701, '1701', 'Αποθήκη 1701', '17')")
    End Sub

    ''' <summary>The order defaults row of a user, as Syndromes_Ananewsh_Paraggelies_Defaults stores it.</summary>
    Private Shared Sub OrderDefaults(user As String)
        ' The lookups must exist first, because the defaults row holds their codes and the renewal
        ' order is built from them.
        OrderLookups()
        ' Removing the user's earlier row keeps one defaults row per user, so the program finds
        ' only the one written next.
        Db.Exec("DELETE FROM [DEM_DB].m0_syndromes_paraggelies_settings WHERE peg_user = @p0", user)
        ' Both the order document and the credit document are set to '1701'. The credit test then
        ' changes parastatiko_pistwshs to '1702' after this call.
        Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_paraggelies_settings (peg_user, parastatiko, parastatiko_pistwshs, times_me_fpa, tropos_eisprakshs, katastash, skopos_diakinhshs, apo, pros, oxhma, katasthma, apothikh, shmeiwseis) VALUES (@p0, '1701', '1701', 0, '1701', '1701', '1701', '1702', '1702', '1701', '17', '1701', 'συνδρομή')", user)
    End Sub

    ''' <summary>
    ''' Opens the subscriptions list the way a user does and returns the form instance that the main
    ''' form opened, not a new one.
    ''' </summary>
    Private Shared Function OpenSyndromes() As Syndromes
        ' Clicking the ribbon item also runs the program's access check, which the rights test
        ' relies on to get its refusal.
        Ui.Forms.MainForm.BAR_BTN_Syndromhtikes_Yphresies.PerformClick()
        ' Lets the opening form finish loading before its instance is read on the next line.
        Ui.Pump(800)
        Return Ui.Forms.Syndromes
    End Function

    ''' <summary>
    ''' Moves the grid's focus to the row whose shown text in column equals id. The edit, delete and
    ''' renewal buttons act on the focused row of the focused view.
    ''' </summary>
    Private Shared Sub Focus(view As DevExpress.XtraGrid.Views.Grid.GridView, id As Integer, Optional column As String = "Κωδ.")
        ' Searches from row handle 0 for a match of the shown text, so id must appear in that
        ' column as plain digits.
        Dim h = view.LocateByDisplayText(0, view.Columns(column), id.ToString)
        ' A negative handle means the row is not in the grid; failing here names the missing id
        ' instead of letting a button act on whatever row has the focus.
        Assert.True(h >= 0, "row " & id & " not in the grid")
        view.FocusedRowHandle = h
    End Sub

    ''' <summary>
    ''' Subscriptions: the list opens from the ribbon; Add stores the customer, service and the item's prices; Edit
    ''' stores the changed comment; Delete removes the subscription. Empty input gives the program's message.
    ''' </summary>
    <Fact>
    Public Sub Subscription_add_edit_delete()
        ' The whole test runs inside one callback, so every form and dialog below opens and closes
        ' within it.
        Ui.Run(Sub()
                   Db.Connect(User)
                   ' All rights are granted, so none of the buttons below is refused.
                   GrantAll()
                   Dim customer, item As Integer
                   ' Prices 10 and 20 come from the item; the query further down requires exactly
                   ' these values to prove that Add copied them.
                   Dim service = NewService(10D, 20D, customer, item)
                   Dim f = OpenSyndromes()
                   ' The first OK is pressed with nothing chosen, which raises the missing-fields
                   ' message. The dialog stays open, so the same callback then picks the customer
                   ' and service and confirms again.
                   Using w = Watch(Sub(d)
                                       Dim ae = DirectCast(d, Syndromes_Add_Edit)
                                       ae.BTN_OK.PerformClick()
                                       ae.LUE_Pelaths.EditValue = customer
                                       ae.LUE_Yphresies.EditValue = service
                                       ae.BTN_OK.PerformClick()
                                   End Sub)
                       f.BTN_Syndromh_add.PerformClick()
                       ' Asserts the message of the empty first OK; w.Log goes with it so a
                       ' failure shows what dialogs were seen.
                       Assert.True(w.SawText("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία"), w.Log)
                   End Using
                   ' Add gives no key back, so the newest row for this customer and service with
                   ' prices 10/20 and energh 1 is taken. If Add stored nothing, MAX gives NULL and
                   ' CInt fails.
                   Dim id = CInt(Db.Scalar("SELECT MAX(nr01) FROM [DEM_DB].m0_syndromes WHERE nr01_pelath = @p0 AND nr01_yphresias = @p1 AND timh_agoras = 10 AND timh_pwlhshs = 20 AND energh = 1", customer, service))
                   ' The new subscription must be focused before Edit and Delete can act on it.
                   Focus(f.GV_List, id)
                   ' Checks that with a row focused both buttons are available, before they are
                   ' pressed below.
                   Assert.True(f.BTN_Syndromh_Edit.Enabled AndAlso f.BTN_Syndromh_Delete.Enabled)

                   Using w = Watch(Sub(d)
                                       Dim ae = DirectCast(d, Syndromes_Add_Edit)
                                       ' The comment carries the subscription id, so the stored
                                       ' value can only come from this edit.
                                       ae.Memo_Sxolia.Text = "σχόλιο " & id
                                       ae.BTN_OK.PerformClick()
                                   End Sub)
                       f.BTN_Syndromh_Edit.PerformClick()
                       ' Edit must finish without the program's error message; the stored value is
                       ' checked after the dialog has closed.
                       Assert.False(w.SawText("Σφάλμα:"), w.Log)
                   End Using
                   Assert.Equal("σχόλιο " & id, Db.Scalar("SELECT sxolia FROM [DEM_DB].m0_syndromes WHERE nr01 = @p0", id))

                   Using w = Watch()
                       ' Focuses the row again so Delete acts on this subscription whatever row
                       ' the grid focuses after the edit.
                       Focus(f.GV_List, id)
                       f.BTN_Syndromh_Delete.PerformClick()
                       ' Delete runs with the default answers, so its confirmation is accepted and
                       ' the success message follows.
                       Assert.True(w.SawText("Η διαγραφή ολοκληρώθηκε επιτυχώς."), w.Log)
                   End Using
                   ' COUNT returns a 64-bit value, so 0L is compared after converting, not a plain
                   ' 0.
                   Assert.Equal(0L, Convert.ToInt64(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_syndromes WHERE nr01 = @p0", id)))
                   ' Closing the list ends the test with no form left open for the next one.
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Renewal order defaults: the first OK inserts the user's row with the chosen codes, a second opening shows them
    ''' and OK updates the row; leaving a lookup empty gives the program's message.
    ''' </summary>
    <Fact>
    Public Sub Order_defaults_insert_then_update()
        Ui.Run(Sub()
                   ' A user of its own, so deleting and recreating its defaults row cannot disturb
                   ' the row the renewal tests write for User.
                   Const U As String = "jobs17_defaults"
                   Db.Connect(U)
                   ' Only the form access right is granted; this test shows it is enough to open
                   ' and save the order defaults.
                   Grant(U, "Συνδρομητικές Υπηρεσίες", "Πρόσβαση στη Φόρμα")
                   ' The lookups must exist so the codes chosen below are accepted and can be
                   ' shown again on the second opening.
                   OrderLookups()
                   ' Starting without a row forces the first OK to insert, and the second opening
                   ' to update.
                   Db.Exec("DELETE FROM [DEM_DB].m0_syndromes_paraggelies_settings WHERE peg_user = @p0", U)
                   Dim f = OpenSyndromes()
                   ' The first OK with every lookup empty gives the message asserted after the
                   ' click. The callback then fills every field and confirms again.
                   Using w = Watch(Sub(d)
                                       Dim o = DirectCast(d, Syndromes_Ananewsh_Paraggelies_Defaults)
                                       o.BTN_OK.PerformClick()
                                       o.LUE_Parastatiko.EditValue = "1701"
                                       o.LUE_Parastatiko_Pistwshs.EditValue = "1701"
                                       o.LUE_Tropos_Eisprakshs.EditValue = 1701
                                       o.LUE_Katastash.EditValue = 1701
                                       o.LUE_Skopos_Diakinhshs.EditValue = 1701
                                       o.LUE_Apo.EditValue = 1702
                                       o.LUE_Pros.EditValue = 1702
                                       o.LUE_Oxhma.EditValue = 1701
                                       o.LUE_Katasthma.EditValue = "17"
                                       o.LUE_Apothikh.EditValue = "1701"
                                       ' The note is checked twice: once in the stored row, and
                                       ' once as the text shown on the second opening.
                                       o.MEMO_Shmeiwseis.Text = "πρώτη"
                                       o.BTN_OK.PerformClick()
                                   End Sub)
                       f.BTN_Paraggelies_Settings.PerformClick()
                       Assert.True(w.SawText("Δεν έχετε ορίσει όλα τα απαραίτητα στοιχεία"), w.Log)
                   End Using
                   ' Columns are selected in a fixed order so that they line up with the expected
                   ' array two lines below.
                   Dim row = Db.Table("SELECT parastatiko, tropos_eisprakshs, katastash, apo, pros, katasthma, apothikh, shmeiwseis FROM [DEM_DB].m0_syndromes_paraggelies_settings WHERE peg_user = @p0", U)
                   ' One row proves the first OK inserted exactly once, even though OK was pressed
                   ' twice.
                   Assert.Equal(1, row.Rows.Count)
                   ' Every value is compared as text: document, payment, state, apo, pros, store,
                   ' warehouse and note, in the order selected.
                   Assert.Equal({"1701", "1701", "1701", "1702", "1702", "17", "1701", "πρώτη"}, row.Rows(0).ItemArray.Select(Function(v) v.ToString))

                   ' Filled inside the callback and checked after the dialog closes, because an
                   ' assert raised inside the callback would interrupt the dialog.
                   Dim shown As String = Nothing
                   Using w = Watch(Sub(d)
                                       Dim o = DirectCast(d, Syndromes_Ananewsh_Paraggelies_Defaults)
                                       ' Reads the code boxes and the note before changing
                                       ' anything, which proves the second opening loaded the
                                       ' stored row.
                                       shown = o.TXT_Katastash_kwd.Text & "/" & o.TXT_Apothikh_kwd.Text & "/" & o.MEMO_Shmeiwseis.Text
                                       ' Only the note changes, so the update can be seen in one
                                       ' column.
                                       o.MEMO_Shmeiwseis.Text = "δεύτερη"
                                       o.BTN_OK.PerformClick()
                                   End Sub)
                       f.BTN_Paraggelies_Settings.PerformClick()
                   End Using
                   ' The state code, warehouse code and first note show that the stored row was
                   ' loaded.
                   Assert.Equal("1701/1701/πρώτη", shown)
                   ' The single value now holds the new note, so OK updated the existing row
                   ' instead of adding another.
                   Assert.Equal("δεύτερη", Db.Scalar("SELECT shmeiwseis FROM [DEM_DB].m0_syndromes_paraggelies_settings WHERE peg_user = @p0", U))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Renewal: with the user's order defaults, renewing a yearly subscription into a new order, its sale price set from
    ''' a total of 30.00, stores the renewal (start today, end a year later less a day, quantity 1, 30.00) and the ERP
    ''' order a57 with its line a58 for the service's item (30.00, VAT 7.20). A second renewal starts the day after the
    ''' first ends (an earlier start is corrected with the program's message) and, added to the existing order at the
    ''' subscription's price of 20.00, makes it two lines with the totals recomputed; only the latest renewal may be
    ''' edited (and is) or deleted.
    ''' </summary>
    <Fact>
    Public Sub Renewal_creates_erp_order_then_merges_and_keeps_latest_only_rules()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   ' The renewal needs this user's order defaults; without them the renewal form
                   ' closes with the program's message, as the rights test shows.
                   OrderDefaults(User)
                   Dim customer, item As Integer
                   ' Subscription prices of 10 and 20 come from the service's item: 10 is the
                   ' expected purchase total and 20 the second renewal's price.
                   Dim service = NewService(10D, 20D, customer, item)
                   ' The subscription is inserted directly with nr01_ypokatasthmatos '-1' and the
                   ' item's prices, so the test does not depend on the Add dialog.
                   Dim id = Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias, timh_agoras, timh_pwlhshs) VALUES (1, @p0, '-1', @p1, 10, 20)", customer, service)
                   Dim f = OpenSyndromes()
                   ' Pass "1" renews into a new order; pass "2" renews again into the order that
                   ' already exists.
                   For Each choice In {"1", "2"}
                       ' Each pass focuses the subscription first, because the renewal button acts
                       ' on the focused row.
                       Focus(f.GV_List, id)
                       Using w = Watch(Sub(d)
                                           Dim a = DirectCast(d, Syndromes_Ananewsh)
                                           ' Pass 1 sets the sale price from a total through a
                                           ' message box; pass 2 sets the start to today, which is
                                           ' earlier than the day after the first renewal ends, so
                                           ' the form corrects it with a message.
                                           If choice = "1" Then a.BTN_Pwlhsh_Apo_Synolo.PerformClick() Else a.DT_Enarkshs.DateTime = Date.Today
                                           ' The order choice, "1" or "2", is set only after the
                                           ' price or date step above.
                                           a.RDG_Paraggelia.EditValue = choice
                                           a.BTN_OK.PerformClick()
                                       End Sub)
                           ' Only in pass 1: the message box opened by the sale-from-total button
                           ' holds a single SpinEdit, set to 30. With quantity 1 the price becomes
                           ' 30.00.
                           If choice = "1" Then w.On(Of XtraMessageBoxForm)(Sub(d) Ui.AllControls(d).OfType(Of SpinEdit)().Single().Value = 30)
                           f.BTN_Ananewsh_Syndromhs.PerformClick()
                           ' A renewal that failed would show the program's error message, so its
                           ' absence is checked on both passes.
                           Assert.False(w.SawText("Σφάλμα:"), w.Log)
                           ' In pass 2 the question about adding to the order and the start-date
                           ' correction must both have been shown.
                           If choice = "2" Then Assert.True(w.SawText("Να γίνει Καταχώρηση στην Παραγγελία") AndAlso w.SawText("δεν μπορεί να είναι προγενέστερη"), w.Log)
                       End Using
                   Next
                   ' Ordering by nr01 puts the first renewal before the second; the columns from
                   ' posothta on are compared as text two lines below.
                   Dim r = Db.Table("SELECT nr01, hm_ananewshs, hm_lhkshs, posothta, timh_pwlhshs, synolo_pwlhshs, synolo_agoras, typos_ananewshs FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = @p0 ORDER BY nr01", id)
                   Assert.Equal(2, r.Rows.Count)
                   ' First renewal: today to a year later less a day. The second starts a year
                   ' after today, the day after the first ends, because the earlier start was
                   ' corrected.
                   Assert.Equal({Date.Today, Date.Today.AddYears(1).AddDays(-1), Date.Today.AddYears(1)}, {CDate(r.Rows(0)(1)), CDate(r.Rows(0)(2)), CDate(r.Rows(1)(1))})
                   ' From posothta on: quantity 1, price 30.000 with three decimals, sale total
                   ' 30.00, purchase total 10.00 (1 × 10), then the type. The invariant culture
                   ' keeps '.' as the separator.
                   Assert.Equal({"1", "30.000", "30.00", "10.00", "Ανανέωση"}, r.Rows(0).ItemArray.Skip(3).Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                   ' Both renewals must be in the same order for the customer, because pass 2
                   ' added to the order created in pass 1.
                   Dim o = Db.Table("SELECT nr01, p05, p0100, p0105, p0109, p590 FROM [PEG_DB].a57 WHERE p03 = @p0", customer)
                   Assert.Equal(1, o.Rows.Count)
                   ' Document 1701; net 50.00 = 30.00 + 20.00; VAT 12.00 = 7.20 + 4.80 at 24%;
                   ' total 62.00 = 50.00 + 12.00; then 1701 again.
                   Assert.Equal({"1701", "50.00", "12.00", "62.00", "1701"}, o.Rows(0).ItemArray.Skip(1).Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                   ' The lines of the order come in insertion order, so the first line belongs to
                   ' the pass 1 renewal.
                   Dim l = Db.Table("SELECT vd100, v101, v103, v104, v107, v105a FROM [PEG_DB].a58 WHERE p00 = @p0 ORDER BY nr01", o.Rows(0)(0))
                   ' First line: number 1, the item's pno, quantity 1.00, price and value 30.00,
                   ' VAT 7.20 (24% of 30.00); the trailing "2" is the first column of the second
                   ' line, proving it was added.
                   Assert.Equal({"1", Db.Scalar("SELECT pno FROM [PEG_DB].i00 WHERE nr01 = @p0", item).ToString, "1.00", "30.00", "30.00", "7.20", "2"},
                                l.Rows(0).ItemArray.Concat({l.Rows(1)(0)}).Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))

                   ' The renewals are listed in the detail view of the subscription's master row,
                   ' so that row is located and expanded first.
                   Dim h = f.GV_List.LocateByDisplayText(0, f.GV_List.Columns("Κωδ."), id.ToString)
                   ' Relation 0 of the master row is the renewals list.
                   f.GV_List.ExpandMasterRow(h, 0)
                   Dim dv = DirectCast(f.GV_List.GetDetailView(h, 0), DevExpress.XtraGrid.Views.Grid.GridView)
                   ' The renewal buttons act on the focused view, so the detail view must have the
                   ' focus, not the master list.
                   f.Grid_List.FocusedView = dv
                   Using w = Watch()
                       ' The first renewal is no longer the latest, so both edit and delete must
                       ' refuse it.
                       Focus(dv, CInt(r.Rows(0)(0)))
                       f.BTN_Ananewsh_Edit.PerformClick()
                       f.BTN_Ananewsh_Delete.PerformClick()
                       ' Each refusal has its own message; both must appear.
                       Assert.True(w.SawText("Δεν επιτρέπεται τροποποίηση, παρά μόνο στην τελευταία ανανέωση"), w.Log)
                       Assert.True(w.SawText("Δεν επιτρέπεται διαγραφή, παρά μόνο στην τελευταία ανανέωση"), w.Log)
                   End Using
                   ' The latest renewal opens for editing; only its comment changes, so the stored
                   ' value shows the edit went through.
                   Using w = Watch(Sub(d)
                                       Dim a = DirectCast(d, Syndromes_Ananewsh)
                                       a.Memo_Sxolia_Ananewshs.Text = "διόρθωση"
                                       a.BTN_OK.PerformClick()
                                   End Sub)
                       ' r.Rows(1) is the latest renewal, because the rows were read in nr01
                       ' order.
                       Focus(dv, CInt(r.Rows(1)(0)))
                       f.BTN_Ananewsh_Edit.PerformClick()
                       Assert.False(w.SawText("Σφάλμα:"), w.Log)
                   End Using
                   ' sxolia holds the comment of the edited renewal only; the first renewal is not
                   ' touched.
                   Assert.Equal("διόρθωση", Db.Scalar("SELECT sxolia FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01 = @p0", r.Rows(1)(0)))
                   Using w = Watch()
                       ' The latest renewal may be deleted; its confirmation is answered by the
                       ' default rules.
                       Focus(dv, CInt(r.Rows(1)(0)))
                       f.BTN_Ananewsh_Delete.PerformClick()
                       Assert.True(w.SawText("Η διαγραφή ολοκληρώθηκε επιτυχώς."), w.Log)
                   End Using
                   ' One renewal, the first, remains, because only the latest was removed.
                   Assert.Equal(1L, Convert.ToInt64(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = @p0", id)))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Renewal notices: Syndromes_Send_Info (from the subscriptions' Automations button) lists the subscriptions
    ''' queued for a notice with their next renewal date and their renewals; Delete there removes the subscription.
    ''' </summary>
    <Fact>
    Public Sub Notices_list_queued_subscriptions()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   Dim customer, item As Integer
                   Dim service = NewService(10D, 20D, customer, item)
                   ' A subscription with known prices, used below for its code and its renewal.
                   Dim id = Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias, timh_agoras, timh_pwlhshs) VALUES (1, @p0, '-1', @p1, 10, 20)", customer, service)
                   ' One renewal of quantity 2 at 20, so 40 in all, ending on the last day of its
                   ' year.
                   Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_ananewseis (nr01_syndromhs, hm_ananewshs, hm_lhkshs, typos_ananewshs, periodos_num, periodos_type, posothta, timh_pwlhshs, synolo_pwlhshs) VALUES (@p0, '2026-01-01', '2026-12-31', 'Ανανέωση', 1, 'Έτη', 2, 20, 40)", id)
                   ' Queues the subscription for a notice; the notices list shows only the
                   ' subscriptions queued here.
                   Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_automations_to_send (nr01_syndromhs) VALUES (@p0)", id)
                   Dim s = OpenSyndromes()
                   Dim f As Syndromes_Send_Info
                   ' Opening the notices list must raise no message box at all, which Assert.Empty
                   ' checks on the seen texts.
                   Using w = Watch()
                       s.BTN_Automations.PerformClick()
                       ' The notices form opens from the button, so its instance is read only
                       ' after the form has loaded.
                       Ui.Pump(800)
                       f = Ui.Forms.Syndromes_Send_Info
                       Assert.Empty(w.Seen)
                   End Using
                   Dim h = f.GV_List.LocateByDisplayText(0, f.GV_List.Columns("Κωδ."), id.ToString)
                   Assert.True(h >= 0)
                   ' The next renewal date is the day after the last renewal ends: that year's end
                   ' plus one day is the first day of the next year.
                   Assert.Equal(New Date(2027, 1, 1), CDate(f.GV_List.GetRowCellValue(h, "Ημ. Επόμενης Ανανέωσης")))
                   ' The forecast is 40, the last renewal's total (quantity 2 × 20), not the
                   ' subscription's single price of 20.
                   Assert.Equal(40D, CDec(f.GV_List.GetRowCellValue(h, "Πρόβλεψη Τιμής Ανανέωσης")))
                   f.GV_List.ExpandMasterRow(h, 0)
                   ' The detail view of the row lists the subscription's renewals, one here.
                   Assert.Equal(1, DirectCast(f.GV_List.GetDetailView(h, 0), DevExpress.XtraGrid.Views.Grid.GridView).RowCount)
                   Using w = Watch()
                       ' Focus is set directly, because the row handle is already known from the
                       ' search above.
                       f.GV_List.FocusedRowHandle = h
                       f.BTN_Syndromh_Delete.PerformClick()
                       Assert.True(w.SawText("Η διαγραφή ολοκληρώθηκε επιτυχώς."), w.Log)
                   End Using
                   ' Delete in the notices list removes the subscription itself, not only its
                   ' place in the queue.
                   Assert.Equal(0L, Convert.ToInt64(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_syndromes WHERE nr01 = @p0", id)))
                   ' The notices form is closed before the list that opened it.
                   f.Close()
                   s.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Automation settings (Syndromes → notices → Ρύθμιση): the mail test stores mail row 2 through the program's own
    ''' settings functions and sends a message to the SMTP; adding the task without its program beside the application
    ''' gives the program's message, so does adding it without the Windows password, with both the daily task is registered in the Task Scheduler and the run settings are
    ''' stored; removing it unregisters it; OK closes the dialog.
    ''' </summary>
    <Fact>
    Public Sub Automation_settings_mail_test_and_daily_task()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   ' Starts the local servers; the SMTP port the program must send to is read from
                   ' them.
                   Servers.Start()
                   Dim port = Servers.SmtpPort
                   ' The program looks for this file beside the application; at first it is not
                   ' there, so the first Add must give the not-found message.
                   Dim taskExe = Application.StartupPath & "\Syndromes Automation.exe"
                   Dim s = OpenSyndromes()
                   ' The Finally below deletes the file written during the test and closes the
                   ' list even when an assert fails.
                   Try
                       s.BTN_Automations.PerformClick()
                       Ui.Pump(800)
                       Dim f = Ui.Forms.Syndromes_Send_Info
                       ' Captured inside the callback and checked after the dialog closes, so
                       ' every step runs before any assert.
                       Dim report = "", state0 = "", state1 = "", state2 = "", state3 = "", result As DialogResult
                       Using w = Watch(Sub(d)
                                           Dim a = DirectCast(d, Syndromes_Automation_Settings)
                                           ' Sender details point at the local SMTP; its port
                                           ' comes from the servers started above.
                                           a.TXT_Email_Sender_Address.Text = "notices@example.test"
                                           a.TXT_Email_Sender_Name.Text = "Συνδρομές"
                                           a.TXT_Email_Sender_Username.Text = "notices"
                                           a.TXT_Email_Sender_Password.Text = "secret"
                                           a.TXT_Email_SMTP_Address.Text = "127.0.0.1"
                                           a.TXT_Email_SMTP_Port.Text = port.ToString
                                           a.CB_Email_SMTP_Type.Text = "Κανένα"
                                           ' The check sends a test message through the program's
                                           ' own settings functions and writes the result into the
                                           ' report box read next.
                                           a.BTN_Check_Mail_Settings.PerformClick()
                                           report = a.TXT_SMTP_Report.Text
                                           a.TXT_Username.Text = "tasks"
                                           a.TXT_Password.Text = "tasks-pass"
                                           ' Only the time of day is used: the row stores
                                           ' 06:30:00, as asserted at the end.
                                           a.Time_Ekteleshs.EditValue = New Date(2026, 1, 1, 6, 30, 0)
                                           ' This day count is stored in the timer table and
                                           ' asserted as 30.
                                           a.SPIN_Hmeres1.Value = 30
                                           ' First attempt without the file beside the
                                           ' application: the not-found message, and still no
                                           ' task.
                                           a.BTN_Task_Add.PerformClick()
                                           state1 = a.TXT_Task_State.Text
                                           ' An empty file with the expected name is enough to
                                           ' pass the program's check that the file exists.
                                           File.WriteAllText(taskExe, "")
                                           ' Second attempt with the file but no Windows password:
                                           ' the missing-data message, and no task.
                                           a.TXT_Password.Text = ""
                                           a.BTN_Task_Add.PerformClick()
                                           state0 = a.TXT_Task_State.Text
                                           ' With both the file and the password, the daily task
                                           ' is registered in the Task Scheduler.
                                           a.TXT_Password.Text = "tasks-pass"
                                           a.BTN_Task_Add.PerformClick()
                                           state2 = a.TXT_Task_State.Text
                                           ' Removing unregisters the task, so the state text goes
                                           ' back to no task and nothing stays in the scheduler.
                                           a.BTN_Task_Remove.PerformClick()
                                           state3 = a.TXT_Task_State.Text
                                           a.BTN_OK.PerformClick()
                                           ' The dialog's result is read after OK, which must
                                           ' close it with DialogResult.OK.
                                           result = a.DialogResult
                                       End Sub)
                           f.BTN_Rythmish.PerformClick()
                           ' Asserts both refusals raised during the task steps: the missing file
                           ' first, then the missing password.
                           Assert.True(w.SawText("Το αρχείο εκτέλεσης του ERP Manager Syndromes Automation δεν βρέθηκε."), w.Log)
                           Assert.True(w.SawText("Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία"), w.Log)
                       End Using
                       ' The report shows the success text written by the mail check.
                       Assert.Contains("Επιτυχημένη Αποστολή", report)
                       ' Exactly one mail file written by the local SMTP carries the sender
                       ' address as its envelope recipient, so the check sent one message.
                       Assert.Single(Directory.GetFiles(Path.Combine(Servers.OutDir, "mail")).Where(Function(m) File.ReadAllText(m).Contains("X-Envelope-To: notices@example.test")))
                       ' Reads mail row 2 back through the program's loader, proving the check
                       ' stored the settings.
                       Dim stored = Mod_Check_Settings.Mail_Server_Settings_Load(2)
                       ' Items 0, 1, 5 and 6 are the enabled flag, the sender address, the SMTP
                       ' host and the port.
                       Assert.Equal({"True", "notices@example.test", "127.0.0.1", port.ToString}, {stored(0), stored(1), stored(5), stored(6)})
                       ' States in the order of the steps: no file, no password, registered,
                       ' removed.
                       Assert.Equal({"Δεν υπάρχει Task.", "Δεν υπάρχει Task.", "Το Task είναι Kαταχωρημένο.", "Δεν υπάρχει Task."}, {state1, state0, state2, state3})
                       Assert.Equal(DialogResult.OK, result)
                       ' The time of the daily run is stored in settings row 1 as time text.
                       Assert.Equal("06:30:00", Db.Scalar("SELECT wra_ekteleshs FROM [DEM_DB].m0_syndromes_automations_settings WHERE nr01 = 1"))
                       Assert.Equal(30, CInt(Db.Scalar("SELECT hmeres1 FROM [DEM_DB].m0_syndromes_automations_settings_timer WHERE nr01 = 1")))
                       f.Close()
                   Finally
                       ' Deletes the file written during the test, so a later run starts again
                       ' without it.
                       File.Delete(taskExe)
                       s.Close()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Services catalogue (subscriptions' Services button): Add stores a service selling an ERP item every 6 months and
    ''' lists it with the item's prices; Edit stores the new description; Delete removes it with its subscriptions and
    ''' their renewals. A service without description gives the program's message.
    ''' </summary>
    <Fact>
    Public Sub Services_add_edit_delete()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   Dim code As String = Nothing
                   ' Purchase 12 and sale 30 are the prices the catalogue must list for the new
                   ' service.
                   Dim item = NewItem(12D, 30D, code)
                   Dim desc = "Υπηρεσία " & code
                   ' One service already sells the item, so adding another asks first.
                   Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_yphresies (perigrafh, enabled, nr01_i00, katakermatismos_enabled) VALUES ('Άλλη', 1, @p0, 0)", item)
                   ' Captured inside the callback and checked after the list closes.
                   Dim id = 0, edited = ""
                   ' Captured before the edit and delete change the row: the four listed cells and
                   ' the profit footer.
                   Dim listed As Object() = Nothing, pct As Object = Nothing
                   Dim s = OpenSyndromes()
                   ' One callback serves the services list and both kinds of editor; each button
                   ' pressed in the list opens an editor that comes back to this callback.
                   Using w = Watch(Sub(d)
                                       ' TryCast tells the dialogs apart: the list, or the editor
                                       ' in add or edit mode.
                                       Dim y = TryCast(d, Yphresies)
                                       Dim a = TryCast(d, Yphresies_Add_Edit)
                                       If y IsNot Nothing Then
                                           ' Opens the editor in add mode; its steps run in the
                                           ' Else branch below before the click returns.
                                           y.BTN_Yphresia_Add.PerformClick()
                                           ' The description is unique through the item code, so
                                           ' the new service's key can be found by it.
                                           id = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_syndromes_yphresies WHERE perigrafh = @p0", desc))
                                           ' A subscription on the new service, so Delete must
                                           ' also remove subscriptions, as the count of 0 at the
                                           ' end shows.
                                           Db.Exec("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_yphresias) VALUES (1, 0, @p0)", id)
                                           Focus(y.GV_List, id)
                                           ' Reads the period, item code and item prices of the
                                           ' focused row before the edit renames it.
                                           listed = {"Περιοδικότητα Ανανέωσης", "Κωδ. Είδους Αποθήκης", "Τιμή Αγοράς Είδους Αποθήκης", "Τιμή Πώλησης Είδους Αποθήκης"}.Select(Function(c) y.GV_List.GetRowCellValue(y.GV_List.FocusedRowHandle, c)).ToArray()
                                           y.BTN_Yphresia_Edit.PerformClick()
                                           ' The new description is read from the table right
                                           ' after the edit has been confirmed.
                                           edited = CStr(Db.Scalar("SELECT perigrafh FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = @p0", id))
                                           Focus(y.GV_List, id)
                                           ' Deletes the focused service, with its subscriptions
                                           ' and their renewals.
                                           y.BTN_Yphresia_Delete.PerformClick()
                                           ' Filtering on the deleted key leaves no rows, so the
                                           ' profit footer below is computed over an empty list.
                                           y.GV_List.ActiveFilterString = "[Κωδ.] = " & id
                                           ' Read while the filter holds, so it is the footer of a
                                           ' list with no sales.
                                           pct = y.GV_List.Columns("Ποσοστό Κέρδους").SummaryItem.SummaryValue
                                           ' Clears the filter so the list is left as it was
                                           ' before closing.
                                           y.GV_List.ActiveFilterString = ""
                                           y.Close()
                                       ElseIf a.Do_Edit Then
                                           a.TXT_Perigrafh.Text = desc & " (β)"
                                           a.BTN_OK.PerformClick()
                                       Else
                                           ' The first OK with empty fields gives the
                                           ' missing-fields message asserted later; the dialog
                                           ' stays open for the fields set next.
                                           a.BTN_OK.PerformClick()
                                           a.TXT_Perigrafh.Text = desc
                                           a.LUE_Eidh_ERP.EditValue = item
                                           ' "Μήνες" with 6 on the next line makes the six-monthly
                                           ' period listed as "6x  Μήνες".
                                           a.COMBO_Periodikothta.Text = "Μήνες"
                                           a.Spin_Periodikothta.Value = 6
                                           ' The item is already sold by 'Άλλη', so this OK asks
                                           ' first and the default Yes lets the add go on.
                                           a.BTN_OK.PerformClick()
                                       End If
                                   End Sub)
                       ' Everything above runs inside this click, because the list is driven from
                       ' the callback.
                       s.BTN_Yphresies_Show.PerformClick()
                       Assert.True(w.SawText("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία"), w.Log)
                       Assert.True(w.Seen.Where(Function(t) t.Contains("Το είδος αποθήκης υπάρχει ήδη σε άλλη υπηρεσία")).Count() = 2, w.Log) ' on add and on edit
                       ' The log must not hold the "STEP FAILED" text.
                       Assert.False(w.SawText("STEP FAILED"), w.Log)
                   End Using
                   Assert.Equal(desc & " (β)", edited)
                   ' Values compared as invariant text with ".00" removed: the period "6x  Μήνες"
                   ' (two spaces), the item code, 12 and 30.
                   Assert.Equal({"6x  Μήνες", code, "12", "30"}, listed.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture).Replace(".00", "")))
                   ' Both counts are 0: the service is gone and so is the subscription added on
                   ' it.
                   Assert.Equal(0L, Convert.ToInt64(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = @p0", id)))
                   Assert.Equal(0L, Convert.ToInt64(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_syndromes WHERE nr01_yphresias = @p0", id)))
                   Assert.Equal(0D, pct) ' profit % footer of a list with no sales
                   s.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Sale by cost split: a split item and a service selling through it are added in the services catalogue; a purchase
    ''' of 1200.00 in 2026 (added on the item's row) is shared by the item's two renewals of that year, 600.00 each
    ''' (Mod_Ypolog_Katakerm_eidwn), and the item's row shows purchases 1200.00 against sales 200.00. A purchase
    ''' without price gives the program's message.
    ''' </summary>
    <Fact>
    Public Sub Split_item_purchase_shares_yearly_cost()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   Dim code As String = Nothing
                   ' The item costs nothing; the split item's purchase gives the real cost. Its
                   ' sale price of 100 is what each renewal sells for.
                   Dim item = NewItem(0D, 100D, code)
                   ' split stays 0 until the split item exists, which is how the callback tells
                   ' the first editor from the second.
                   Dim split = 0, service = 0
                   Dim listed As Object() = Nothing
                   Dim s = OpenSyndromes()
                   ' One callback drives the services list, the purchase editor and both services
                   ' editors.
                   Using w = Watch(Sub(d)
                                       Dim y = TryCast(d, Yphresies)
                                       Dim a = TryCast(d, Yphresies_Add_Edit)
                                       Dim p = TryCast(d, Eidh_Katakermatismou_Agores_Add_Edit)
                                       If y IsNot Nothing Then
                                           ' The first Add opens the editor while split is 0, so
                                           ' the Else If branch below creates the split item.
                                           y.BTN_Yphresia_Add.PerformClick()
                                           ' The split item's key is found by its unique
                                           ' description in the split items table.
                                           split = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_syndromes_eidh_katakermatismou WHERE perigrafh = @p0", "Κατακερματισμός " & code))
                                           ' The second Add opens the editor while split is set,
                                           ' so the Else branch creates the service that sells
                                           ' through it.
                                           y.BTN_Yphresia_Add.PerformClick()
                                           service = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_syndromes_yphresies WHERE perigrafh = @p0", "Υπηρεσία " & code))
                                           ' Two subscriptions with one renewal each, both
                                           ' starting in the same year as the purchase, give two
                                           ' renewals to share its cost.
                                           For i = 1 To 2
                                               Dim sub_ = Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_yphresias, timh_pwlhshs) VALUES (1, 0, @p0, 100)", service)
                                               ' Starting in February of that year, each renewal
                                               ' counts for the year of the purchase made in March.
                                               Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_ananewseis (nr01_syndromhs, hm_ananewshs, hm_lhkshs, typos_ananewshs, periodos_num, periodos_type, posothta, timh_pwlhshs, synolo_pwlhshs) VALUES (@p0, '2026-02-01', '2027-01-31', 'Ανανέωση', 1, 'Έτη', 1, 100, 100)", sub_)
                                           Next
                                           ' Split item rows carry their key in this column, so
                                           ' the default code column would not find them.
                                           Focus(y.GV_List, split, "Κωδ. Υπηρεσίας Κατακερματισμού")
                                           ' The purchase is added on the split item's row; the
                                           ' callback below fills the purchase editor.
                                           y.BTN_Agores_Eidous_Add.PerformClick()
                                           ' Focuses the row again so the purchases, sales and
                                           ' profit are read after the recompute.
                                           Focus(y.GV_List, split, "Κωδ. Υπηρεσίας Κατακερματισμού")
                                           ' Purchases 1200; sales 200 = 2 × 100; profit −1000 =
                                           ' 200 − 1200.
                                           listed = {"Αγορές", "Πωλήσεις", "Κέρδος"}.Select(Function(c) y.GV_List.GetRowCellValue(y.GV_List.FocusedRowHandle, c)).ToArray()
                                           y.Close()
                                       ElseIf p IsNot Nothing Then
                                           ' The first OK without a price gives the price message
                                           ' asserted after the click; the dialog stays open.
                                           p.BTN_OK.PerformClick()
                                           p.DT_Hm_Agoras.DateTime = New Date(2026, 3, 1)
                                           ' 1200 bought in the year of both renewals becomes 600
                                           ' per renewal.
                                           p.SPIN_Timh_Agoras.Value = 1200
                                           p.BTN_OK.PerformClick()
                                       ElseIf split = 0 Then
                                           ' The value "2" of the type radio group makes this
                                           ' editor store a split item, not a service.
                                           a.RDG_Typos.EditValue = "2"
                                           a.TXT_Perigrafh.Text = "Κατακερματισμός " & code
                                           a.BTN_OK.PerformClick()
                                       Else
                                           a.TXT_Perigrafh.Text = "Υπηρεσία " & code
                                           a.LUE_Eidh_ERP.EditValue = item
                                           a.COMBO_Periodikothta.Text = "Έτη"
                                           ' Enabling the split and choosing the split item stores
                                           ' katakermatismos_enabled 1 and the split's key on the
                                           ' service.
                                           a.CHK_Katakermatismos.Checked = True
                                           a.LUE_Eidh_Katakermatismou.EditValue = split
                                           a.BTN_OK.PerformClick()
                                       End If
                                   End Sub)
                       s.BTN_Yphresies_Show.PerformClick()
                       Assert.True(w.SawText("Δεν έχετε συμπληρώσει τιμή αγοράς."), w.Log)
                       Assert.False(w.SawText("STEP FAILED") OrElse w.SawText("Σφάλμα:"), w.Log)
                   End Using
                   ' The service sells through the split item with the split enabled; both are
                   ' checked in one query.
                   Assert.Equal(CLng(split), Convert.ToInt64(Db.Scalar("SELECT nr01_eidous_katakermatismou FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = @p0 AND katakermatismos_enabled = 1", service)))
                   ' The purchase is stored with its date and price, joined as text in one value.
                   Assert.Equal("2026-03-01 1200.00", Db.Scalar("SELECT CONCAT(hm_agoras, ' ', timh_agoras) FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores WHERE nr01_eidous = @p0", split))
                   ' The yearly row of that year holds 600.00 each over 2 renewals, so 1200 / 2.
                   Assert.Equal("600.00 2", Db.Scalar("SELECT CONCAT(kostos_tem, ' ', ananewseis) FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous WHERE nr01_eidous = @p0 AND etos = 2026", split))
                   ' The row values as decimals: purchases 1200, sales 200, profit −1000.
                   Assert.Equal({1200D, 200D, -1000D}, listed.Select(Function(v) Convert.ToDecimal(v)))
                   s.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Yearly profit (services catalogue → Κέρδος): for the checked service the years show renewals (credits not
    ''' counted), quantities, purchases, sales and profit; with no service checked the program says so.
    ''' </summary>
    <Fact>
    Public Sub Yearly_profit_of_checked_services()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   Dim customer, item As Integer
                   ' Purchase 40 and sale 100 per unit give a profit of 60 for one unit.
                   Dim service = NewService(40D, 100D, customer, item)
                   ' The subscription these three renewals belong to.
                   Dim id = Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias, timh_agoras, timh_pwlhshs) VALUES (1, @p0, '-1', @p1, 40, 100)", customer, service)
                   ' A renewal of one unit in the earlier year; in the later year a renewal of two
                   ' units and a credit of one unit.
                   For Each r In {({"2025-01-01", "Ανανέωση", "1", "40", "100"}), ({"2026-01-01", "Ανανέωση", "2", "80", "200"}), ({"2026-06-01", "Πίστωση", "-1", "-40", "-100"})}
                       ' The same value is given for start and end; only the start year places a
                       ' renewal in a year.
                       Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_ananewseis (nr01_syndromhs, hm_ananewshs, hm_lhkshs, typos_ananewshs, periodos_num, periodos_type, posothta, synolo_agoras, synolo_pwlhshs) VALUES (@p0, @p1, @p1, @p2, 1, 'Έτη', @p3, @p4, @p5)", id, r(0), r(1), r(2), r(3), r(4))
                   Next
                   ' Two split services with items of their own: a year's purchases B are those of the items renewed that year.
                   Dim pair(1) As Integer
                   For n = 0 To 1
                       ' Each split service has a split item of its own, whose purchases are kept
                       ' separately.
                       Dim it = Insert("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou (perigrafh, enabled) VALUES ('Κέρδος Β', 1)")
                       ' Both services sell the same ERP item, but each through its own split
                       ' item.
                       pair(n) = Insert("INSERT INTO [DEM_DB].m0_syndromes_yphresies (perigrafh, enabled, nr01_i00, periodos_pos, periodos_type, katakermatismos_enabled, nr01_eidous_katakermatismou) VALUES ('Κέρδος Β', 1, @p0, 1, 'Έτη', 1, @p1)", item, it)
                       Dim sb = Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias) VALUES (1, @p0, '-1', @p1)", customer, pair(n))
                       ' Service 0 is renewed only in the later year; service 1 in both years.
                       ' Each renewal sells 100.
                       For Each day In If(n = 0, {"2026-01-01"}, {"2025-01-01", "2026-01-01"})
                           Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_ananewseis (nr01_syndromhs, hm_ananewshs, hm_lhkshs, typos_ananewshs, periodos_num, periodos_type, posothta, synolo_agoras, synolo_pwlhshs) VALUES (@p0, @p1, @p1, 'Ανανέωση', 1, 'Έτη', 1, 0, 100)", sb, day)
                       Next
                       ' Split item 0 buys 1000 in the earlier year and 100 in the later; split
                       ' item 1 buys 30 and 300.
                       Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou_agores (hm_agoras, nr01_eidous, timh_agoras) VALUES ('2025-03-01', @p0, @p1), ('2026-03-01', @p0, @p2)", it, If(n = 0, 1000, 30), If(n = 0, 100, 300))
                   Next
                   ' Copies of the profit table taken inside the callback, checked after the form
                   ' has closed.
                   Dim rows As DataTable = Nothing, split As DataTable = Nothing
                   Dim s = OpenSyndromes()
                   Using w = Watch(Sub(d)
                                       Dim y = DirectCast(d, Yphresies)
                                       ' Opens the yearly profit form from the services catalogue.
                                       y.BTN_Show_Kerdos.PerformClick()
                                       Ui.Pump(500)
                                       ' The profit form is read after it has loaded, not created
                                       ' by the test.
                                       Dim k = Ui.Forms.Yphresies_Kerdos
                                       ' Finds the list index of the service by its value, so the
                                       ' test does not depend on the list's order.
                                       Dim i = Enumerable.Range(0, k.CHK_LB_Yphresies.ItemCount).First(Function(n) CInt(k.CHK_LB_Yphresies.GetItemValue(n)) = service)
                                       ' The services popup as a user uses it: shown, ticks changed, left.
                                       k.PopupContainerControl_Yphresies.Visible = True
                                       ' Focusing the list before the uncheck and the grid before
                                       ' Refresh follows the steps of a user.
                                       k.CHK_LB_Yphresies.Focus()
                                       ' With nothing checked, Refresh must give the message that
                                       ' no service is chosen.
                                       k.BTN_Yphresies_Uncheck.PerformClick()
                                       k.Grid_List.Focus()
                                       k.BTN_Refresh.PerformClick()
                                       k.CHK_LB_Yphresies.Focus()
                                       ' Checks only the plain service; the split services stay
                                       ' unchecked for the first table.
                                       k.CHK_LB_Yphresies.SetItemChecked(i, True)
                                       k.Grid_List.Focus()
                                       k.BTN_Refresh.PerformClick()
                                       ' Copied because the form's dataset goes away when the form
                                       ' closes.
                                       rows = k.TMP_DataSet.Tables("View_Main").Copy()
                                       k.CHK_LB_Yphresies.Focus()
                                       ' Unchecks all so the second table holds only the two split
                                       ' services.
                                       k.BTN_Yphresies_Uncheck.PerformClick()
                                       For Each p In pair
                                           ' Each split service is found by its value, as the
                                           ' plain service was.
                                           k.CHK_LB_Yphresies.SetItemChecked(Enumerable.Range(0, k.CHK_LB_Yphresies.ItemCount).First(Function(n) CInt(k.CHK_LB_Yphresies.GetItemValue(n)) = p), True)
                                       Next
                                       k.Grid_List.Focus()
                                       k.BTN_Refresh.PerformClick()
                                       ' The second copy holds the years of the two split services
                                       ' together.
                                       split = k.TMP_DataSet.Tables("View_Main").Copy()
                                       k.Close()
                                       y.Close()
                                   End Sub)
                       s.BTN_Yphresies_Show.PerformClick()
                       Assert.True(w.SawText("Δεν έχετε επιλέξει καμία Υπηρεσία"), w.Log)
                       Assert.False(w.SawText("STEP FAILED") OrElse w.SawText("Σφάλμα:"), w.Log)
                   End Using
                   ' Earlier year: 1 renewal, quantity 1, 40, 100, profit 60. Later year: the
                   ' credit does not count as a renewal (1), but quantity 2 − 1 = 1, purchases 80
                   ' − 40 = 40 and sales 200 − 100 = 100 still include it.
                   Assert.Equal({"2025 1 1 40.00 100.00 60.00", "2026 1 1 40.00 100.00 60.00"},
                                rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Take(6).Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))))
                   ' Earlier year: only split item 1 was renewed, so purchases are its 30, not
                   ' item 0's 1000, giving 100 − 30 = 70. Later year: both renewed, 2 renewals,
                   ' purchases 100 + 300 = 400, sales 200, profit −200.
                   Assert.Equal({"2025 1 1 30.00 100.00 70.00", "2026 2 2 400.00 200.00 -200.00"},
                                split.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Take(6).Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))))
                   s.Close()
               End Sub)
    End Sub


    ''' <summary>
    ''' Subscriptions list: the grid's filter is saved under a name for the user, the list exports to an Excel file
    ''' (typed into the save dialog) holding the subscription's customer, and the default layout is restored.
    ''' </summary>
    <Fact>
    Public Sub Subscription_list_saved_filter_and_export()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   Dim customer, item As Integer
                   Dim service = NewService(10D, 20D, customer, item)
                   Dim id = Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias, timh_agoras, timh_pwlhshs) VALUES (1, @p0, '-1', @p1, 10, 20)", customer, service)
                   ' The customer name is looked for in the exported sheet.
                   Dim name = CStr(Db.Scalar("SELECT p19 FROM [PEG_DB].a01 WHERE nr01 = @p0", customer))
                   ' A unique file under the temp folder, so runs do not collide and the file can
                   ' be deleted at the end.
                   Dim xlsx = Path.Combine(Path.GetTempPath(), "jobs17-" & Guid.NewGuid().ToString("N") & ".xlsx")
                   Dim f = OpenSyndromes()
                   Using w = Watch()
                       ' Answers the name prompt of Save Filter.
                       w.Inputs.Enqueue("Φίλτρο " & id)
                       ' Answers the save dialog of the export with the path chosen above.
                       w.Files.Enqueue(xlsx)
                       ' The row filters are switched on before the filter is set, as a user would
                       ' see them.
                       f.Chk_Show_Row_Filters.Checked = True
                       ' This filter text is stored as the filter's value, asserted after the
                       ' dialog closes.
                       f.GV_List.ActiveFilterString = "[Κωδ.] = " & id
                       f.BTN_Save_Filter.PerformClick()
                       f.BTN_Export_XLS.PerformClick()
                       ' Restoring the default layout must not raise the error message, checked by
                       ' the asserts below.
                       f.BTN_Restore_Layout.PerformClick()
                       Assert.True(w.SawText("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς."), w.Log)
                       Assert.True(w.SawText("Επιτυχής εξαγωγή δεδομένων."), w.Log)
                       Assert.False(w.SawText("Σφάλμα:"), w.Log)
                       ' After the restore the subscription is still found by the code column.
                       Focus(f.GV_List, id)
                   End Using
                   ' The filter is stored for this user, for the Syndromes form, with type Filter
                   ' and the given name.
                   Assert.Equal("[Κωδ.] = " & id, Db.Scalar("SELECT value FROM [DEM_DB].m0_settings_layout_filters WHERE user = @p0 AND form_name = 'Syndromes' AND type = 'Filter' AND name = @p1", User, "Φίλτρο " & id))
                   Using book As New ClosedXML.Excel.XLWorkbook(xlsx)
                       ' The customer name is unique through its code, so a single cell with it
                       ' proves the row was exported.
                       Assert.Single(book.Worksheet("Δεδομένα Λίστας").CellsUsed().Where(Function(c) c.GetString() = name))
                   End Using
                   ' Deleted after the workbook has been closed by the Using block.
                   File.Delete(xlsx)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Service editor: opened on a service it lists the service's subscriptions; the mass price update (Set_Prices_Layout)
    ''' writes the new purchase and sale prices to the subscriptions ticked, and leaves the others.
    ''' </summary>
    <Fact>
    Public Sub Service_editor_sets_prices_of_ticked_subscriptions()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   Dim customer, item As Integer
                   Dim service = NewService(10D, 20D, customer, item)
                   ' Three subscriptions at 10/20; the price dialog ticks the first and the third.
                   Dim subs = Enumerable.Range(0, 3).Select(Function(n) Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias, timh_agoras, timh_pwlhshs) VALUES (1, @p0, '-1', @p1, 10, 20)", customer, service)).ToArray()
                   For Each id In subs
                       ' Each subscription gets a renewal of that year with the same prices.
                       Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_ananewseis (nr01_syndromhs, hm_ananewshs, hm_lhkshs, typos_ananewshs, periodos_num, periodos_type, posothta, synolo_agoras, synolo_pwlhshs) VALUES (@p0, '2026-01-01', '2026-12-31', 'Ανανέωση', 1, 'Έτη', 1, 10, 20)", id)
                   Next
                   ' Captured inside the callbacks and checked after the list closes.
                   Dim listed = 0, asked = 0
                   Dim s = OpenSyndromes()
                   Using w = Watch(Sub(d)
                                       Dim y = TryCast(d, Yphresies)
                                       If y IsNot Nothing Then
                                           ' Opens the service's editor in edit mode, where its
                                           ' subscriptions are listed.
                                           Focus(y.GV_List, service)
                                           y.BTN_Yphresia_Edit.PerformClick()
                                           y.Close()
                                       Else
                                           Dim a = DirectCast(d, Yphresies_Add_Edit)
                                           ' The editor's own grid lists the service's
                                           ' subscriptions, three here.
                                           listed = a.GV_List.RowCount
                                           ' Pressed twice: the first price dialog is confirmed
                                           ' with nothing ticked, the second with two
                                           ' subscriptions ticked.
                                           a.BTN_Sync_Times.PerformClick()
                                           a.BTN_Sync_Times.PerformClick()
                                           ' Cancel does not undo the prices written by the
                                           ' dialog, as the final assert shows.
                                           a.BTN_Cancel.PerformClick()
                                       End If
                                   End Sub)
                       w.On(Of XtraMessageBoxForm)(Sub(d)
                                                       ' The first price dialog is confirmed with no subscription ticked.
                                                       If Not Ui.AllControls(d).OfType(Of Yphresies_Add_Edit.Set_Prices_Layout)().Any() Then Return
                                                       asked += 1
                                                       ' The first price dialog is left unchanged, so it
                                                       ' changes no subscription.
                                                       If asked = 1 Then Return
                                                       ' The first spin edit takes the new purchase price
                                                       ' and the second the new sale price.
                                                       Dim spins = Ui.AllControls(d).OfType(Of SpinEdit)().ToList()
                                                       spins(0).Value = 15
                                                       spins(1).Value = 35
                                                       ' Ticks the first and third subscriptions by their
                                                       ' keys, written as a comma separated list.
                                                       Ui.AllControls(d).OfType(Of CheckedComboBoxEdit)().Single().EditValue = subs(0) & ", " & subs(2)
                                                   End Sub)
                       s.BTN_Yphresies_Show.PerformClick()
                       Assert.True(w.SawText("Η αλλαγή τιμών ολοκληρώθηκε επιτυχώς."), w.Log)
                       Assert.False(w.SawText("Σφάλμα:"), w.Log)
                   End Using
                   ' All three subscriptions were listed in the editor.
                   Assert.Equal(3, listed)
                   ' The ticked first and third have 15/35; the second keeps 10/20.
                   Assert.Equal({"15.00/35.00", "10.00/20.00", "15.00/35.00"}, subs.Select(Function(id) CStr(Db.Scalar("SELECT CONCAT(timh_agoras, '/', timh_pwlhshs) FROM [DEM_DB].m0_syndromes WHERE nr01 = @p0", id))))
                   s.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Rights (Check_User_Access, as the user editor stores them): without form access the ribbon item refuses; with
    ''' access only, the list and the notices list hide the financial columns and their group sums, and add, edit, delete, renewal and the services catalogue
    ''' refuse; a renewal right without the user's order defaults closes the renewal form with the program's message
    ''' and stores nothing; an edited subscription is stored only with the subscription right to register edits.
    ''' </summary>
    <Fact>
    Public Sub Rights_gate_the_actions()
        Ui.Run(Sub()
                   Const U As String = "jobs17_limited"
                   ' A user of its own, whose rights start empty and are added step by step.
                   Db.Connect(U)
                   ' Without any access row the ribbon item must refuse.
                   Db.Exec("DELETE FROM [DEM_DB].m0_users_access WHERE user_id = @p0", U)
                   ' With no order defaults, a renewal right alone cannot renew.
                   Db.Exec("DELETE FROM [DEM_DB].m0_syndromes_paraggelies_settings WHERE peg_user = @p0", U)
                   ' Removes layouts saved for this user, so the columns checked below are those
                   ' the program builds for these rights.
                   Db.Exec("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE Type = 'Layout' AND User = @p0", U)
                   Dim customer, item As Integer
                   ' The subscription is written directly, because Add is refused to this user.
                   Dim service = NewService(10D, 20D, customer, item)
                   Dim id = Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias, timh_agoras, timh_pwlhshs) VALUES (1, @p0, '-1', @p1, 10, 20)", customer, service)
                   Using w = Watch()
                       ' Clicked directly, without waiting for the form, because it must not open.
                       Ui.Forms.MainForm.BAR_BTN_Syndromhtikes_Yphresies.PerformClick()
                       Assert.True(w.SawText("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή."), w.Log)
                   End Using
                   ' Form access only: the list opens, but the actions below stay refused.
                   Grant(U, "Συνδρομητικές Υπηρεσίες", "Πρόσβαση στη Φόρμα")
                   Dim f = OpenSyndromes()
                   ' The forecast column is not built, and no group sum refers to it.
                   Assert.Null(f.GV_List.Columns("Πρόβλεψη Τιμής Ανανέωσης"))
                   Assert.DoesNotContain(f.GV_List.GroupSummary, Function(g) g.FieldName = "Πρόβλεψη Τιμής Ανανέωσης")
                   ' The notices list opened from this form hides the same column and its sums.
                   f.BTN_Automations.PerformClick()
                   Ui.Pump(800)
                   Assert.Null(Ui.Forms.Syndromes_Send_Info.GV_List.Columns("Πρόβλεψη Τιμής Ανανέωσης"))
                   Assert.DoesNotContain(Ui.Forms.Syndromes_Send_Info.GV_List.GroupSummary, Function(g) g.FieldName = "Πρόβλεψη Τιμής Ανανέωσης")
                   Ui.Forms.Syndromes_Send_Info.Close()
                   ' Edit, delete and renewal act on the focused row, so one is focused before
                   ' their refusal is checked.
                   Focus(f.GV_List, id)
                   Using w = Watch()
                       ' Add, edit, delete, renewal and the services catalogue, five buttons in
                       ' all.
                       For Each b In {f.BTN_Syndromh_add, f.BTN_Syndromh_Edit, f.BTN_Syndromh_Delete, f.BTN_Ananewsh_Syndromhs, f.BTN_Yphresies_Show}
                           b.PerformClick()
                       Next
                       ' One refusal per button, so five messages.
                       Assert.Equal(5, w.Seen.Where(Function(x) x.Contains("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.")).Count)
                       ' Granted inside the same Using, so the same message log covers the renewal
                       ' attempt.
                       Grant(U, "Συνδρομητικές Υπηρεσίες", "Ανανέωση Συνδρομής")
                       f.BTN_Ananewsh_Syndromhs.PerformClick()
                       ' With the renewal right but no defaults, the renewal form closes with this
                       ' message.
                       Assert.True(w.SawText("Δεν έχετε ρυθμίσει τις προεπιλεγμένες τιμές παραγγελίας."), w.Log)
                   End Using
                   ' Nothing was stored by that closed renewal.
                   Assert.Equal(0L, Convert.ToInt64(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = @p0", id)))
                   ' The management right lets the edit dialog open; storing needs another right,
                   ' tried in the loop below.
                   Grant(U, "Συνδρομητικές Υπηρεσίες", "Διαχείριση Συνδρομής")
                   ' The first pass runs without the right to register edits, the second with it.
                   For Each saveRight In {"", "Διαχείριση Συνδρομής -> Καταχώρηση"}
                       If saveRight <> "" Then Grant(U, "Συνδρομητικές Υπηρεσίες", saveRight)
                       Using w = Watch(Sub(d)
                                           ' The stored comment names the pass, so only the second
                                           ' pass's text may be found at the end.
                                           DirectCast(d, Syndromes_Add_Edit).Memo_Sxolia.Text = "από " & U & saveRight
                                           DirectCast(d, Syndromes_Add_Edit).BTN_OK.PerformClick()
                                       End Sub)
                           Focus(f.GV_List, id)
                           f.BTN_Syndromh_Edit.PerformClick()
                           ' The refusal must appear only in the pass without the right to
                           ' register edits.
                           Assert.Equal(saveRight = "", w.SawText("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή."))
                       End Using
                   Next
                   ' Only the second pass stored its comment.
                   Assert.Equal("από " & U & "Διαχείριση Συνδρομής -> Καταχώρηση", Db.Scalar("SELECT sxolia FROM [DEM_DB].m0_syndromes WHERE nr01 = @p0", id))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Deleting the renewal of a service sold by cost split recomputes its item's yearly cost: 1200.00 bought in 2026
    ''' over two renewals is 600.00 each; with one renewal deleted the other carries 1200.00.
    ''' </summary>
    <Fact>
    Public Sub Deleting_split_renewal_recomputes_yearly_cost()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   Dim customer, item As Integer
                   ' Sale price 100 and no purchase price; the cost comes from the split item.
                   Dim service = NewService(0D, 100D, customer, item)
                   Dim split = Insert("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou (perigrafh, enabled) VALUES ('Κατακερματισμός', 1)")
                   ' Turns the service into a split service selling through the new split item.
                   Db.Exec("UPDATE [DEM_DB].m0_syndromes_yphresies SET katakermatismos_enabled = 1, nr01_eidous_katakermatismou = @p0 WHERE nr01 = @p1", split, service)
                   Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou_agores (nr01_eidous, hm_agoras, timh_agoras) VALUES (@p0, '2026-03-01', 1200)", split)
                   ' The yearly cost as it stands before the delete: 1200 over 2 renewals is 600
                   ' each.
                   Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous (nr01_eidous, etos, kostos_tem, ananewseis) VALUES (@p0, 2026, 600, 2)", split)
                   ' Two subscriptions of the service, each with one renewal in that year.
                   Dim subs = Enumerable.Range(0, 2).Select(Function(n) Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias, timh_pwlhshs) VALUES (1, @p0, '-1', @p1, 100)", customer, service)).ToArray()
                   ' Keeps the key of the renewal of the second subscription, the one to delete.
                   Dim renewal = subs.Select(Function(id) Insert("INSERT INTO [DEM_DB].m0_syndromes_ananewseis (nr01_syndromhs, hm_ananewshs, hm_lhkshs, typos_ananewshs, periodos_num, periodos_type, posothta, synolo_pwlhshs) VALUES (@p0, '2026-02-01', '2027-01-31', 'Ανανέωση', 1, 'Έτη', 1, 100)", id)).Last()
                   Dim f = OpenSyndromes()
                   ' Finds the master row of the second subscription, whose detail view holds that
                   ' renewal.
                   Dim h = f.GV_List.LocateByDisplayText(0, f.GV_List.Columns("Κωδ."), subs(1).ToString)
                   f.GV_List.ExpandMasterRow(h, 0)
                   Dim dv = DirectCast(f.GV_List.GetDetailView(h, 0), DevExpress.XtraGrid.Views.Grid.GridView)
                   ' Gives the focus to the detail view, so Delete acts on its focused renewal.
                   f.Grid_List.FocusedView = dv
                   Focus(dv, renewal)
                   Using w = Watch()
                       f.BTN_Ananewsh_Delete.PerformClick()
                       Assert.True(w.SawText("Η διαγραφή ολοκληρώθηκε επιτυχώς."), w.Log)
                   End Using
                   ' One renewal is left, so it carries the whole 1200.00.
                   Assert.Equal("1200.00 1", Db.Scalar("SELECT CONCAT(kostos_tem, ' ', ananewseis) FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous WHERE nr01_eidous = @p0 AND etos = 2026", split))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Credit renewal: a credit of one unit against the running renewal is stored with quantity -1, ending with the
    ''' renewal it credits, and its order takes the user's credit document type with the credit's amount. A start on or
    ''' after the running renewal's end is set to the day before that end.
    ''' </summary>
    <Fact>
    Public Sub Credit_renewal_orders_with_credit_document()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   OrderDefaults(User)
                   ' A credit document type 1702 with ptax 2, set next as this user's credit
                   ' document.
                   Db.Exec("INSERT IGNORE INTO [PEG_DB].a10 (nr01, p00, p01, p02, p02_1, ptax) VALUES (1702, 'ΠΣΠ', '1702', 'Πιστωτικό Συνδρομής', '', 2)")
                   ' Changes only the credit document of the defaults that OrderDefaults wrote.
                   Db.Exec("UPDATE [DEM_DB].m0_syndromes_paraggelies_settings SET parastatiko_pistwshs = '1702' WHERE peg_user = @p0", User)
                   Dim customer, item As Integer
                   Dim service = NewService(10D, 20D, customer, item)
                   Dim id = Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias, timh_agoras, timh_pwlhshs) VALUES (1, @p0, '-1', @p1, 10, 20)", customer, service)
                   ' The running renewal started six months ago and ends six months ahead, so
                   ' today falls inside it.
                   Dim ends = Date.Today.AddMonths(6)
                   ' Quantity 2 at 10 purchase and 20 sale; the credit below takes one unit of it.
                   Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_ananewseis (nr01_syndromhs, hm_ananewshs, hm_lhkshs, typos_ananewshs, periodos_num, periodos_type, posothta, timh_agoras, synolo_agoras, timh_pwlhshs, synolo_pwlhshs) VALUES (@p0, @p1, @p2, 'Ανανέωση', 1, 'Έτη', 2, 10, 20, 20, 40)", id, Date.Today.AddMonths(-6), ends)
                   Dim f = OpenSyndromes()
                   Focus(f.GV_List, id)
                   Dim corrected As Date
                   Using w = Watch(Sub(d)
                                       Dim a = DirectCast(d, Syndromes_Ananewsh)
                                       ' Selects the credit type by the index of its text, so the
                                       ' order of the combo's items does not matter.
                                       a.Combo_Typos_Ananewshs.SelectedIndex = a.Combo_Typos_Ananewshs.Properties.Items.IndexOf("Πίστωση")
                                       ' A start three days after the running renewal's end is
                                       ' corrected to the day before that end.
                                       a.DT_Enarkshs.DateTime = ends.AddDays(3)
                                       ' Reads the corrected start at once, before the next line
                                       ' replaces it.
                                       corrected = a.DT_Enarkshs.DateTime
                                       ' The real credit starts today, inside the running renewal.
                                       a.DT_Enarkshs.DateTime = Date.Today
                                       ' "1" makes a new order, which takes the credit document
                                       ' type.
                                       a.RDG_Paraggelia.EditValue = "1"
                                       a.BTN_OK.PerformClick()
                                   End Sub)
                       f.BTN_Ananewsh_Syndromhs.PerformClick()
                       Assert.False(w.SawText("Σφάλμα:"), w.Log)
                       ' The message of the correction above must appear.
                       Assert.True(w.SawText("δεν μπορεί να είναι ίδια ή μεταγενέστερη της λήξης"), w.Log)
                   End Using
                   ' The day before the end of the running renewal.
                   Assert.Equal(ends.AddDays(-1), corrected)
                   ' Only the credit row is read, not the running renewal.
                   Dim r = Db.Table("SELECT posothta, hm_lhkshs, synolo_pwlhshs FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = @p0 AND typos_ananewshs = 'Πίστωση'", id)
                   Assert.Equal(1, r.Rows.Count)
                   Assert.Equal(-1, CInt(r.Rows(0)(0)))
                   ' The credit ends on the same day as the renewal it credits.
                   Assert.Equal(ends, CDate(r.Rows(0)(1)))
                   ' A credit's sale total is stored as a negative value.
                   Assert.True(CDec(r.Rows(0)(2)) < 0)
                   Dim o = Db.Table("SELECT p05, p0100 FROM [PEG_DB].a57 WHERE p03 = @p0", customer)
                   ' One order for the customer, with the credit document 1702.
                   Assert.Equal("1702", o.Rows.Cast(Of DataRow).Single()(0))
                   ' The order shows the credit's amount as a positive value: a credit stored as
                   ' −x gives an order amount of x.
                   Assert.Equal(-CDec(r.Rows(0)(2)), CDec(o.Rows(0)(1)))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Purchases of a split item (its Agores rows in the services catalogue): moving a purchase from 2025 to 2026 by
    ''' editing it recomputes both years' cost per renewal, and deleting it clears the year's cost. Editing the purchase of a
    ''' split item that no subscription uses refreshes the lists without an error.
    ''' </summary>
    <Fact>
    Public Sub Purchase_edit_and_delete_recompute_yearly_cost()
        Ui.Run(Sub()
                   Db.Connect(User)
                   GrantAll()
                   Dim customer, item As Integer
                   ' Sale 100 and no purchase price; the cost comes from the split item.
                   Dim service = NewService(0D, 100D, customer, item)
                   Dim split = Insert("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou (perigrafh, enabled) VALUES ('Κατακερματισμός', 1)")
                   ' Turns the service into a split service selling through the new split item.
                   Db.Exec("UPDATE [DEM_DB].m0_syndromes_yphresies SET katakermatismos_enabled = 1, nr01_eidous_katakermatismou = @p0 WHERE nr01 = @p1", split, service)
                   Dim id = Insert("INSERT INTO [DEM_DB].m0_syndromes (energh, nr01_pelath, nr01_ypokatasthmatos, nr01_yphresias, timh_pwlhshs) VALUES (1, @p0, '-1', @p1, 100)", customer, service)
                   ' One renewal in each of the two years, so moving the purchase changes which
                   ' year carries the cost.
                   For Each y In {2025, 2026}
                       Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_ananewseis (nr01_syndromhs, hm_ananewshs, hm_lhkshs, typos_ananewshs, periodos_num, periodos_type, posothta, synolo_pwlhshs) VALUES (@p0, @p1, @p1, 'Ανανέωση', 1, 'Έτη', 1, 100)", id, New Date(y, 2, 1))
                   Next
                   ' The purchase starts in the earlier year and is later moved to the later one.
                   Dim purchase = Insert("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou_agores (nr01_eidous, hm_agoras, timh_agoras) VALUES (@p0, '2025-03-01', 600)", split)
                   ' A second split item on a new service with no subscription, so its purchase
                   ' has no renewals to share.
                   Dim unsold = Insert("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou (perigrafh, enabled) VALUES ('Κατακερματισμός χωρίς συνδρομές', 1)")
                   ' NewService makes the service that this split item is set on.
                   Db.Exec("UPDATE [DEM_DB].m0_syndromes_yphresies SET katakermatismos_enabled = 1, nr01_eidous_katakermatismou = @p0 WHERE nr01 = @p1", unsold, NewService(0D, 100D, customer, item))
                   ' Editing this purchase must refresh the lists without an error.
                   Dim unsoldPurchase = Insert("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou_agores (nr01_eidous, hm_agoras, timh_agoras) VALUES (@p0, '2025-03-01', 300)", unsold)
                   ' The earlier year's cost as it stands before the edit: 600 over 1 renewal.
                   Db.Exec("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous (nr01_eidous, etos, kostos_tem, ananewseis) VALUES (@p0, 2025, 600, 1)", split)
                   ' Each row gives year:cost, joined with commas in year order; with no rows the
                   ' result is empty.
                   Dim cost = Function() String.Join(",", Db.Table("SELECT CONCAT(etos, ':', kostos_tem) FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous WHERE nr01_eidous = @p0 ORDER BY etos", split).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
                   Dim afterEdit = ""
                   Dim s = OpenSyndromes()
                   ' The purchase editor moves the date to the later year; the list branch drives
                   ' everything else.
                   Using w = Watch(Sub(d)
                                       Dim y = TryCast(d, Yphresies)
                                       If y Is Nothing Then
                                           ' Only the date changes, moving the purchase from the
                                           ' earlier year to the later one.
                                           DirectCast(d, Eidh_Katakermatismou_Agores_Add_Edit).DT_Hm_Agoras.DateTime = New Date(2026, 3, 1)
                                           DirectCast(d, Eidh_Katakermatismou_Agores_Add_Edit).BTN_OK.PerformClick()
                                           Return
                                       End If
                                       ' Split item rows carry their key in this column.
                                       Dim h = y.GV_List.LocateByDisplayText(0, y.GV_List.Columns("Κωδ. Υπηρεσίας Κατακερματισμού"), split.ToString)
                                       ' Relation 2 of the split item's master row is its
                                       ' purchases list.
                                       y.GV_List.ExpandMasterRow(h, 2)
                                       Dim dv = DirectCast(y.GV_List.GetDetailView(h, 2), DevExpress.XtraGrid.Views.Grid.GridView)
                                       ' The purchase buttons act on the focused view, so the
                                       ' detail view gets the focus.
                                       y.Grid_List.FocusedView = dv
                                       Focus(dv, purchase)
                                       y.BTN_Agores_Edit.PerformClick()
                                       ' Reads the yearly cost right after the edit, before the
                                       ' delete.
                                       afterEdit = cost()
                                       Focus(dv, purchase)
                                       ' Deleting the moved purchase leaves no cost in any year.
                                       y.BTN_Agores_Eidous_Delete.PerformClick()
                                       ' The split item without subscriptions is located in the
                                       ' same way.
                                       h = y.GV_List.LocateByDisplayText(0, y.GV_List.Columns("Κωδ. Υπηρεσίας Κατακερματισμού"), unsold.ToString)
                                       y.GV_List.ExpandMasterRow(h, 2)
                                       dv = DirectCast(y.GV_List.GetDetailView(h, 2), DevExpress.XtraGrid.Views.Grid.GridView)
                                       y.Grid_List.FocusedView = dv
                                       Focus(dv, unsoldPurchase)
                                       ' The same date change on a purchase with no renewals to
                                       ' share it.
                                       y.BTN_Agores_Edit.PerformClick()
                                       y.Close()
                                   End Sub)
                       s.BTN_Yphresies_Show.PerformClick()
                       Assert.False(w.SawText("STEP FAILED") OrElse w.SawText("Σφάλμα:"), w.Log)
                   End Using
                   ' The earlier year's row is gone and the later year carries 600 over its 1
                   ' renewal.
                   Assert.Equal("2026:600.00", afterEdit)
                   ' After the delete no yearly row is left.
                   Assert.Equal("", cost())
                   ' The purchase row itself is gone.
                   Assert.Equal(0L, Convert.ToInt64(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores WHERE nr01 = @p0", purchase)))
                   s.Close()
               End Sub)
    End Sub

End Class
