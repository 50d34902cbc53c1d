Imports System.Reflection
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Each Fact seeds rows of its own through Db, opens a screen through the main form's bar button,
''' works its controls and grid as a user would, and checks both the grid and the database. Codes
''' from Code keep one run's rows apart from rows that earlier runs left behind. Dialogs are
''' answered through the DialogWatcher's Answer and OnDialog, which the tests reassign between
''' steps.
''' </summary>
Public Class ItemsTests

    ''' <summary>
    ''' Shared by every test in the class, so codes stay distinct across the tests of one run. The
    ''' And mask keeps 0 to 1,048,575 of the tick count, so the start lies between 300,000 and
    ''' 1,348,575. For example, a TickCount of 5,000,000 (hex 4C4B40) masks to C4B40, which is
    ''' 805,696, and the start is 1,105,696.
    ''' </summary>
    Private Shared Seq As Integer = (Environment.TickCount And &HFFFFF) + 300000

    ''' <summary>An item of this test's own in i00 (active, no supplier/type/group), returning its nr01.</summary>
    Private Shared Function NewItem(pno As String, name As String, Optional barcode As String = "") As Integer
        ' p01 holds the barcode, and an empty one is stored when none is given. The price columns
        ' get fixed values: timh1 10, p610 12, timh2 20, timh3 15 and timh4 14. The markup test's
        ' worked prices start from p610 at 12, and it expects timh3 to stay 15.
        Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p01, p602, p62, p9907, p9901, p9902, p203, fpa, ths, timh1, p610, timh2, timh3, timh4, remfdate, remftime, remfuser) " &
                "VALUES (@p0, @p1, @p2, '0', '0', '0', '0', '0', 0, 0, '', 10, 12, 20, 15, 14, CURRENT_DATE, CURRENT_TIME, 'seed')", pno, name, barcode)
        ' Each test's pno comes from Code, so it names only this row. If a pno were reused, MAX
        ' would return the newest row holding it.
        Return CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i00 WHERE pno = @p0", pno))
    End Function

    ''' <summary>
    ''' Seq is raised before it is used, so consecutive calls give consecutive numbers and none
    ''' repeats within the run. With an empty prefix the code is purely numeric; warehouses,
    ''' characteristic codes and manufacturers use it that way.
    ''' </summary>
    Private Shared Function Code(prefix As String) As String
        Seq += 1
        Return prefix & Seq
    End Function

    ''' <summary>
    ''' Both sides are compared as strings, so an Integer nr01 matches a cell holding the same
    ''' digits as text. The first matching row handle is returned, and -1 when no row matches, which
    ''' the tests assert for rows that must be absent.
    ''' </summary>
    Private Shared Function Row(view As GridView, field As String, value As Object) As Integer
        For h = 0 To view.RowCount - 1
            If Convert.ToString(view.GetRowCellValue(h, field)) = Convert.ToString(value) Then Return h
        Next
        Return -1
    End Function

    ''' <summary>Types a value into a cell as a user does: focus the cell, open its editor, change the value.</summary>
    Private Shared Sub Edit(view As GridView, handle As Integer, field As String, value As Object)
        ' The order matters. The row and column must be focused before ShowEditor, or the editor
        ' opens on another cell. ActiveEditor exists only once ShowEditor has run. PostEditor then
        ' pushes the new value into the row, so the form's value-changed handling runs as it does
        ' for typing.
        view.FocusedRowHandle = handle
        view.FocusedColumn = view.Columns(field)
        view.ShowEditor()
        view.ActiveEditor.EditValue = value
        view.PostEditor()
    End Sub

    ''' <summary>Opens the grid's row menu on a cell as a right click does, and clicks the item with the given caption.</summary>
    Private Shared Sub RowMenu(view As GridView, handle As Integer, field As String, caption As String)
        ' Focus and the cleared selection are set first, and the cell is then selected through the
        ' view's non-public SelectCell. The form's menu handler therefore sees the same focused,
        ' selected cell that a right click leaves.
        view.FocusedRowHandle = handle
        view.FocusedColumn = view.Columns(field)
        view.ClearSelection()
        Gesture(view, "SelectCell", handle, view.Columns(field))
        ' A hit on a row cell of the given row and column is what a right click on that cell
        ' reports to the menu event.
        Dim hit As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo With {.HitTest = DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.RowCell, .RowHandle = handle, .Column = view.Columns(field)}
        ' A fresh, empty row menu is passed in, so only the items the form's handler adds are in
        ' it when the caption is looked up.
        Dim e As New PopupMenuShowingEventArgs(New DevExpress.XtraGrid.Menu.GridViewMenu(view), hit, GridMenuType.Row, Point.Empty)
        Gesture(view, "OnPopupMenuShowing", e)
        ' First throws if no item with that caption was added, so a missing menu entry fails the
        ' test here. GenerateClickEvent runs the item's click as a mouse click would.
        Gesture(e.Menu.Items.Cast(Of DevExpress.Utils.Menu.DXMenuItem)().First(Function(i) i.Caption = caption), "GenerateClickEvent")
    End Sub

    ''' <summary>A gallery image of this test's own in a category of its own: (category, image) nr01.</summary>
    Private Shared Function NewImage(name As String) As Tuple(Of Integer, Integer)
        ' Every call makes a new category, so a gallery filtered to it shows this one image only;
        ' the image-selection steps in PickImage and the first test depend on that.
        Db.Exec("INSERT INTO [DEM_DB].m0_image_gallery_categories (name) VALUES (@p0)", "Κατ " & name)
        ' The new category's nr01 is taken as the highest in the table, read right after the
        ' insert.
        Dim cat = CInt(Db.Scalar("SELECT MAX(nr01) FROM [DEM_DB].m0_image_gallery_categories"))
        ' The category column is written as text, the category's nr01 turned into a string. The
        ' picture is a 40-by-30 JPEG from Db.Jpeg.
        Db.Exec("INSERT INTO [DEM_DB].m0_image_gallery (name, category, pic) VALUES (@p0, @p1, @p2)", name, cat.ToString, Db.Jpeg())
        Return Tuple.Create(cat, CInt(Db.Scalar("SELECT MAX(nr01) FROM [DEM_DB].m0_image_gallery")))
    End Function

    ''' <summary>When Image_Set opens, picks the category and clicks the image in its gallery, then presses its button.</summary>
    Private Shared Sub PickImage(w As DialogWatcher, cat As Integer, img As Integer)
        ' Answer gives Nothing for Image_Set, leaving that dialog to the OnDialog steps, and
        ' Cancel for any other dialog that appears meanwhile.
        w.Answer = Function(d) If(TypeOf d Is Image_Set, CType(Nothing, DialogResult?), DialogResult.Cancel)
        w.OnDialog = Sub(d)
                         Dim pick = TryCast(d, Image_Set)
                         If pick Is Nothing Then Return
                         ' BeginInvoke queues the steps on the dialog's UI thread, so they run
                         ' after OnDialog returns rather than inside it.
                         pick.BeginInvoke(Sub()
                                              pick.LUE_Kathgories.EditValue = cat
                                              Dim lv = pick.Image_Gallery.Controls.OfType(Of ListView)().First()
                                              ' A list item is matched through the GalleryItem
                                              ' stored in its Tag, whose own Tag holds the image's
                                              ' nr01. Both sides are compared as strings, and
                                              ' First throws if the image is not in the shown
                                              ' category.
                                              lv.Items.Cast(Of ListViewItem)().First(Function(i) DirectCast(i.Tag, DevExpress.XtraBars.Ribbon.GalleryItem).Tag.ToString = img.ToString).Selected = True
                                              ' Pressing save with the image selected is what
                                              ' makes the item's link; the tests check it in
                                              ' m0_image_apothikhs.
                                              pick.BTN_Save.PerformClick()
                                          End Sub)
                     End Sub
    End Sub

    ''' <summary>
    ''' Returns the p02 codes linked under a main code in i36, sorted and joined by commas. For
    ''' example, links to RB1001 and RC1002 give "RB1001,RC1002", and no links give an empty string.
    ''' </summary>
    Private Shared Function Links(main As String) As String
        Return String.Join(",", Db.Table("SELECT p02 FROM [PEG_DB].i36 WHERE p01 = @p0 ORDER BY p02", main).Rows.Cast(Of DataRow)().Select(Function(r) r("p02").ToString))
    End Function


    ''' <summary>Saves the grid's filter twice under one name, with a different filter each time: the filter just saved is
    ''' the one applied.</summary>
    Private Shared Sub SaveFilterTwiceUnderOneName(w As DialogWatcher, view As GridView, save As DevExpress.XtraBars.BarButtonItem, name As String, pno As String)
        ' Only messages seen after this point are checked for the unexpected-error text, so
        ' earlier dialogs of the test do not count.
        Dim before = w.Seen.Count
        ' Every dialog the save raises, the name prompt and any confirmation, is answered OK.
        w.Answer = Function(d) DialogResult.OK
        w.OnDialog = Sub(d)
                         ' The name prompt is a message box form with an editor in it; the first
                         ' BaseEdit found is where the filter's name goes.
                         Dim ed = Ui.AllControls(d).OfType(Of DevExpress.XtraEditors.BaseEdit)().FirstOrDefault()
                         If TypeOf d Is DevExpress.XtraEditors.XtraMessageBoxForm AndAlso ed IsNot Nothing Then ed.EditValue = name
                     End Sub
        ' The first filter keeps only this test's item and the second excludes it, so the two
        ' saves under one name differ in their filter text.
        For Each flt In {"[Κωδικός] = '" & pno & "'", "[Κωδικός] <> '" & pno & "'"}
            view.ActiveFilterString = flt
            save.PerformClick()
            ' After each save the view must still apply the filter just saved, not the one stored
            ' first under that name.
            Assert.Equal(flt, view.ActiveFilterString)
        Next
        ' Both saves are kept as rows of type Filter under the same name, so the count is 2.
        Assert.Equal(2L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_settings_layout_filters WHERE type = 'Filter' AND name = @p0", name)))
        ' w.Log is the assertion's message, so a failure shows what the dialogs said.
        Assert.False(w.Seen.Skip(before).Any(Function(s) s.Contains("Μη Αναμενόμενο Σφάλμα")), w.Log)
        ' OnDialog is cleared and the filter removed so later steps of the calling test see
        ' neither the name prompt handling nor the filter.
        w.OnDialog = Nothing
        view.ActiveFilterString = ""
    End Sub

    ''' <summary>A subgroup, a numeric warehouse and an in/out movement code pair of the test's own; returns (subgroup, warehouse, in, out).</summary>
    Private Shared Function NewStockSetup(t As String) As String()
        ' The subgroup row in i22 points at the group just made through MAX(nr01) of i21.
        Db.Exec("INSERT INTO [PEG_DB].i21 (p00) VALUES (@p0)", "Ομάδα " & t)
        Db.Exec("INSERT INTO [PEG_DB].i22 (p00, p01) VALUES (@p0, (SELECT MAX(nr01) FROM [PEG_DB].i21))", "Υποομάδα " & t)
        ' An empty prefix makes the warehouse code purely numeric, which the summary above calls a
        ' numeric warehouse.
        Dim wh = Code("")
        Db.Exec("INSERT INTO [PEG_DB].i16 (p00, p01) VALUES (@p0, @p1)", wh, "Αποθήκη " & wh)
        Db.Exec("INSERT INTO [PEG_DB].i15 (p01, p02, p03, p04) VALUES (@p0, 'Εισαγωγή', 1, 0), (@p1, 'Εξαγωγή', 0, 1)", "I" & wh, "O" & wh)
        ' The result is indexed by position: 0 is the subgroup nr01, 1 the warehouse, 2 the in
        ' code and 3 the out code.
        Return {Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i22").ToString, wh, "I" & wh, "O" & wh}
    End Function

    Private Shared Function Move(pno As String, kind As String, wh As String, qty As Integer, days As Integer) As Integer
        ' The movement is dated days from today, so negative days fall before today and positive
        ' ones after it. The new row's nr01 is returned for the serial-number rows that point at
        ' it.
        Db.Exec("INSERT INTO [PEG_DB].i01 (p01, p05, p610, p03, p012, p013, p07) VALUES (@p0, @p1, @p2, @p3, 1, DATE_ADD(CURRENT_DATE, INTERVAL @p4 DAY), 1)", pno, kind, wh, qty, days)
        Return CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i01"))
    End Function

    ''' <summary>Calls the non-public method a user's gesture goes through (a right click's menu, a double click on a grid row,
    ''' a click or a file dropped on a control).</summary>
    Private Shared Sub Gesture(target As Object, method As String, ParamArray args() As Object)
        ' The search climbs from the runtime type to its bases and stops at the first type that
        ' itself declares a non-public instance method of that name; DeclaredOnly keeps each step
        ' to one type.
        Dim t = target.GetType()
        Do Until t Is Nothing OrElse t.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly) IsNot Nothing
            t = t.BaseType
        Loop
        ' If no type in the chain declares the method, t ends as Nothing and this call throws. Two
        ' overloads of that name declared in the same type make GetMethod throw
        ' AmbiguousMatchException. args must match the method's parameters in count and order.
        t.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly).Invoke(target, args)
    End Sub

    ''' <summary>Items master: the list shows a new item with its stock balance; edits in the grid are saved to i00,
    ''' a barcode another item holds is refused, and an image from the gallery is linked to the item.</summary>
    <Fact>
    Public Sub Items_list_saves_grid_edits_refuses_a_taken_barcode_and_links_an_image()
        Ui.Run(Sub()
                   Db.Connect()
                   ' Two items are used: the test's own, and another whose barcode the first is
                   ' later given.
                   Dim pno = Code("EA"), other = Code("EB")
                   Dim id = NewItem(pno, "Είδος " & pno)
                   ' Only this item holds the barcode BC plus its code, so typing it into the
                   ' first item must be refused.
                   NewItem(other, "Άλλο " & other, "BC" & other)
                   ' The balance of 7 in i01_tot2 is what the list's balance column is expected to
                   ' show for the new item.
                   Db.Exec("INSERT INTO [PEG_DB].i01_tot2 (code, ypolp) VALUES (@p0, 7)", pno)
                   ' A family of the item's, and a subfamily of it whose code no family has.
                   Db.Exec("INSERT INTO [PEG_DB].i29 (p00, p01) VALUES (@p0, '0')", "Οικογένεια " & pno)
                   ' The family's nr01 is read as text, because it goes into the item's p910 and
                   ' the subfamily's p01.
                   Dim fam = Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i29").ToString
                   ' Taking 1000 above the higher of the two maxima gives a code that neither
                   ' table holds yet. For example, maxima of 40 in i29 and 55 in i30 give 1055.
                   Dim subfam = (CLng(Db.Scalar("SELECT GREATEST((SELECT IFNULL(MAX(nr01), 0) FROM [PEG_DB].i29), (SELECT IFNULL(MAX(nr01), 0) FROM [PEG_DB].i30))")) + 1000).ToString
                   ' The subfamily gets that code as its nr01 explicitly, and its p01 names the
                   ' item's family.
                   Db.Exec("INSERT INTO [PEG_DB].i30 (nr01, p00, p01) VALUES (@p0, @p1, @p2)", subfam, "Υποοικογένεια " & pno, fam)
                   Db.Exec("UPDATE [PEG_DB].i00 SET p910 = @p0 WHERE nr01 = @p1", fam, id)
                   Dim gal = NewImage("Εικ " & pno)
                   ' The watcher stays active for the whole screen session and is disposed when
                   ' the Using block ends.
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Apothikh.PerformClick()
                       Dim f = Ui.Forms.Eidh_Apothikhs
                       f.BTN_Refresh.PerformClick()
                       ' A negative handle means the refresh did not bring the item in. The
                       ' assertion's message carries the dialog log.
                       Dim h = Row(f.GV_List, "Κωδικός", pno)
                       Assert.True(h >= 0, "item not listed " & w.Log)
                       Assert.Equal(7D, CDec(f.GV_List.GetRowCellValue(h, "Υπόλοιπο Αποθηκών")))
                       ' The list grid holds an inner DataGridView, and its Ενεργό cell is read
                       ' directly to check that the new item shows as active.
                       Dim dgv = Ui.AllControls(f.Grid_List).OfType(Of DataGridView)().First()
                       Ui.Pump(200)
                       Assert.Equal(True, dgv(dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText = "Ενεργό").Index, h).Value)
                       ' Editing is switched on before the four Edit calls. Each change adds one
                       ' to TXT_Changed_Values, so the count is 4 before saving.
                       f.CHK_Enable_Edit.Checked = True
                       Edit(f.GV_List, h, "Περιγραφή", "Νέα Περιγραφή " & pno)
                       Edit(f.GV_List, h, "Τιμή Λιανικής", 25.5)
                       Edit(f.GV_List, h, "Ενεργό", "0")
                       Edit(f.GV_List, h, "Barcode", "BC" & other)
                       Assert.Equal("4", f.TXT_Changed_Values.EditValue.ToString)
                       ' Saving writes the description, the retail price and the active flag to
                       ' i00. The taken barcode is not written, so p01 stays empty and the program
                       ' reports that not every value was saved.
                       f.BTN_Save_To_DB.PerformClick()
                       Ui.Pump(400)
                       Dim r = Db.Table("SELECT name, timh2, p203, p01, remuser FROM [PEG_DB].i00 WHERE nr01 = @p0", id).Rows(0)
                       Assert.Equal("Νέα Περιγραφή " & pno, r("name"))
                       Assert.Equal(25.5D, CDec(r("timh2")))
                       ' p203 is expected true after the Ενεργό cell was given "0"; the test keeps
                       ' that expectation as it stands.
                       Assert.True(CBool(r("p203")))
                       Assert.Equal("", r("p01").ToString)
                       ' remuser is the name Db.Connect logged in with, its default "tester".
                       Assert.Equal("tester", r("remuser").ToString)
                       Assert.True(w.SawText("Δεν ολοκληρώθηκε επιτυχώς η αποθήκευση όλων των τιμών."), w.Log)
                       ' The refused barcode is the one change left pending, so the counter drops
                       ' from 4 to 1.
                       Assert.Equal("1", f.TXT_Changed_Values.EditValue.ToString)
                       ' A subfamily code typed into the subfamily column is taken as it is.
                       Edit(f.GV_List, h, "Υποοικογένεια", subfam)
                       ' The typed code is carried into the subfamily-code column as typed, even
                       ' though it is an explicit nr01 that no family row has.
                       Assert.Equal(subfam, f.GV_List.GetRowCellValue(h, "Κωδικός Υποοικογένειας").ToString)
                       f.BTN_Save_To_DB.PerformClick()
                       Ui.Pump(400)
                       Assert.Equal(subfam, Db.Scalar("SELECT p911 FROM [PEG_DB].i00 WHERE nr01 = @p0", id).ToString)

                       ' From here, message boxes are answered No and any other dialog Cancel,
                       ' until PickImage or later steps set their own answers.
                       w.Answer = Function(d) If(DialogWatcher.IsMessageBox(d), DialogResult.No, DialogResult.Cancel)
                       f.CHK_Enable_Edit.Checked = False
                       Ui.Pump(300)
                       ' The image column is made visible so RowMenu can focus a cell in it.
                       f.GV_List.Columns("Εικόνα").Visible = True
                       ' An image clicked in one category no longer counts once another category is shown: select is refused.
                       Dim gal2 = NewImage("Εικ2 " & pno)
                       ' PickImage is called for its Answer setting, which leaves Image_Set to
                       ' OnDialog; the OnDialog it sets is replaced just below.
                       PickImage(w, gal.Item1, gal.Item2)
                       w.OnDialog = Sub(d)
                                        Dim pick = TryCast(d, Image_Set)
                                        If pick Is Nothing Then Return
                                        pick.BeginInvoke(Sub()
                                                             pick.LUE_Kathgories.EditValue = gal.Item1
                                                             ' The first item of the first category is selected,
                                                             ' and the category is then changed to the second one
                                                             ' before saving, so the earlier selection must no
                                                             ' longer count.
                                                             pick.Image_Gallery.Controls.OfType(Of ListView)().First().Items(0).Selected = True
                                                             pick.LUE_Kathgories.EditValue = gal2.Item1
                                                             pick.BTN_Save.PerformClick()
                                                             ' If the save was refused, the dialog is closed so
                                                             ' the row-menu call can return.
                                                             If pick.DialogResult <> DialogResult.OK Then pick.Close()
                                                         End Sub)
                                    End Sub
                       ' The refused selection leaves no row in m0_image_apothikhs for the item.
                       RowMenu(f.GV_List, h, "Εικόνα", "Ορισμός Εικόνας")
                       Assert.True(w.SawText("Δεν έχετε επιλέξει εικόνα."), w.Log)
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = @p0", id)))
                       ' This time the image is selected in its own category and saved, so the
                       ' link is written.
                       PickImage(w, gal.Item1, gal.Item2)
                       RowMenu(f.GV_List, h, "Εικόνα", "Ορισμός Εικόνας")
                       ' The stored nr01_image is the gallery image's nr01 returned by NewImage.
                       Assert.Equal(gal.Item2, CInt(Db.Scalar("SELECT nr01_image FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = @p0", id)))
                       ' The grid row picks up the linked image's name without a refresh.
                       Assert.Equal("Εικ " & pno, f.GV_List.GetRowCellValue(h, "Περιγραφή Εικόνας").ToString)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Items with technical characteristics: after a group and subgroup are chosen, the list shows one column per
    ''' characteristic of the subgroup's set; values picked in two of them are written as i39 rows of the item, and an
    ''' image from the gallery is linked to it. Refreshing with no subgroup gives the program's message.</summary>
    <Fact>
    Public Sub Technical_characteristics_are_written_to_i39_and_an_image_is_linked()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim pno = Code("TX")
                   ' The group's nr01 is read back, and the subgroup and the set point at it as
                   ' text.
                   Db.Exec("INSERT INTO [PEG_DB].i21 (p00) VALUES (@p0)", "Ομάδα " & pno)
                   Dim grp = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i21"))
                   Db.Exec("INSERT INTO [PEG_DB].i22 (p00, p01) VALUES (@p0, @p1)", "Υποομάδα " & pno, grp.ToString)
                   Dim sub1 = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i22"))
                   ' The set is tied to both the group (p010) and the subgroup (p011); that is how
                   ' the form finds its characteristic columns once this subgroup is chosen.
                   Db.Exec("INSERT INTO [PEG_DB].i54 (p010, p011, p02) VALUES (@p0, @p1, @p2)", grp.ToString, sub1.ToString, "Σετ " & pno)
                   Dim setId = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i54"))
                   Dim vals As New List(Of Integer)
                   ' Each characteristic gets a numeric code, an i53 row named after it,
                   ' membership of the set in i55, and one value in i60. vals keeps the values'
                   ' nr01 in the loop's order, Ισχύς first.
                   For Each ch In {"Ισχύς", "Χρώμα"}
                       Dim chCode = Code("")
                       Db.Exec("INSERT INTO [PEG_DB].i53 (p01, p02, tax) VALUES (@p0, @p1, 1)", chCode, ch & " " & pno)
                       Db.Exec("INSERT INTO [PEG_DB].i55 (p01, p02) VALUES (@p0, @p1)", setId.ToString, chCode)
                       Db.Exec("INSERT INTO [PEG_DB].i60 (p01, p02) VALUES (@p0, @p1)", chCode, ch & " Α")
                       vals.Add(CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i60")))
                   Next
                   ' The item is placed in the group and subgroup through p9901 and p9902, as
                   ' text.
                   Dim id = NewItem(pno, "Ακουστικό " & pno)
                   Db.Exec("UPDATE [PEG_DB].i00 SET p9901 = @p0, p9902 = @p1 WHERE nr01 = @p2", grp.ToString, sub1.ToString, id)
                   Dim gal = NewImage("Εικ " & pno)
                   ' A manufacturer whose name holds an apostrophe, and a second group with a set of its own.
                   Dim mfr = Code("")
                   ' The apostrophe in the name tests that the manufacturer chosen by name in the
                   ' grid is still found and saved by its code.
                   Db.Exec("INSERT INTO [PEG_DB].i49 (p01, p02) VALUES (@p0, @p1)", mfr, "O'Neil " & pno)
                   ' The second group has a subgroup and a set of its own, used only when both
                   ' groups are checked together.
                   Db.Exec("INSERT INTO [PEG_DB].i21 (p00) VALUES (@p0)", "Ομάδα Β " & pno)
                   Dim grp2 = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i21"))
                   Db.Exec("INSERT INTO [PEG_DB].i22 (p00, p01) VALUES (@p0, @p1)", "Υποομάδα Β " & pno, grp2.ToString)
                   Db.Exec("INSERT INTO [PEG_DB].i54 (p010, p011, p02) VALUES (@p0, (SELECT MAX(nr01) FROM [PEG_DB].i22), @p1)", grp2.ToString, "Σετ Β " & pno)
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Apothikh_Me_Texn_Xar.PerformClick()
                       Dim f = Ui.Forms.Eidh_Texn_Xar
                       ' With no subgroup chosen, the refresh shows the program's message instead
                       ' of a list.
                       f.BTN_Refresh.PerformClick()
                       Ui.Pump(300)
                       Assert.True(w.SawText("Δεν έχετε επιλέξει Υποομάδα Ειδών"), w.Log)
                       ' The group checklist takes its value as text; two groups are later given
                       ' as a comma-and-space list.
                       f.CHK_Omades_Eidwn.EditValue = grp.ToString
                       f.LUE_Ypoomades_Eidwn.EditValue = sub1
                       f.BTN_Refresh.PerformClick()
                       Dim h = Row(f.GV_List, "Κωδικός", pno)
                       Assert.True(h >= 0, "item not listed " & w.Log)
                       f.CHK_Enable_Edit.Checked = True
                       ' The characteristic columns are named after the i53 names, so the column
                       ' names carry this test's code. Each value is typed as the i60 nr01.
                       Edit(f.GV_List, h, "Ισχύς " & pno, vals(0))
                       Edit(f.GV_List, h, "Χρώμα " & pno, vals(1))
                       ' The manufacturer is typed by name, and the save must store its numeric
                       ' code in p9907.
                       Edit(f.GV_List, h, "Κατασκευαστής", "O'Neil " & pno)
                       f.BTN_Save_To_DB.PerformClick()
                       Ui.Pump(300)
                       Assert.True(w.SawText("Η αποθήκευση τιμών ολοκληρώθηκε επιτυχώς."), w.Log)
                       Assert.Equal(mfr, Db.Scalar("SELECT p9907 FROM [PEG_DB].i00 WHERE nr01 = @p0", id).ToString)
                       ' Sorting on p08 as a number puts the rows in the order the values were
                       ' created, which is the order of vals.
                       Dim rows = Db.Table("SELECT p01, p07, p08 FROM [PEG_DB].i39 WHERE i00 = @p0 ORDER BY CAST(p08 AS UNSIGNED)", id)
                       Assert.Equal(2, rows.Rows.Count)
                       Assert.Equal({pno, pno}, rows.Rows.Cast(Of DataRow)().Select(Function(r) r("p01").ToString))
                       ' Every i39 row carries the set's nr01 in p07 and the item's code in p01.
                       Assert.Equal({setId.ToString, setId.ToString}, rows.Rows.Cast(Of DataRow)().Select(Function(r) r("p07").ToString))
                       Assert.Equal(vals.Select(Function(v) v.ToString), rows.Rows.Cast(Of DataRow)().Select(Function(r) r("p08").ToString))
                       f.CHK_Enable_Edit.Checked = False
                       ' Editing is off again, and the image is then linked through the row menu
                       ' as in the first test.
                       PickImage(w, gal.Item1, gal.Item2)
                       RowMenu(f.GV_List, h, "Εικόνα", "Ορισμός Εικόνας")
                       Assert.Equal(gal.Item2, CInt(Db.Scalar("SELECT nr01_image FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = @p0", id)))
                       ' With two groups checked, the subgroup's characteristics are still found and shown.
                       f.CHK_Omades_Eidwn.EditValue = grp.ToString & ", " & grp2.ToString
                       ' Clearing the subgroup first makes sub1 a new value even though it was
                       ' already selected.
                       f.LUE_Ypoomades_Eidwn.EditValue = Nothing
                       f.LUE_Ypoomades_Eidwn.EditValue = sub1
                       f.BTN_Refresh.PerformClick()
                       h = Row(f.GV_List, "Κωδικός", pno)
                       ' The column must exist before its value is read; the log is the message if
                       ' it does not.
                       Assert.True(f.GV_List.Columns("Ισχύς " & pno) IsNot Nothing, w.Log)
                       Assert.Equal(vals(0).ToString, f.GV_List.GetRowCellValue(h, "Ισχύς " & pno).ToString)
                       ' The saved filter must work on this screen's grid as on the others.
                       SaveFilterTwiceUnderOneName(w, f.GV_List, f.BTN_Save_Filter, "Φίλτρο " & pno, pno)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Markup pricing: the settings dialog refuses a second price band below the first and stores the retail list's
    ''' markup; an item's own markup typed in the grid is saved to m0_eidh_markup, the proposed retail price follows
    ''' (cost + markup) with VAT, and saving the new prices writes it to i00. The price-list picker returns the chosen list.
    ''' The settings dialog lays its editors out apart, each whole.</summary>
    <Fact>
    Public Sub Markup_settings_and_item_markup_give_the_new_retail_price()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim pno = Code("MU")
                   Dim id = NewItem(pno, "Είδος " & pno)
                   ' An i13 row coded with the current Seq, which is also this item's code number,
                   ' gives a VAT of 24 in p03. The item's fpa is then pointed at that code.
                   Db.Exec("INSERT INTO [PEG_DB].i13 (p01, p03) VALUES (@p0, 24)", Seq.ToString)
                   Db.Exec("UPDATE [PEG_DB].i00 SET fpa = @p0 WHERE nr01 = @p1", Seq, id)
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Eidh_Markup.PerformClick()
                       Dim f = Ui.Forms.Eidh_markup
                       ' Answer gives Nothing for the settings dialog, leaving it to OnDialog, and
                       ' OK for any other dialog, including the refusal message.
                       w.Answer = Function(d) If(TypeOf d Is Eidh_Markup_Settings, CType(Nothing, DialogResult?), DialogResult.OK)
                       ' laidOut is captured by the queued steps and read after the settings
                       ' button returns.
                       Dim laidOut = False
                       w.OnDialog = Sub(d)
                                        Dim st = TryCast(d, Eidh_Markup_Settings)
                                        If st Is Nothing Then Return
                                        st.BeginInvoke(Sub()
                                                           ' Every BaseEdit of the dialog is checked with
                                                           ' Ui.SeenWhole before any value is changed.
                                                           laidOut = Ui.AllControls(st).OfType(Of DevExpress.XtraEditors.BaseEdit)().All(AddressOf Ui.SeenWhole)
                                                           ' The values set here are the base-price field
                                                           ' i00.p610, a markup of 20, and bands of 100 and 50,
                                                           ' so band 2 is below band 1.
                                                           st.LUE_List.EditValue = 1
                                                           st.LUE_Timh_Bashs.EditValue = "i00.p610"
                                                           st.SPIN_Markup.EditValue = 20D
                                                           st.SPIN_Max_Price_1.EditValue = 100D
                                                           st.SPIN_Max_Price_2.EditValue = 50D
                                                           ' This first OK must be refused with the message
                                                           ' about Τιμή 2, leaving the dialog open.
                                                           st.BTN_OK.PerformClick()
                                                           ' Raising band 2 to 1000 and the rounding to 2
                                                           ' decimals lets the second OK store the settings.
                                                           ' Cancel then closes the dialog if OK left it open.
                                                           st.SPIN_Max_Price_2.EditValue = 1000D
                                                           For Each sp In {st.SPIN_Round_Decimals_1, st.SPIN_Round_Decimals_2, st.SPIN_Round_Decimals_3}
                                                               sp.EditValue = 2D
                                                           Next
                                                           st.BTN_OK.PerformClick()
                                                           st.BTN_Cancel.PerformClick()
                                                       End Sub)
                                    End Sub
                       f.BTN_Rythmish_Markup.PerformClick()
                       Assert.True(laidOut, "the settings dialog's editors are not laid out apart")
                       Assert.True(w.SawText("Η Τιμή 2 πρέπει να είναι μεγαλύτερη από την Τιμή 1"), w.Log)
                       Dim st0 = Db.Table("SELECT markup, max_price_1, max_price_2, pedio_timhs_agoras FROM [DEM_DB].m0_eidh_markup_settings WHERE type = 'Λιανική'").Rows(0)
                       ' The stored retail settings must hold the markup of 20 and the bands of
                       ' 100 and 1000, the corrected value and not the refused 50.
                       Assert.Equal({20D, 100D, 1000D}, {CDec(st0("markup")), CDec(st0("max_price_1")), CDec(st0("max_price_2"))})
                       ' From here every dialog is answered OK.
                       w.Answer = Function(d) DialogResult.OK
                       Dim h = Row(f.GV_List, "Κωδικός", pno)
                       Assert.True(h >= 0, "item not listed " & w.Log)
                       f.CHK_Enable_Edit.Checked = True
                       ' Switching the item to markup pricing gives the retail list's 20 on the
                       ' cost p610 of 12, with VAT 24: 12 × 1.20 = 14.4, and 14.4 × 1.24 = 17.856,
                       ' rounded to 17.86.
                       Edit(f.GV_List, h, "Υπολογισμός Τιμών από Markup", "1")
                       Assert.Equal(17.86D, CDec(f.GV_List.GetRowCellValue(h, "Νέα Τιμή Λιανικής")))
                       ' The item's own markup of 50 replaces the list's: 12 × 1.50 = 18, and 18 ×
                       ' 1.24 = 22.32.
                       Edit(f.GV_List, h, "Markup Λιανικής", 50)
                       Assert.Equal(22.32D, CDec(f.GV_List.GetRowCellValue(h, "Νέα Τιμή Λιανικής")))
                       ' The save writes the item's markup row, flagged enabled, with 50 as
                       ' markup_l.
                       f.BTN_Save_To_DB.PerformClick()
                       Ui.Pump(300)
                       Dim m = Db.Table("SELECT enabled, markup_l FROM [DEM_DB].m0_eidh_markup WHERE nr01_eidous = @p0", id).Rows(0)
                       Assert.True(CBool(m("enabled")))
                       Assert.Equal(50D, CDec(m("markup_l")))
                       ' After a refresh with editing off, the stored markup must still give
                       ' 22.32.
                       f.CHK_Enable_Edit.Checked = False
                       f.BTN_Refresh.PerformClick()
                       h = Row(f.GV_List, "Κωδικός", pno)
                       Assert.Equal(22.32D, CDec(f.GV_List.GetRowCellValue(h, "Νέα Τιμή Λιανικής")))
                       ' Saving the new prices writes 22.32 to timh2. timh3 keeps the 15 that
                       ' NewItem gave it.
                       f.BTN_Save_New_Times.PerformClick()
                       Dim r = Db.Table("SELECT timh2, timh3 FROM [PEG_DB].i00 WHERE nr01 = @p0", id).Rows(0)
                       Assert.Equal(22.32D, CDec(r("timh2")))
                       Assert.Equal(15D, CDec(r("timh3")))
                       SaveFilterTwiceUnderOneName(w, f.GV_List, f.BTN_Save_Filter, "Φίλτρο " & pno, pno)
                       f.Close()

                       ' The price-list picker is shown on its own; Answer gives Nothing for it so
                       ' OnDialog chooses list 2 and saves.
                       w.Answer = Function(d) If(TypeOf d Is Eidh_markup_epilogh_timokatalogou, CType(Nothing, DialogResult?), DialogResult.OK)
                       w.OnDialog = Sub(d)
                                        Dim pl = TryCast(d, Eidh_markup_epilogh_timokatalogou)
                                        If pl IsNot Nothing Then pl.BeginInvoke(Sub()
                                                                                    pl.LUE_List.EditValue = 2
                                                                                    pl.BTN_Save.PerformClick()
                                                                                End Sub)
                                    End Sub
                       Dim pick = Ui.Forms.Eidh_markup_epilogh_timokatalogou
                       ' ShowDialog returns OK once the save runs, and Return_ID holds the list
                       ' picked.
                       Assert.Equal(DialogResult.OK, pick.ShowDialog())
                       Assert.Equal(2, pick.Return_ID)
                       pick.Dispose()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Special item codes: a code added for the focused item is stored in i08 and shown under the item; the same code
    ''' for another item is refused with the item that holds it; an edit changes it and a confirmed delete removes it.</summary>
    <Fact>
    Public Sub Special_codes_are_added_refused_when_taken_edited_and_deleted()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim pno = Code("SK"), other = Code("SL")
                   NewItem(pno, "Είδος " & pno)
                   NewItem(other, "Είδος " & other)
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Epipleon_Kwdikoi_Eidwn.PerformClick()
                       Ui.Pump(300)
                       Dim f = Ui.Forms.Eidikoi_Kwdikoi_Eidwn
                       ' typed is read by the queued steps at each dialog, so reassigning it
                       ' changes what the next add or edit dialog enters.
                       Dim special = "SP" & pno
                       Dim typed = special
                       ' Answer gives Nothing for the add/edit dialog, leaving it to OnDialog, and
                       ' Yes for message boxes such as the delete confirmation.
                       w.Answer = Function(d) If(TypeOf d Is Eidikoi_Kwdikoi_Eidwn_Add_Edit, CType(Nothing, DialogResult?), DialogResult.Yes)
                       w.OnDialog = Sub(d)
                                        Dim ae = TryCast(d, Eidikoi_Kwdikoi_Eidwn_Add_Edit)
                                        If ae Is Nothing Then Return
                                        ae.BeginInvoke(Sub()
                                                           ae.TXT_Eidikos_Kwdikos.Text = typed
                                                           ae.BTN_OK.PerformClick()
                                                           ' If OK was refused, Cancel closes the dialog so the
                                                           ' button click returns.
                                                           If ae.DialogResult <> DialogResult.OK Then ae.BTN_Cancel.PerformClick()
                                                       End Sub)
                                    End Sub
                       ' The add acts on the focused item, which is the test's own.
                       f.GV_List.FocusedRowHandle = Row(f.GV_List, "Κωδικός", pno)
                       f.BTN_Code_add.PerformClick()
                       ' The new i08 row links pe01, the item code, to pe02, the special code. Its
                       ' nr01 is kept for the edit and delete steps.
                       Dim id = CInt(Db.Scalar("SELECT nr01 FROM [PEG_DB].i08 WHERE pe01 = @p0 AND pe02 = @p1", pno, special))
                       ' The detail view under the focused item row shows its special codes, and
                       ' its focused row is the one just added.
                       Dim detail = DirectCast(f.GV_List.GetDetailView(f.GV_List.FocusedRowHandle, 0), DevExpress.XtraGrid.Views.Grid.GridView)
                       Assert.Equal(special, detail.GetRowCellValue(detail.FocusedRowHandle, "Ειδικός Κωδικός").ToString)

                       ' The same special code for the other item must be refused, with the
                       ' holder's code in the message, and no i08 row is added for it.
                       f.GV_List.FocusedRowHandle = Row(f.GV_List, "Κωδικός", other)
                       f.BTN_Code_add.PerformClick()
                       Assert.True(w.SawText("Ο Ειδικός Κωδικός υπάρχει ήδη στο είδος με κωδικό [" & pno & "]."), w.Log)
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [PEG_DB].i08 WHERE pe01 = @p0", other)))

                       ' A code longer than the 50 characters kept, whose first 50 are another item's code, is refused too.
                       Dim long50 = special.PadRight(50, "0"c)
                       Db.Exec("INSERT INTO [PEG_DB].i08 (pe01, pe02) VALUES (@p0, @p1)", pno, long50)
                       ' typed is 52 characters. Its first 50 equal the stored code, so adding it
                       ' for the other item, still focused, must be refused.
                       typed = long50 & "12"
                       f.BTN_Code_add.PerformClick()
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [PEG_DB].i08 WHERE pe01 = @p0", other)))
                       ' The 50-character row is removed so only the special code remains for the
                       ' edit and delete steps.
                       Db.Exec("DELETE FROM [PEG_DB].i08 WHERE pe01 = @p0 AND pe02 = @p1", pno, long50)

                       ' Focusing the detail view makes the edit act on the special code's row,
                       ' which is renamed with E appended.
                       typed = special & "E"
                       detail.Focus()
                       f.BTN_Code_Edit.PerformClick()
                       Assert.Equal(typed, Db.Scalar("SELECT pe02 FROM [PEG_DB].i08 WHERE nr01 = @p0", id).ToString)
                       Assert.Equal(typed, detail.GetRowCellValue(detail.FocusedRowHandle, "Ειδικός Κωδικός").ToString)

                       ' Answering No to the delete confirmation must keep the row.
                       w.Answer = Function(d) DialogResult.No
                       f.BTN_Code_Delete.PerformClick()
                       Assert.Equal(1L, CLng(Db.Scalar("SELECT COUNT(*) FROM [PEG_DB].i08 WHERE nr01 = @p0", id)))
                       w.Answer = Function(d) DialogResult.Yes
                       f.BTN_Code_Delete.PerformClick()
                       ' The delete must go through without the in-editing message.
                       Assert.False(w.SawText("Η εγγραφή βρίσκεται σε επεξεργασία"), w.Log)
                       Assert.True(w.SawText("Η διαγραφή ολοκληρώθηκε επιτυχώς."), w.Log)
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [PEG_DB].i08 WHERE nr01 = @p0", id)))
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Related items: the dialog refuses the main item itself and an item already listed, and stores the links in i36;
    ''' editing removes a link; deleting a related item from a main item's row removes its link under that main item only.</summary>
    <Fact>
    Public Sub Related_items_are_linked_edited_and_unlinked()
        Ui.Run(Sub()
                   Db.Connect()
                   ' Four items: a is the main item of the new links, and d already has b linked
                   ' under it in i36.
                   Dim a = Code("RA"), b = Code("RB"), c = Code("RC"), d = Code("RD")
                   For Each p In {a, b, c, d}
                       NewItem(p, "Είδος " & p)
                   Next
                   Db.Exec("INSERT INTO [PEG_DB].i36 (p01, p02, p03, p04) VALUES (@p0, @p1, '2', '0')", d, b)
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Sysxetizomena_Eidh.PerformClick()
                       Dim f = Ui.Forms.Eidh_Sysxetizomena_Eidh
                       ' fill is declared before OnDialog, so the handler calls whichever steps
                       ' are assigned when each dialog opens.
                       Dim fill As Action(Of Eidh_Sysxetizomena_Eidh_Add_Edit) = Nothing
                       ' Answer gives Nothing for the add/edit dialog, leaving it to OnDialog, and
                       ' Yes for every message and confirmation.
                       w.Answer = Function(x) If(TypeOf x Is Eidh_Sysxetizomena_Eidh_Add_Edit, CType(Nothing, DialogResult?), DialogResult.Yes)
                       w.OnDialog = Sub(x)
                                        Dim ae = TryCast(x, Eidh_Sysxetizomena_Eidh_Add_Edit)
                                        If ae IsNot Nothing Then ae.BeginInvoke(Sub() fill(ae))
                                    End Sub
                       fill = Sub(ae)
                                  ae.GLUE_Eidh_Kyrio.EditValue = a
                                  ' Adding a is refused as the main item itself, and adding b a
                                  ' second time is refused as already listed, so only b and c are
                                  ' stored.
                                  For Each p In {a, b, c, b}
                                      ae.GLUE_Eidh_Sysxetizomeno.EditValue = p
                                      ae.BTN_Add.PerformClick()
                                  Next
                                  ae.BTN_OK.PerformClick()
                              End Sub
                       f.BTN_Add_Record.PerformClick()
                       Assert.True(w.SawText("Το Είδος που επιλέξατε ως Συσχετιζόμενο, είναι ίδιο με το Κύριο."), w.Log)
                       Assert.True(w.SawText("Το Είδος που επιλέξατε για προσθήκη, υπάρχει ήδη στην λίστα."), w.Log)
                       Assert.Equal(b & "," & c, Links(a))

                       fill = Sub(ae)
                                  ' The edit dialog removes c, leaving only b under a.
                                  ae.GV_List.FocusedRowHandle = Row(ae.GV_List, "Κωδ. Είδους", c)
                                  ae.BTN_Remove.PerformClick()
                                  ae.BTN_OK.PerformClick()
                              End Sub
                       f.GV_List.FocusedRowHandle = Row(f.GV_List, "Κωδ. Κύριου Είδους", a)
                       f.BTN_Edit_Record.PerformClick()
                       Assert.Equal(b, Links(a))

                       f.GV_List.FocusedRowHandle = Row(f.GV_List, "Κωδ. Κύριου Είδους", a)
                       ' The related-item column is focused so the delete removes the link on that
                       ' row, under a only.
                       f.GV_List.FocusedColumn = f.GV_List.Columns("Κωδ. Συσχετιζόμενου Είδους")
                       f.BTN_Remove_Record.PerformClick()
                       Assert.Equal("", Links(a))
                       ' d's link to b, seeded earlier, must survive the delete under a.
                       Assert.Equal(b, Links(d))

                       ' A related item added before the main item is chosen: the main item can still be chosen, and the link is stored.
                       fill = Sub(ae)
                                  ' The related item is added before any main item is chosen. The
                                  ' main item is set only if its lookup is still enabled, and
                                  ' Cancel closes the dialog if OK was refused, so a failure shows
                                  ' in the links rather than as a hang.
                                  ae.GLUE_Eidh_Sysxetizomeno.EditValue = c
                                  ae.BTN_Add.PerformClick()
                                  If ae.GLUE_Eidh_Kyrio.Enabled Then ae.GLUE_Eidh_Kyrio.EditValue = d
                                  ae.BTN_OK.PerformClick()
                                  If ae.DialogResult <> DialogResult.OK Then ae.BTN_Cancel.PerformClick()
                              End Sub
                       f.BTN_Add_Record.PerformClick()
                       ' c joins b under d, so the sorted links read b, c.
                       Assert.Equal(b & "," & c, Links(d))
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Image gallery: a category is added through its input box; a new image gets its picture by a file dropped on
    ''' Image_Picker and is stored with its size; the dialogs refuse an empty description and an empty picture; an edit
    ''' renames the image in the database and the list; deleting the category removes it, its images and their item links.</summary>
    <Fact>
    Public Sub Gallery_adds_a_category_and_an_image_dropped_on_the_picker_then_edits_it()
        Ui.Run(Sub()
                   Db.Connect()
                   ' The Greek prefix gives both the image's description and the file name. The
                   ' 64-by-48 PNG is the size later checked in the database.
                   Dim name = Code("Εικόνα ")
                   Dim file = Path.Combine(Path.GetTempPath(), name & ".png")
                   Using b As New Bitmap(64, 48)
                       b.Save(file, Imaging.ImageFormat.Png)
                   End Using
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Image_Gallery.PerformClick()
                       Dim f = Ui.Forms.Image_Gallery
                       Dim fill As Action(Of Form) = Nothing
                       Dim renameTo As String = Nothing
                       ' Answer gives Nothing for the add/edit dialog and Image_Picker, leaving
                       ' them to fill, and OK for the rest, among them the category name prompts.
                       w.Answer = Function(d) If(TypeOf d Is Image_Gallery_Add_Edit OrElse TypeOf d Is Image_Picker, CType(Nothing, DialogResult?), DialogResult.OK)
                       w.OnDialog = Sub(d)
                                        If TypeOf d Is Image_Gallery_Add_Edit OrElse TypeOf d Is Image_Picker Then d.BeginInvoke(Sub() fill(d))
                                        ' The category prompts are found by their caption, and
                                        ' their first TextEdit takes the name, the new one or
                                        ' renameTo.
                                        If d.Text = "Νέα Κατηγορία" Then DirectCast(Ui.AllControls(d).OfType(Of DevExpress.XtraEditors.TextEdit)().First(), DevExpress.XtraEditors.TextEdit).EditValue = "Κατ " & name
                                        If d.Text = "Μετονομασία Κατηγορίας" Then DirectCast(Ui.AllControls(d).OfType(Of DevExpress.XtraEditors.TextEdit)().First(), DevExpress.XtraEditors.TextEdit).EditValue = renameTo
                                    End Sub
                       f.BTN_Add_Kathgoria.PerformClick()
                       ' The category is found by the name typed in the prompt, and the form's
                       ' category lookup must show it as chosen.
                       Dim cat = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_image_gallery_categories WHERE name = @p0", "Κατ " & name))
                       Assert.Equal(cat.ToString, f.LUE_Kathgories_Edit.EditValue.ToString)

                       fill = Sub(d)
                                  Dim picker = TryCast(d, Image_Picker)
                                  If picker IsNot Nothing Then
                                      ' OK before any picture is dropped gives the empty-picture
                                      ' message. The file is then dropped through the editor's
                                      ' non-public OnDragDrop as a FileDrop, and the second OK
                                      ' accepts it.
                                      picker.BTN_OK.PerformClick()
                                      Gesture(picker.PictureEdit1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                                      picker.BTN_OK.PerformClick()
                                      Return
                                  End If
                                  Dim ae = DirectCast(d, Image_Gallery_Add_Edit)
                                  ' OK with no description gives the required-description message.
                                  ' The description and category are then filled, the next OK
                                  ' gives the missing-image message, and the click on the picture
                                  ' opens Image_Picker, which the branch above handles before the
                                  ' last OK.
                                  ae.BTN_OK.PerformClick()
                                  ae.TXT_Perigrafh.Text = name
                                  ae.LUE_Kathgoria.EditValue = cat
                                  ae.BTN_OK.PerformClick()
                                  Gesture(ae.PictureEdit1, "OnClick", EventArgs.Empty)
                                  ae.BTN_OK.PerformClick()
                              End Sub
                       f.BTN_Add_Record.PerformClick()
                       For Each msg In {"Συμπληρώστε Πέριγραφή. Είναι υποχρεωτικό πεδίο.", "Δεν έχετε επιλέξει εικόνα"}
                           Assert.True(w.SawText(msg), w.Log)
                       Next
                       Dim r = Db.Table("SELECT nr01, category, width, height, pic FROM [DEM_DB].m0_image_gallery WHERE name = @p0", name).Rows(0)
                       ' The stored width and height are those of the dropped PNG, and the stored
                       ' bytes must load back as a 64-by-48 image.
                       Assert.Equal({cat.ToString, "64", "48"}, {r("category").ToString, r("width").ToString, r("height").ToString})
                       Using ms As New MemoryStream(DirectCast(r("pic"), Byte())), img = Image.FromStream(ms)
                           Assert.Equal(New Size(64, 48), img.Size)
                       End Using
                       ' The new image's row is found by its nr01 in the Κωδ. column, and its
                       ' category is shown by name.
                       Dim h = Row(f.GV_List, "Κωδ.", r("nr01"))
                       Assert.Equal("Κατ " & name, f.GV_List.GetRowCellValue(h, "Κατηγορία").ToString)

                       ' The edit only changes the description, and the change must reach both the
                       ' table and the grid row.
                       fill = Sub(d)
                                  Dim ae = DirectCast(d, Image_Gallery_Add_Edit)
                                  ae.TXT_Perigrafh.Text = name & " Β"
                                  ae.BTN_OK.PerformClick()
                              End Sub
                       f.GV_List.FocusedRowHandle = h
                       f.BTN_Edit_Record.PerformClick()
                       Assert.Equal(name & " Β", Db.Scalar("SELECT name FROM [DEM_DB].m0_image_gallery WHERE nr01 = @p0", r("nr01")).ToString)
                       Assert.Equal(name & " Β", f.GV_List.GetRowCellValue(h, "Περιγραφή").ToString)

                       ' Renaming the category to its own name, then to the same name in capitals, ends and shows the name.
                       For Each n In {"Κατ " & name, "ΚΑΤ " & name.ToUpper()}
                           ' Renaming to the current name, and then to the same name in capitals,
                           ' must each end with that name stored and shown on the image's row.
                           renameTo = n
                           f.LUE_Kathgories_Edit.EditValue = cat
                           f.BTN_Rename_Kathgoria.PerformClick()
                           Assert.Equal(n, Db.Scalar("SELECT name FROM [DEM_DB].m0_image_gallery_categories WHERE nr01 = @p0", cat).ToString)
                           Assert.Equal(n, f.GV_List.GetRowCellValue(h, "Κατηγορία").ToString)
                       Next

                       ' A link row with nr01_i00 of -1 points at the image, so the category
                       ' delete must remove links as well as images.
                       Db.Exec("INSERT INTO [DEM_DB].m0_image_apothikhs (nr01_i00, nr01_image) VALUES (-1, @p0)", r("nr01"))
                       w.Answer = Function(d) DialogResult.Yes
                       f.LUE_Kathgories_Edit.EditValue = cat
                       f.BTN_Delete_Kathgoria.PerformClick()
                       ' The three counts are summed, so zero means the category, its images and
                       ' their links are all gone.
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT (SELECT COUNT(*) FROM [DEM_DB].m0_image_gallery_categories WHERE nr01 = @p0) + (SELECT COUNT(*) FROM [DEM_DB].m0_image_gallery WHERE category = @p0) + (SELECT COUNT(*) FROM [DEM_DB].m0_image_apothikhs WHERE nr01_image = @p1)", cat, r("nr01"))))
                       Assert.Equal(-1, Row(f.GV_List, "Κωδ.", r("nr01")))
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Warehouse balances: an item's balance in a chosen warehouse is its in-movements less its out-movements up to the
    ''' chosen date; the negative-only filter leaves it out; the list exports to an .xlsx file that holds the balance.</summary>
    <Fact>
    Public Sub Warehouse_balances_sum_movements_up_to_the_date_and_export()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim pno = Code("YA")
                   ' The stock setup gives a subgroup, a numeric warehouse and an in/out code pair
                   ' of this test's own.
                   Dim st = NewStockSetup(pno)
                   Dim id = NewItem(pno, "Είδος " & pno)
                   Db.Exec("UPDATE [PEG_DB].i00 SET p9902 = @p0 WHERE nr01 = @p1", st(0), id)
                   ' As of today: 10 in two days ago, less 3 out yesterday, is 7. The 5 in dated
                   ' five days ahead lies after the chosen date and is left out.
                   Move(pno, st(2), st(1), 10, -2)
                   Move(pno, st(3), st(1), 3, -1)
                   Move(pno, st(2), st(1), 5, 5)
                   Dim file = Path.Combine(Path.GetTempPath(), pno & ".xlsx")
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Ypoloipa_Apothikwn.PerformClick()
                       Ui.Pump(300)
                       Dim f = Ui.Forms.Ypoloipa_Apothikhs
                       f.Combo_Apothikes.EditValue = st(1)
                       f.DT_Hmeromhnia.EditValue = Date.Today
                       f.BTN_Refresh.PerformClick()
                       Dim h = Row(f.GV_List, "Κωδικός", pno)
                       Assert.True(h >= 0, "item not listed " & w.Log)
                       Assert.Equal(7D, CDec(f.GV_List.GetRowCellValue(h, "Υπόλοιπο Αποθήκης")))

                       ' Unchecking CHK_Thetiko leaves only negative balances, so the item with 7
                       ' drops out; checking it again brings it back.
                       f.CHK_Thetiko.Checked = False
                       f.BTN_Refresh.PerformClick()
                       Assert.Equal(-1, Row(f.GV_List, "Κωδικός", pno))
                       f.CHK_Thetiko.Checked = True
                       f.BTN_Refresh.PerformClick()

                       ' Message boxes are answered No and any other dialog Nothing, since the
                       ' save dialog is filled by OnDialog.
                       w.Answer = Function(d) If(DialogWatcher.IsMessageBox(d), DialogResult.No, CType(Nothing, DialogResult?))
                       ' The save dialog is given the .xlsx path; if Ui.FileDialogAccept returns
                       ' False, the dialog is closed so the export returns.
                       w.OnDialog = Sub(d) If Not DialogWatcher.IsMessageBox(d) Then d.BeginInvoke(Sub() If Not Ui.FileDialogAccept(d, file) Then d.Close())
                       f.BTN_Export_XLSX.PerformClick()
                       Assert.True(w.SawText("Επιτυχής εξαγωγή δεδομένων."), w.Log)
                       Using wb As New ClosedXML.Excel.XLWorkbook(file)
                           Dim ws = wb.Worksheet(1)
                           ' The header row is found by its Κωδικός cell, wherever the export put
                           ' it, and the column numbers are then looked up by header text.
                           Dim head = ws.RowsUsed().First(Function(x) x.CellsUsed().Any(Function(c) c.GetString() = "Κωδικός"))
                           Dim cols = head.CellsUsed().ToDictionary(Function(c) c.GetString(), Function(c) c.Address.ColumnNumber)
                           Dim r = ws.RowsUsed().First(Function(x) x.Cell(cols("Κωδικός")).GetString() = pno)
                           ' The item's row is matched by its code, and its balance cell must hold
                           ' the same 7 as the grid.
                           Assert.Equal(7D, CDec(r.Cell(cols("Υπόλοιπο Αποθήκης")).GetDouble()))
                       End Using
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Serial numbers: a serial with its in-movement counts one piece in the chosen warehouse and shows its item; a
    ''' serial moved in and out has none and is left out of the available ones but shown under all.</summary>
    <Fact>
    Public Sub Serial_numbers_show_pieces_per_warehouse_and_filter_the_available_ones()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim pno = Code("SN")
                   Dim st = NewStockSetup(pno)
                   Dim id = NewItem(pno, "Ακουστικό " & pno)
                   ' ps01 is set to 1 on the item alongside its subgroup.
                   Db.Exec("UPDATE [PEG_DB].i00 SET p9902 = @p0, ps01 = 1 WHERE nr01 = @p1", st(0), id)
                   Dim sn1 = "S1" & pno, sn2 = "S2" & pno
                   ' Each serial gets an i31 row and an i32 row tying it to an in-movement of one
                   ' piece three days ago. Move's nr01 becomes the i32 p00.
                   For Each s In {sn1, sn2}
                       Db.Exec("INSERT INTO [PEG_DB].i31 (p01, p02, p015, p023) VALUES (@p0, @p1, '', 0)", pno, s)
                       Db.Exec("INSERT INTO [PEG_DB].i32 (p00, p01, p02, p010) VALUES (@p0, @p1, @p2, 1)", Move(pno, st(2), st(1), 1, -3), pno, s)
                   Next
                   ' sn2 also moves out yesterday, so its pieces come to 0 while sn1 keeps 1.
                   Db.Exec("INSERT INTO [PEG_DB].i32 (p00, p01, p02, p010) VALUES (@p0, @p1, @p2, 1)", Move(pno, st(3), st(1), 1, -1), pno, sn2)
                   Using w As New DialogWatcher()
                       Ui.Forms.MainForm.BAR_BTN_Serial_Numbers.PerformClick()
                       Ui.Pump(300)
                       Dim f = Ui.Forms.Serial_Numbers
                       f.Combo_Apothikes.EditValue = st(1)
                       ' Option 1 lists the available serials only, so sn2 with no pieces must be
                       ' absent.
                       f.RDG_Diathesimothta.EditValue = "1"
                       f.BTN_Refresh.PerformClick()
                       Dim h = Row(f.GV_List, "Serial Number", sn1)
                       Assert.True(h >= 0, "serial not listed " & w.Log)
                       Assert.Equal(1D, CDec(f.GV_List.GetRowCellValue(h, "Τεμάχια")))
                       Assert.Equal(pno, f.GV_List.GetRowCellValue(h, "Κωδικός").ToString)
                       Assert.Equal("Αποθήκη " & st(1), f.GV_List.GetRowCellValue(h, "Αποθήκη").ToString)
                       Assert.Equal(-1, Row(f.GV_List, "Serial Number", sn2))
                       ' Option 3 lists every serial, including sn2, with 0 pieces.
                       f.RDG_Diathesimothta.EditValue = "3"
                       f.BTN_Refresh.PerformClick()
                       Assert.Equal(0D, CDec(f.GV_List.GetRowCellValue(Row(f.GV_List, "Serial Number", sn2), "Τεμάχια")))
                       SaveFilterTwiceUnderOneName(w, f.GV_List, f.BTN_Save_Filter, "Φίλτρο " & pno, pno)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Item search list (opened as the order form opens it): with a warehouse and a search text it lists the item with
    ''' its balance in that warehouse, narrowed by the search text, and a double click on the row returns the item code.</summary>
    <Fact>
    Public Sub Item_search_list_returns_the_code_of_the_double_clicked_item()
        Ui.Run(Sub()
                   Db.Connect()
                   ' Both codes share the CS prefix but differ in their number, so searching for
                   ' pno must leave the other out.
                   Dim pno = Code("CS"), other = Code("CS")
                   NewItem(pno, "Είδος " & pno)
                   NewItem(other, "Είδος " & other)
                   Dim wh = Code("")
                   ' The item has 4 in this test's warehouse and 9 in X. The list, set to the
                   ' test's warehouse, must show 4.
                   Db.Exec("INSERT INTO [PEG_DB].i01_tot1 (code, xoros, ypolp) VALUES (@p0, @p1, 4), (@p0, 'X', 9)", pno, wh)
                   Using w As New DialogWatcher()
                       ' -1 stays in both if the queued steps never run, which fails the
                       ' assertions below.
                       Dim listed As Decimal = -1, others As Integer = -1
                       w.Answer = Function(d) If(TypeOf d Is Common_Apothikh_Search_List, CType(Nothing, DialogResult?), DialogResult.OK)
                       w.OnDialog = Sub(d)
                                        Dim sl = TryCast(d, Common_Apothikh_Search_List)
                                        If sl Is Nothing Then Return
                                        sl.BeginInvoke(Sub()
                                                           ' Any failure inside the steps closes the dialog so
                                                           ' ShowDialog returns, and the sentinels then show
                                                           ' which check failed.
                                                           Try
                                                           Dim h = Row(sl.GV_List, "Κωδικός", pno)
                                                           listed = CDec(sl.GV_List.GetRowCellValue(h, "Υπόλοιπο Αποθήκης"))
                                                           others = Row(sl.GV_List, "Κωδικός", other)
                                                           sl.GV_List.FocusedRowHandle = h
                                                           ' A double click on the focused row is raised
                                                           ' through the view's non-public RaiseDoubleClick,
                                                           ' which sets the returned code and closes the dialog
                                                           ' with OK.
                                                           Gesture(sl.GV_List, "RaiseDoubleClick", EventArgs.Empty)
                                                           Catch ex As Exception
                                                           sl.Close()
                                                           End Try
                                                       End Sub)
                                    End Sub
                       Dim f = Ui.Forms.Common_Apothikh_Search_List
                       ' Apoth_Xwros and Lektiko_Anazhthshs are set before ShowDialog, as the
                       ' order form sets them, and decide the warehouse and the search text.
                       f.Apoth_Xwros = wh
                       f.Lektiko_Anazhthshs = pno
                       f.ShowDialog()
                       Assert.Equal(DialogResult.OK, f.DialogResult)
                       Assert.Equal(pno, f.Ret_String)
                       Assert.Equal(4D, listed)
                       Assert.Equal(-1, others)
                       f.Dispose()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Item import from a supplier workbook: a template made in the template editor holds the mandatory description, a
    ''' barcode field and a characteristics set (which brings its group and subgroup fields); a workbook with a column the
    ''' template lacks is refused; a right one passes the check and its rows become new items with the ERP's next codes and
    ''' their characteristics in i39. Run against a company database of its own, whose item codes are all automatic.</summary>
    <Fact>
    Public Sub Item_import_makes_a_template_checks_the_workbook_and_writes_the_items()
        Ui.Run(Sub()
                   Dim t = Code("")
                   ' The company database is named with a fresh numeric code, so each run creates
                   ' and later drops a database of its own.
                   Dim company = "peg_imp_" & t
                   Db.Exec("CREATE DATABASE " & company)
                   Try
                       For Each tb In {"i00", "i39", "p07", "f01", "i13", "i24", "a00", "i10", "i49", "i21", "i22", "i29", "i30", "i53", "i54", "i55", "i60"}
                           ' CREATE TABLE LIKE copies each table's structure from peg_erp00
                           ' without its rows.
                           Db.Exec("CREATE TABLE " & company & "." & tb & " LIKE [PEG_DB]." & tb)
                       Next
                       ' c runs a statement with [C] replaced by the company database's name and a
                       ' dot.
                       Dim c = Function(sql As String, v() As Object) Db.Exec(sql.Replace("[C]", company & "."), v)
                       ' The seed gives the two i00 codes in p07, an f01 row, an existing item
                       ' 000100, group 5, subgroup 6 and set 7 with characteristic 8 and its value
                       ' 9 (Μπεζ). The imported items' codes and characteristics are checked
                       ' against these numbers.
                       c("INSERT INTO [C]p07 (p01, p010) VALUES ('i00', 0), ('i39', 0); INSERT INTO [C]f01 (p01, p02, p03) VALUES ('000000', '1', '6');" &
                         "INSERT INTO [C]i00 (pno, name, p01) VALUES ('000100', 'Παλιό', @p0);" &
                         "INSERT INTO [C]i21 (nr01, p00) VALUES (5, @p1); INSERT INTO [C]i22 (nr01, p00, p01) VALUES (6, @p2, '5');" &
                         "INSERT INTO [C]i54 (nr01, p010, p011, p02) VALUES (7, '5', '6', @p3); INSERT INTO [C]i53 (nr01, p01, p02, tax) VALUES (8, '8', @p4, 1);" &
                         "INSERT INTO [C]i55 (p01, p02) VALUES ('7', '8'); INSERT INTO [C]i60 (nr01, p01, p02) VALUES (9, '8', 'Μπεζ')",
                         {"OLD" & t, "Ομάδα " & t, "Υποομάδα " & t, "Σετ " & t, "Χρώμα " & t})
                       ' The import reads the characteristics of a set from peg_erp00 by name (given SQL), so the set is there too.
                       Db.Exec("DELETE FROM peg_erp00.i55 WHERE p01 = '7'; REPLACE INTO peg_erp00.i53 (nr01, p01, p02, tax) VALUES (8, '8', @p0, 1);" &
                               "INSERT INTO peg_erp00.i55 (p01, p02) VALUES ('7', '8')", "Χρώμα " & t)
                       ' Connect resets both connections and the login, and PEG_Conn is then
                       ' pointed at the company database. DEM_Conn stays on erp_manager, where the
                       ' templates are stored.
                       Db.Connect()
                       Ui.Forms.MainForm.PEG_Conn.ConnectionString = Db.ConnectionString(company)
                       Dim template = "Μακέτα " & t
                       ' The input prompts are answered by caption: the template's name, the field
                       ' p01, and set 7 for the characteristics.
                       Dim answers As New Dictionary(Of String, Object) From {{"Προσθήκη Μακέτας", template}, {"Προσθήκη Πεδίου στην Μακέτα", "p01"}, {"Επιλογή Ομάδας Συγκριτικών Τεχνικών Χαρακτηριστικών", 7}}
                       ' Each file dialog takes the next queued path, so the two workbooks are
                       ' opened in order.
                       Dim files As New Queue(Of String)
                       Using w As New DialogWatcher()
                           ' The template editor is left to OnDialog; message boxes are answered
                           ' OK, and other dialogs Nothing.
                           w.Answer = Function(d) If(TypeOf d Is Apothikh_Eidh_Import_Maketes, CType(Nothing, DialogResult?), If(DialogWatcher.IsMessageBox(d), DialogResult.OK, CType(Nothing, DialogResult?)))
                           w.OnDialog = Sub(d)
                                            Dim mk = TryCast(d, Apothikh_Eidh_Import_Maketes)
                                            If mk IsNot Nothing Then
                                                mk.BeginInvoke(Sub()
                                                                   ' Adding the template and a field raises the name
                                                                   ' and field prompts, answered from the dictionary.
                                                                   ' Checking CHK_Parakolouthei_STX raises the set
                                                                   ' prompt, answered with 7, before the editor is
                                                                   ' closed.
                                                                   mk.BTN_Add_Maketa.PerformClick()
                                                                   mk.BTN_Add.PerformClick()
                                                                   mk.CHK_Parakolouthei_STX.Checked = True
                                                                   mk.Close()
                                                               End Sub)
                                            ElseIf answers.ContainsKey(d.Text) Then
                                                Ui.AllControls(d).OfType(Of DevExpress.XtraEditors.BaseEdit)().First().EditValue = answers(d.Text)
                                            ElseIf Not DialogWatcher.IsMessageBox(d) Then
                                                d.BeginInvoke(Sub() If Not Ui.FileDialogAccept(d, files.Dequeue()) Then d.Close())
                                            End If
                                        End Sub
                           Ui.Forms.MainForm.BAR_BTN_Eisagwgh_Eidwn.PerformClick()
                           Dim f = Ui.Forms.Apothikh_Eidh_Import
                           f.BTN_Check_Data.PerformClick()
                           ' Checking before any workbook is loaded gives the no-Excel-file
                           ' message.
                           Assert.True(w.SawText("Δεν έχετε φορτώσει αρχείο Excel."), w.Log)

                           f.BTN_Maketes_Edit.PerformClick()
                           ' Choosing a characteristics set brings its subgroup field in on its
                           ' own, and the program reports it.
                           Assert.True(w.SawText("Απαιτείται προσθήκη του πεδίου [Υποομάδα]. Προστέθηκε αυτόματα."), w.Log)
                           Dim setId = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_pegasus_import_sets WHERE name = @p0", template))
                           Assert.Equal(7, CInt(Db.Scalar("SELECT omada_stx FROM [DEM_DB].m0_pegasus_import_sets WHERE nr01 = @p0", setId)))
                           ' The template's columns, in nr01 order, are the description, the
                           ' barcode field p01 and the group and subgroup fields.
                           Assert.Equal("name,p01,p9901,p9902", String.Join(",", Db.Table("SELECT dbcol FROM [DEM_DB].m0_pegasus_import_cols WHERE import_set = @p0 ORDER BY nr01", setId).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString)))
                           ' Two optional fields more: the retail price, given with all three decimals it allows on the first row
                           ' and left empty on the second, and the factory code, which the workbook has no column for.
                           Db.Exec("INSERT INTO [DEM_DB].m0_pegasus_import_cols (import_set, dbcol, forced_value, sort_order) VALUES (@p0, 'timh2', 0, 90), (@p0, 'p9001', 0, 91)", setId)

                           ' The first workbook has an extra Άγνωστη column that the template
                           ' lacks and must be refused; the second has only known columns and must
                           ' pass the check.
                           For Each extra In {True, False}
                               Dim file = Path.Combine(Path.GetTempPath(), "import" & t & extra & ".xlsx")
                               Using wb As New ClosedXML.Excel.XLWorkbook()
                                   Dim ws = wb.AddWorksheet("Είδη")
                                   Dim head = {"Περιγραφή", "Barcode", "Ομάδα", "Υποομάδα", "Χρώμα " & t, "Τιμή Λιανικής"}.Concat(If(extra, {"Άγνωστη"}, {})).ToArray()
                                   For i = 0 To head.Length - 1
                                       ws.Cell(1, i + 1).Value = head(i)
                                   Next
                                   For r = 0 To 1
                                       ' Row 0 gives the retail price 12,345 with a comma as
                                       ' decimal mark, and row 1 leaves it empty. Both rows name
                                       ' the seeded group, subgroup and value Μπεζ.
                                       Dim vals = {"Νέο " & r & " " & t, "BC" & r & t, "Ομάδα " & t, "Υποομάδα " & t, "Μπεζ", If(r = 0, "12,345", "")}
                                       For i = 0 To vals.Length - 1
                                           ws.Cell(r + 2, i + 1).Value = vals(i)
                                       Next
                                   Next
                                   wb.SaveAs(file)
                               End Using
                               files.Enqueue(file)
                               f.BTN_Excel_Open.PerformClick()
                               f.LUE_Maketes.EditValue = setId
                               f.BTN_Check_Data.PerformClick()
                           Next
                           Assert.True(w.SawText("Εντοπίστηκαν σφάλματα στις στήλες. Η διαδικασία διακόπτεται."), w.Log)
                           ' Update is enabled only after a passing check; the error memo and log
                           ' explain a failure.
                           Assert.True(f.BTN_Update_Data.Enabled, f.Memo_Errors.Text & w.Log)
                           f.BTN_Update_Data.PerformClick()
                           Assert.True(w.SawText("Η καταχώρηση ολοκληρώθηκε επιτυχώς."), f.Memo_Errors.Text & w.Log)
                           Dim items = Db.Table("SELECT nr01, pno, name, p01, p9901, p9902, timh2 FROM " & company & ".i00 WHERE pno <> '000100' ORDER BY pno")
                           ' The two new items take 000101 and 000102, the codes following the
                           ' existing 000100.
                           Assert.Equal({"000101", "000102"}, items.Rows.Cast(Of DataRow)().Select(Function(r) r("pno").ToString))
                           Assert.Equal({"Νέο 0 " & t, "BC0" & t, "5", "6"}, {items.Rows(0)("name").ToString, items.Rows(0)("p01").ToString, items.Rows(0)("p9901").ToString, items.Rows(0)("p9902").ToString})
                           ' 12,345 is stored as 12.35 in timh2, rounded to two decimals.
                           Assert.Equal(12.35D, CDec(items.Rows(0)("timh2")))
                           Dim chars = Db.Table("SELECT i00, p01, p02, p07, p08 FROM " & company & ".i39 ORDER BY p01")
                           Assert.Equal(2, chars.Rows.Count)
                           ' The second item's i39 row holds its nr01 and code, characteristic 8,
                           ' set 7 and value 9, all from the seeded rows.
                           Assert.Equal({items.Rows(1)("nr01").ToString, "000102", "8", "7", "9"}, chars.Rows(1).ItemArray.Select(Function(v) v.ToString))
                           f.Close()
                       End Using
                   Finally
                       ' Connect runs before the drop so PEG_Conn no longer names the company
                       ' database, and the rows added to peg_erp00 for set 7 and characteristic 8
                       ' are removed, whether the test passed or not.
                       Db.Connect()
                       Db.Exec("DROP DATABASE " & company & "; DELETE FROM peg_erp00.i55 WHERE p01 = '7'; DELETE FROM peg_erp00.i53 WHERE nr01 = 8")
                   End Try
               End Sub)
    End Sub

End Class
