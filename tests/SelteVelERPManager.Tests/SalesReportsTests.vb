Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Item movements and sales reports: movements from sales and purchases, plain
''' (Kinhseis_Eidwn_Pwlhseis / _Agores) and statistical (…_Statistiko), the purchases-sales tool (Agores_Pwlhseis)
''' and the hearing-aid sales reports (Pwlhseis_Akoustikwn, …_Group_Eidos, Statistiko_Pelatwn_Akoustikwn_ana_etos,
''' Telos_Etoimothtas), each on ERP documents and movements the test inserts on a day of its own.
''' </summary>
Public Class SalesReportsTests

    Private Shared Function Tag() As Integer
        Return CInt(Date.Now.Ticks \ 10000 Mod 90000000) + 10000000
    End Function

    ''' <summary>What Seed made: a day no other test uses, a customer (in a category of its own) and a supplier, a
    ''' store and warehouse, an item group and subgroup, a sales and a purchase document type, and two items.</summary>
    Private NotInheritable Class World
        Public T As Integer, Day As Date, Store As String, Wh As String, Cat As String, Cust As Integer, Supp As Integer
        Public Grp As Integer, SubGrp As Integer, Move As String, SaleType As String, BuyType As String, Items As String()
    End Class

    ''' <summary>Seeds a World; with hearing then its items are in subgroup 2, the hearing aids of the reports.</summary>
    Private Shared Function Seed(Optional hearing As Boolean = False) As World
        Dim w As New World With {.T = Tag()}
        w.Day = New Date(1100 + w.T Mod 800, 1 + (w.T \ 800) Mod 10, 1 + (w.T \ 8000) Mod 20)
        w.Store = NextCode("t07", "p01")
        w.Wh = NextCode("i16", "p00")
        w.Cat = w.T.ToString()
        w.Move = "M" & w.T
        w.SaleType = w.T.ToString()
        w.BuyType = (w.T + 1).ToString()
        Db.Exec("INSERT INTO [PEG_DB].t07 (p01, p02, tit_line1) VALUES (@p0, @p1, @p1)", w.Store, "Store " & w.T)
        Db.Exec("INSERT INTO [PEG_DB].i16 (p00, p01, t07p01) VALUES (@p0, @p1, @p2)", w.Wh, "Wh " & w.T, w.Store)
        Db.Exec("INSERT INTO [PEG_DB].a03 (p01, p02) VALUES (@p0, @p1)", w.Cat, "Cat " & w.T)
        Db.Exec("INSERT INTO [PEG_DB].a01 (p19, p03, p20) VALUES (@p0, @p1, '999')", "Cust " & w.T, w.Cat)
        w.Cust = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].a01 WHERE p19 = @p0", "Cust " & w.T))
        Db.Exec("INSERT INTO [PEG_DB].a05 (p01, p02) VALUES (@p0, @p1)", w.Cat, "SCat " & w.T)
        Db.Exec("INSERT INTO [PEG_DB].a00 (p19, p03) VALUES (@p0, @p1)", "Supp " & w.T, w.Cat)
        w.Supp = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].a00 WHERE p19 = @p0", "Supp " & w.T))
        Db.Exec("INSERT INTO [PEG_DB].i21 (p00) VALUES (@p0)", "Grp " & w.T)
        w.Grp = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i21 WHERE p00 = @p0", "Grp " & w.T))
        If hearing Then
            Db.Exec("INSERT IGNORE INTO [PEG_DB].i22 (nr01, p00, p01) VALUES (2, 'Ακουστικά', @p0)", w.Grp)
            w.SubGrp = 2
        Else
            Db.Exec("INSERT INTO [PEG_DB].i22 (p00, p01) VALUES (@p0, @p1)", "Sub " & w.T, w.Grp)
            w.SubGrp = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i22 WHERE p00 = @p0", "Sub " & w.T))
        End If
        Db.Exec("INSERT INTO [PEG_DB].i15 (p01, p02, p03, p04, p05, p06) VALUES (@p0, 'Move', 1, 1, 1, 1)", w.Move)
        Db.Exec("INSERT INTO [PEG_DB].t02 (p01, p03, p04) VALUES (@p0, 1, 1)", "T" & w.T)
        Db.Exec("INSERT INTO [PEG_DB].a10 (p01, p02, p04, p05) VALUES (@p0, 'Sale', @p1, @p2)", w.SaleType, "T" & w.T, w.Move)
        Db.Exec("INSERT INTO [PEG_DB].a11 (p01, p02, p04, p05) VALUES (@p0, 'Buy', @p1, @p2)", w.BuyType, "T" & w.T, w.Move)
        Dim maker = NextCode("i49", "p01")
        Db.Exec("INSERT INTO [PEG_DB].i49 (p01, p02) VALUES (@p0, @p1)", maker, "Maker " & w.T)
        Db.Exec("INSERT INTO [PEG_DB].i10 (p01, p02) VALUES (@p0, @p1)", w.T, "Type " & w.T)
        w.Items = {"A" & w.T, "B" & w.T}
        For i = 0 To 1
            Db.Exec("INSERT INTO [PEG_DB].i00 (pno, name, p9901, p9902, p9907, p62, p610, timh1, timh2, timh4, p203) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p6, @p7, @p8, 0)",
                    w.Items(i), "Item " & w.Items(i), w.Grp, w.SubGrp, maker, w.T, 10 * (i + 1), 40 + 30 * i, 30 + 20 * i)
        Next
        Return w
    End Function

    ''' <summary>A free code of four digits (the statistics show store, warehouse and maker codes as four digits).</summary>
    Private Shared Function NextCode(table As String, col As String) As String
        Return CStr(Db.Scalar("SELECT IFNULL(MAX(CAST(" & col & " AS UNSIGNED)), 1000) + 1 FROM [PEG_DB]." & table & " WHERE " & col & " REGEXP '^[0-9]{4}$'"))
    End Function

    ''' <summary>A document (sales: a55, purchases: a56) on day + offset with lines (item index, quantity, value,
    ''' VAT): i01 movements and their i01_kin2 (sales) / i01_kin1 (purchases) rows.</summary>
    Private Shared Sub Doc(w As World, sale As Boolean, offset As Integer, ParamArray lines()() As Decimal)
        Dim day = w.Day.AddDays(offset)
        Dim net = lines.Sum(Function(l) l(2)), vat = lines.Sum(Function(l) l(3))
        Db.Exec("INSERT INTO [PEG_DB]." & If(sale, "a55", "a56") & " (p01, p03, p05, p06, p701, p0121, p703, p0100, p0105, p0109) VALUES (@p0, @p1, @p2, @p3, 'ΤΔΑ', @p4, @p5, @p6, @p7, @p8)",
                day, If(sale, w.Cust, w.Supp), If(sale, w.SaleType, w.BuyType), w.T.ToString(), w.Store, w.Wh, net, vat, net + vat)
        Dim id = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB]." & If(sale, "a55", "a56") & " WHERE p06 = @p0", w.T.ToString()))
        For Each l In lines
            Dim item = w.Items(CInt(l(0)))
            Db.Exec("INSERT INTO [PEG_DB].i01 (p01, p02, p03, p05, p06, p07, p012, p022, fp011, p013, p023, p610) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 1, @p6, @p7, @p8, @p9, @p10)",
                    item, "Item " & item, l(1), w.Move, id, If(sale, 2, 1), l(2), l(3), day, w.Store, w.Wh)
            Dim mv = CInt(Db.Scalar("SELECT MAX(nr01) FROM [PEG_DB].i01 WHERE p06 = @p0 AND p01 = @p1", id, item))
            If sale Then
                Db.Exec("INSERT INTO [PEG_DB].i01_kin2 (nr01, p01, p013, p03, p06, saxex, sposex, posex, koex, fpaex) VALUES (@p0, @p1, @p2, @p3, @p4, 1, 1, @p3, @p5, @p6)",
                        mv, item, day, l(1), id, l(2), l(3))
            Else
                Db.Exec("INSERT INTO [PEG_DB].i01_kin1 (nr01, p01, p013, p03, p06, saxeis, sposeis, poseis, koeis, fpaeis) VALUES (@p0, @p1, @p2, @p3, @p4, 1, 1, @p3, @p5, @p6)",
                        mv, item, day.ToString("yyyy-MM-dd"), l(1), id, l(2), l(3))
            End If
        Next
    End Sub

    Private Shared Function Ln(item As Integer, qty As Decimal, value As Decimal, vat As Decimal) As Decimal()
        Return {item, qty, value, vat}
    End Function

    Private Shared Function Sum(view As GridView, field As String) As Decimal
        Return CDec(view.Columns(field).SummaryItem.SummaryValue)
    End Function

    Private Shared Function Col(view As GridView, field As String) As Decimal()
        Return Enumerable.Range(0, view.RowCount).Select(Function(h) CDec(view.GetRowCellValue(h, field))).ToArray()
    End Function

    ''' <summary>The movement lists' footer sums: pieces, value, VAT and final value.</summary>
    Private Shared Function Sums(v As GridView) As Decimal()
        Return {"Ποσότητα Κίνησης (Τεμαχιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης"}.Select(Function(c) Sum(v, c)).ToArray()
    End Function

    ''' <summary>A report opened as its ribbon item opens it and refreshed for the days from .. until (of the customer
    ''' category cat, when given). The reports name their ribbon editors alike (the designer's fields, by name).</summary>
    Private Shared Function Open(Of T As Form)(item As DevExpress.XtraBars.BarItem, form As Func(Of T), from As Date, until As Date, Optional cat As String = Nothing) As T
        item.PerformClick()
        Ui.Pump(300)
        Dim f = form()
        Dim bar = Function(name As String) f.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
        If cat IsNot Nothing Then bar("CHK_Kathgories_Pelatwn").EditValue = cat
        bar("Combo_Date_Apo").EditValue = from
        bar("Combo_Date_Ews").EditValue = until
        bar("BTN_Refresh").PerformClick()
        Return f
    End Function

    ''' <summary>A statistics form's one year row: net value, final value, pieces and the subgroup's column (the net
    ''' again); and the net values of its levels per month (the first month with one day), per movement and per item.</summary>
    Private Shared Sub YearRow(v As GridView, w As World, seen As String, totals As Decimal(), months As Decimal(), moves As Decimal(), items As Decimal())
        Assert.True(v.RowCount = 1, seen)
        Assert.Equal(totals, {"Καθαρή Αξία", "Τελική Αξία", "Ποσότητα (Τεμαχιακή)", "Sub " & w.T}.Select(Function(c) CDec(v.GetRowCellValue(0, c))).ToArray())
        Dim m = Detail(v, "Level_Mhnes")
        Assert.Equal(months, Col(m, "Καθαρή Αξία"))
        Assert.Equal(1, Detail(m, "Level_Days").RowCount)
        Assert.Equal(moves, Col(Detail(v, "Level_Analysis_Kinhsh"), "Καθαρή Αξία"))
        Assert.Equal(items, Col(Detail(v, "Level_Analysis_Eidos"), "Καθαρή Αξία"))
    End Sub

    ''' <summary>Sales movements: Kinhseis_Eidwn_Pwlhseis as its ribbon item opens it lists one row per
    ''' movement of the chosen days' sales documents with the footer sums of quantity, value, VAT and purchase
    ''' value; the XLSX export writes those rows.</summary>
    <Fact>
    Public Sub Sales_movements_list_sums_and_export()
        Ui.Run(Sub()
                   Db.Connect("j15a" & Tag())
                   Dim w = Seed()
                   Doc(w, True, 0, Ln(0, 2, 100, 24), Ln(1, 1, 50, 12))
                   Doc(w, True, 1, Ln(0, 3, 150, 36))
                   Using d As New Driver()
                       Dim f = Open(Ui.Forms.MainForm.BAR_BTN_Kinhseis_Eidwn_Pwlhseis, Function() Ui.Forms.Kinhseis_Eidwn_Pwlhseis, w.Day, w.Day.AddDays(1))
                       Dim v = f.GV_List
                       Assert.True(v.RowCount = 3, d.Log)
                       Assert.Equal({6D, 300D, 72D, 372D}, Sums(v))
                       Assert.Equal(70D, Sum(v, "Αξιακή Ποσότητα * Τιμή Αγοράς"))
                       Assert.Equal("Cust " & w.T, v.GetRowCellValue(0, "Επωνυμία Πελάτη").ToString())
                       Dim xlsx = IO.Path.Combine(IO.Path.GetTempPath(), "j15a_" & w.T & ".xlsx")
                       d.Files.Enqueue(xlsx)
                       f.BTN_Export_XLSX.PerformClick()
                       Assert.True(IO.File.Exists(xlsx), d.Log)
                       Using wb As New ClosedXML.Excel.XLWorkbook(xlsx)
                           Dim ws = wb.Worksheet("Δεδομένα Λίστας")
                           Assert.Equal(3, ws.CellsUsed().Count(Function(c) c.GetString() = "Cust " & w.T))
                       End Using
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Purchase movements: Kinhseis_Eidwn_Agores lists one row per movement of the days' purchase
    ''' documents (i01 of a56) with the footer sums.</summary>
    <Fact>
    Public Sub Purchase_movements_list_sums()
        Ui.Run(Sub()
                   Db.Connect("j15b" & Tag())
                   Dim w = Seed()
                   Doc(w, False, 0, Ln(0, 4, 40, 9.6D), Ln(1, 2, 40, 9.6D))
                   Doc(w, True, 0, Ln(0, 1, 99, 1))
                   Using d As New Driver()
                       Dim f = Open(Ui.Forms.MainForm.BAR_BTN_Kinhseis_Eidwn_Agores, Function() Ui.Forms.Kinhseis_Eidwn_Agores, w.Day, w.Day)
                       Dim v = f.GV_List
                       Assert.True(v.RowCount = 2, d.Log)
                       Assert.Equal({6D, 80D, 19.2D, 99.2D}, Sums(v))
                       Assert.Equal("Supp " & w.T, v.GetRowCellValue(0, "Επωνυμία Προμηθευτή").ToString())
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Sales statistics: Kinhseis_Eidwn_Pwlhseis_Statistiko gives a row per year with a column per
    ''' item subgroup and the totals; its levels break the year down by month (and day), by movement and by item.</summary>
    <Fact>
    Public Sub Sales_statistics_by_year_month_day_movement_item()
        Ui.Run(Sub()
                   Db.Connect("j15c" & Tag())
                   Dim w = Seed()
                   Doc(w, True, 0, Ln(0, 2, 100, 24), Ln(1, 1, 50, 12))
                   Doc(w, True, 40, Ln(0, 3, 150, 36))
                   Using d As New Driver()
                       Dim f = Open(Ui.Forms.MainForm.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko, Function() Ui.Forms.Kinhseis_Eidwn_Pwlhseis_Statistiko, w.Day, w.Day.AddDays(40))
                       Dim v = f.GV_List
                       YearRow(v, w, d.Log, {300D, 372D, 6D, 300D}, {150D, 150D}, {100D, 50D, 150D}, {250D, 50D})
                       Dim xlsx = IO.Path.Combine(IO.Path.GetTempPath(), "j15c_" & w.T & ".xlsx")
                       d.Files.Enqueue(xlsx)
                       f.BTN_Export_XLSX.PerformClick()
                       Assert.True(d.SawText("Εντοπίστηκαν Θυγατρικές Λίστες") AndAlso IO.File.Exists(xlsx), d.Log)
                       Using wb As New ClosedXML.Excel.XLWorkbook(xlsx)
                           Assert.Contains(wb.Worksheets.First().CellsUsed(), Function(c) c.GetString() = "Sub " & w.T)
                       End Using
                       InPopup(f.PopupContainerControl_Ypoomades, Sub() f.BTN_Ypoomades_Uncheck.PerformClick())
                       f.BTN_Refresh.PerformClick()
                       Assert.True(v.RowCount = 1 AndAlso Not d.SawText("Μη Αναμενόμενο Σφάλμα"), d.Log)
                       v.ActiveFilterString = "[Καθαρή Αξία] >= 0"
                       d.Inputs.Enqueue("F" & w.T)
                       f.BTN_Save_Filter.PerformClick()
                       f.LUE_Row_Filter.EditValue = "-1"
                       f.BTN_Rename_Filter.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε επιλέξει φίλτρο.") AndAlso Not d.SawText("Μη Αναμενόμενο Σφάλμα"), d.Log)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Purchase statistics: Kinhseis_Eidwn_Agores_Statistiko, the same breakdown over purchase
    ''' documents; it refreshes only with a store and a warehouse chosen: unchecking all stores, then all warehouses,
    ''' gives the program's messages.</summary>
    <Fact>
    Public Sub Purchase_statistics_by_year_month_movement_item()
        Ui.Run(Sub()
                   Db.Connect("j15d" & Tag())
                   Dim w = Seed()
                   Doc(w, False, 0, Ln(0, 4, 40, 9.6D), Ln(1, 2, 40, 9.6D))
                   Doc(w, False, 35, Ln(1, 1, 20, 4.8D))
                   Using d As New Driver()
                       Dim f = Open(Ui.Forms.MainForm.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko, Function() Ui.Forms.Kinhseis_Eidwn_Agores_Statistiko, w.Day, w.Day.AddDays(35))
                       Dim v = f.GV_List
                       YearRow(v, w, d.Log, {100D, 124D, 7D, 100D}, {80D, 20D}, {40D, 40D, 20D}, {40D, 60D})
                       InPopup(f.PopupContainerControl_Ypoomades, Sub() f.BTN_Ypoomades_Uncheck.PerformClick())
                       f.BTN_Refresh.PerformClick()
                       Assert.True(v.RowCount = 1 AndAlso Not d.SawText("Μη Αναμενόμενο Σφάλμα"), d.Log)
                       v.ActiveFilterString = "[Καθαρή Αξία] >= 0"
                       d.Inputs.Enqueue("F" & w.T)
                       f.BTN_Save_Filter.PerformClick()
                       f.LUE_Row_Filter.EditValue = "-1"
                       f.BTN_Rename_Filter.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε επιλέξει φίλτρο.") AndAlso Not d.SawText("Μη Αναμενόμενο Σφάλμα"), d.Log)
                       InPopup(f.PopupContainerControl_Katasthmata, Sub() f.BTN_Katasthmata_Uncheck.PerformClick())
                       f.BTN_Refresh.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε επιλέξει κανένα κατάστημα"), d.Log)
                       InPopup(f.PopupContainerControl_Katasthmata, Sub() f.BTN_Katasthmata_Check.PerformClick())
                       InPopup(f.PopupContainerControl_Apothikes, Sub() f.BTN_Apothikes_Uncheck.PerformClick())
                       f.BTN_Refresh.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε επιλέξει καμία αποθήκη"), d.Log)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Purchases-sales tool: Agores_Pwlhseis, opened modal by its ribbon item, reports the days'
    ''' sales per document (document totals counted once per document), per movement, and grouped by item and
    ''' month; purchases read the supplier documents; the XLSX and PDF exports write the rows shown.</summary>
    <Fact>
    Public Sub Purchases_sales_tool_by_document_movement_and_grouping()
        Ui.Run(Sub()
                   Db.Connect("j15e" & Tag())
                   Dim w = Seed()
                   Doc(w, True, 0, Ln(0, 2, 100, 24), Ln(1, 1, 60, 12))
                   Doc(w, True, 1, Ln(0, 3, 150, 36))
                   Doc(w, False, 1, Ln(1, 5, 80, 19.2D))
                   Dim xlsx = IO.Path.Combine(IO.Path.GetTempPath(), "j15e_" & w.T & ".xlsx")
                   Dim got As New List(Of Object)
                   Dim regDate As String = Nothing, columns As String = Nothing
                   Using d As New Driver()
                       d.Files.Enqueue(xlsx)
                       d.On("Agores_Pwlhseis", Sub(o)
                                                   Dim f = DirectCast(o, Agores_Pwlhseis)
                                                   Dim v = f.GV_Reports
                                                   f.DT_Hm_Apo.EditValue = w.Day
                                                   f.DT_Hm_Ews.EditValue = w.Day.AddDays(1)
                                                   f.RADIO_Group_Report_Type.EditValue = 1
                                                   f.BTN_Refresh.PerformClick()
                                                   got.AddRange({v.RowCount, Sum(v, "Σύνολο Παραστατικού"), Sum(v, "Ποσότητα Κίνησης (Τεμαχιακή)"), Sum(v, "Αξία Κίνησης (Με φόρους)"), Sum(v, "ΦΠΑ Κίνησης")})
                                                   ' The seeded items have no registration date: the column shows the default date.
                                                   regDate = v.GetRowCellValue(0, "Ημερομηνία Καταχώρησης Είδους").ToString()
                                                   f.BTN_Export_XLSX.PerformClick()
                                                   d.Files.Enqueue(IO.Path.ChangeExtension(xlsx, ".pdf"))
                                                   f.BarButtonItem1.PerformClick()
                                                   f.RADIO_Group_Analyze_Type.EditValue = 1
                                                   f.BTN_Refresh.PerformClick()
                                                   got.Add(v.RowCount)
                                                   f.CHK_Enable_Grouping_Fields.Checked = True
                                                   f.CHK_Enable_Grouping_Periods.Checked = True
                                                   f.COMBO_Grouping_Periods.EditValue = "Ανά Μήνα"
                                                   f.BTN_Refresh.PerformClick()
                                                   got.Add(String.Join("|", Enumerable.Range(0, v.RowCount).Select(Function(h) v.GetRowCellValue(h, "Κωδικός Είδους").ToString() & "=" & CDec(v.GetRowCellValue(h, "Ποσότητα Κίνησης")).ToString("0"))))
                                                   f.CHK_Enable_Grouping_Fields.Checked = False
                                                   f.CHK_Enable_Grouping_Periods.Checked = False
                                                   f.RADIO_Group_Report_Type.EditValue = 0
                                                   f.RADIO_Group_Analyze_Type.EditValue = 0
                                                   f.BTN_Refresh.PerformClick()
                                                   got.AddRange({v.RowCount, Sum(v, "Σύνολο Παραστατικού")})
                                                   columns = String.Join("|", v.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn)().Take(2).Select(Function(c) c.FieldName))
                                               End Sub)
                       Ui.Forms.MainForm.BAR_ΒΤΝ_Agores_Pwlhseis.PerformClick()
                       Assert.True(got.Count = 9, d.Log)
                   End Using
                   Assert.Equal(New Object() {2, 382D, 6D, 310D, 72D, 3, "A" & w.T & "=5|B" & w.T & "=1", 1, 99.2D}, got.ToArray())
                   Assert.Equal("01/01/1900", regDate)
                   ' Both report types start with the same columns.
                   Assert.Equal("Ημερομηνία|Αντισυμβαλλόμενος", columns)
                   Using wb As New ClosedXML.Excel.XLWorkbook(xlsx)
                       Assert.Equal(2, wb.Worksheets.First().CellsUsed().Count(Function(c) c.GetString().StartsWith("Cust " & w.T)))
                   End Using
                   Assert.StartsWith("%PDF", IO.File.ReadAllText(IO.Path.ChangeExtension(xlsx, ".pdf")))
               End Sub)
    End Sub

    ''' <summary>Purchases-sales tool grouped by item, then by year: two documents of equal total (one of them with
    ''' two lines of the item) each count their total once in the group, for both report types.</summary>
    <Fact>
    Public Sub Purchases_sales_tool_grouped_counts_each_document_once()
        Ui.Run(Sub()
                   Db.Connect("j15k" & Tag())
                   Dim w = Seed()
                   For Each sale In {True, False}
                       Doc(w, sale, 0, Ln(0, 1, 100, 24))
                       Doc(w, sale, 0, Ln(0, 1, 50, 12), Ln(0, 1, 50, 12))
                   Next
                   Dim got As New List(Of Object)
                   Using d As New Driver()
                       d.On("Agores_Pwlhseis", Sub(o)
                                                   Dim f = DirectCast(o, Agores_Pwlhseis)
                                                   f.DT_Hm_Apo.EditValue = w.Day
                                                   f.DT_Hm_Ews.EditValue = w.Day
                                                   For Each type In {0, 1}
                                                       f.RADIO_Group_Report_Type.EditValue = type
                                                       f.CHK_Enable_Grouping_Fields.Checked = True
                                                       f.BTN_Refresh.PerformClick()
                                                       got.AddRange({f.GV_Reports.RowCount, CDec(f.GV_Reports.GetRowCellValue(0, "Σύνολο Παραστατικού"))})
                                                       f.CHK_Enable_Grouping_Fields.Checked = False
                                                       f.CHK_Enable_Grouping_Periods.Checked = True
                                                       f.BTN_Refresh.PerformClick()
                                                       got.AddRange({f.GV_Reports.RowCount, CDec(f.GV_Reports.GetRowCellValue(0, "Σύνολο Παραστατικού"))})
                                                       f.CHK_Enable_Grouping_Periods.Checked = False
                                                   Next
                                               End Sub)
                       Ui.Forms.MainForm.BAR_ΒΤΝ_Agores_Pwlhseis.PerformClick()
                       Assert.True(got.Count = 8, d.Log)
                   End Using
                   Assert.Equal(New Object() {1, 248D, 1, 248D, 1, 248D, 1, 248D}, got.ToArray())
               End Sub)
    End Sub

    ''' <summary>The hearing-aid documents of the reports: on the day two items (A marked RIC by its style
    ''' attribute), the next day one more A; returns the World.</summary>
    Private Shared Function HearingSales() As World
        Dim w = Seed(True)
        Db.Exec("INSERT INTO [PEG_DB].i60 (p01, p02) VALUES (@p0, 'RIC')", w.T)
        Db.Exec("INSERT INTO [PEG_DB].i39 (i00, p02, p07, p08) SELECT nr01, 1, 3, (SELECT MAX(nr01) FROM [PEG_DB].i60 WHERE p01 = @p0) FROM [PEG_DB].i00 WHERE pno = @p1", w.T, w.Items(0))
        Doc(w, True, 0, Ln(0, 2, 100, 24), Ln(1, 1, 60, 12))
        Doc(w, True, 1, Ln(0, 1, 50, 12))
        Return w
    End Function

    ''' <summary>Two filters saved under one name: the newer one is the one applied. Given the rename button, renaming the
    ''' no-filter entry is refused.</summary>
    Private Shared Sub SaveTwoFiltersUnderOneName(d As Driver, name As String, v As GridView, first As String, second As String,
                                                  save As DevExpress.XtraBars.BarButtonItem, lue As DevExpress.XtraBars.BarEditItem,
                                                  Optional rename As DevExpress.XtraBars.BarButtonItem = Nothing)
        For Each flt In {first, second}
            v.ActiveFilterString = flt
            d.Inputs.Enqueue(name)
            save.PerformClick()
        Next
        Assert.Equal(second, v.ActiveFilterString)
        If rename Is Nothing Then Return
        lue.EditValue = "-1"
        d.Inputs.Enqueue("G" & name)
        rename.PerformClick()
        Assert.True(d.SawText("Δεν έχετε επιλέξει φίλτρο."), d.Log)
    End Sub

    ''' <summary>A user working in a filter popup: it is shown, the action runs, and on closing the popup control
    ''' loses focus (its Leave collects the checks).</summary>
    Private Shared Sub InPopup(c As Control, action As Action)
        c.Visible = True
        action()
        c.Visible = False
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Hearing-aid sales: Pwlhseis_Akoustikwn lists the hearing-aid sale movements of the chosen
    ''' customer category's customers with the item's style and the footer sums; with no customer checked the
    ''' list is empty.</summary>
    <Fact>
    Public Sub Hearing_aid_sales_list()
        Ui.Run(Sub()
                   Db.Connect("j15f" & Tag())
                   Dim w = HearingSales()
                   Using d As New Driver()
                       Dim f = Open(Ui.Forms.MainForm.BAR_BTN_Reports_Pwlhseis_Akoustikwn, Function() Ui.Forms.Pwlhseis_Akoustikwn, w.Day, w.Day.AddDays(1), w.Cat)
                       Dim v = f.GV_List
                       Assert.True(v.RowCount = 3, d.Log)
                       Assert.Equal({4D, 210D, 48D, 258D}, Sums(v))
                       Assert.Equal("RIC", v.GetRowCellValue(0, "Στυλ").ToString())
                       Dim docx = IO.Path.Combine(IO.Path.GetTempPath(), "j15f_" & w.T & ".docx")
                       d.Files.Enqueue(docx)
                       f.BTN_Export_DOCX.PerformClick()
                       Using doc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(docx, False)
                           Assert.Contains("Cust " & w.T, doc.MainDocumentPart.Document.Body.InnerText)
                       End Using
                       Dim pdf = IO.Path.ChangeExtension(docx, ".pdf")
                       d.Files.Enqueue(pdf)
                       f.BTN_Export_PDF.PerformClick()
                       Assert.StartsWith("%PDF", IO.File.ReadAllText(pdf))
                       SaveTwoFiltersUnderOneName(d, "F" & w.T, v, "[Στυλ] = 'RIC'", "[Στυλ] <> 'RIC'", f.BTN_Save_Filter, f.LUE_Row_Filter, f.BTN_Rename_Filter)
                       f.LUE_Row_Filter.EditValue = Nothing
                       InPopup(f.PopupContainerControl_Pelates, Sub() f.BTN_Pelates_Uncheck.PerformClick())
                       f.BTN_Refresh.PerformClick()
                       Assert.Equal(0, v.RowCount)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Hearing-aid sales per item: Pwlhseis_Akoustikwn_Group_Eidos totals the sales per item, and
    ''' its level breaks each item down per customer.</summary>
    <Fact>
    Public Sub Hearing_aid_sales_per_item_and_customer()
        Ui.Run(Sub()
                   Db.Connect("j15g" & Tag())
                   Dim w = HearingSales()
                   Using d As New Driver()
                       Dim f = Open(Ui.Forms.MainForm.BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos, Function() Ui.Forms.Pwlhseis_Akoustikwn_Group_Eidos, w.Day, w.Day.AddDays(1), w.Cat)
                       Dim v = f.GV_List
                       Assert.True(v.RowCount = 2, d.Log)
                       Assert.Equal({3D, 1D}, Col(v, "Ποσότητα Κίνησης (Τεμαχιακή)"))
                       Assert.Equal({186D, 72D}, Col(v, "Τελική Αξία Κίνησης"))
                       v.SetMasterRowExpanded(0, "Analysh_Ana_Pelath", True)
                       Dim per = DirectCast(v.GetDetailView(0, 0), GridView)
                       Assert.Equal("Cust " & w.T, per.GetRowCellValue(0, "Επωνυμία Πελάτη").ToString())
                       Assert.Equal(150D, Sum(per, "Αξία Κίνησης (Με Φόρους)"))
                       SaveTwoFiltersUnderOneName(d, "F" & w.T, v, "[Κωδ. Είδους Κίνησης] = '" & w.Items(0) & "'", "[Κωδ. Είδους Κίνησης] = '" & w.Items(1) & "'", f.BTN_Save_Filter, f.LUE_Row_Filter)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Hearing-aid sales per year: Statistiko_Pelatwn_Akoustikwn_ana_etos gives per year (the end
    ''' date's year first) the pieces sold, their cost, the calculated turnover at retail price, and the share of RIC
    ''' styles.</summary>
    <Fact>
    Public Sub Hearing_aid_sales_per_year()
        Ui.Run(Sub()
                   Db.Connect("j15h" & Tag())
                   Dim w = HearingSales()
                   Doc(w, True, (w.Day.AddYears(-1) - w.Day).Days, Ln(1, 2, 120, 24))
                   Using d As New Driver()
                       Dim f = Open(Ui.Forms.MainForm.BAR_BTN_Sales_Data, Function() Ui.Forms.Statistiko_Pelatwn_Akoustikwn_ana_etos, w.Day.AddYears(-1), w.Day.AddDays(1), w.Cat)
                       Dim v = f.GV_List
                       Dim row = Function(name As String) Enumerable.Range(0, v.RowCount).First(Function(h) v.GetRowCellValue(h, "Περιγραφή Ανάλυσης").ToString() = name)
                       Dim cell = Function(name As String, year As Integer) Math.Round(CDec(v.GetRowCellValue(row(name), "Year" & year)), 4)
                       Assert.True(v.RowCount > 8, d.Log)
                       Assert.Equal(4D, cell("Τεμάχια", 1))
                       Assert.Equal(2D, cell("Τεμάχια", 2))
                       Assert.Equal(258D, cell("Κόστος Πωληθέντων (Actual)", 1))
                       Assert.Equal(190D, cell("Μεικτός Τζίρος (Calculated)", 1))
                       Assert.Equal(0.75D, cell("RIC", 1))
                       Assert.Equal(0D, cell("RIC", 2))
                       Assert.Equal(0D, cell("Σύνολο Εργαστηρίου", 1))
                       SaveTwoFiltersUnderOneName(d, "F" & w.T, v, "[Περιγραφή Ανάλυσης] = 'Τεμάχια'", "[Περιγραφή Ανάλυσης] = 'RIC'", f.BTN_Save_Filter, f.LUE_Row_Filter, f.BTN_Rename_Filter)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>End of readiness: Telos_Etoimothtas totals the pieces invoiced per hearing-aid item on the
    ''' chosen document types and their value at the super-wholesale price; a customer checked in its list is left
    ''' out.</summary>
    <Fact>
    Public Sub End_of_readiness_per_item()
        Ui.Run(Sub()
                   Db.Connect("j15i" & Tag())
                   Dim w = HearingSales()
                   Using d As New Driver()
                       Ui.Forms.MainForm.BAR_BTN_Reports_Telos_Etoimothtas.PerformClick()
                       Ui.Pump(300)
                       Dim f = Ui.Forms.Telos_Etoimothtas
                       f.Chk_Edit_Lista_Parastatikwn.EditValue = w.SaleType
                       f.DT_Hm_Apo.EditValue = w.Day
                       f.DT_Hm_Ews.EditValue = w.Day.AddDays(1)
                       f.BTN_Refresh.PerformClick()
                       Dim v = f.GV_List
                       Assert.True(v.RowCount = 2, d.Log)
                       Assert.Equal({3D, 1D}, Col(v, "Τιμολογημένα Τεμάχια"))
                       Assert.Equal(140D, Sum(v, "Τεμάχια x Τιμή Υπερχονδρικής"))
                       SaveTwoFiltersUnderOneName(d, "F" & w.T, v, "[Κωδικός] = '" & w.Items(0) & "'", "[Κωδικός] = '" & w.Items(1) & "'", f.BTN_Save_Filter, f.LUE_Row_Filter, f.BTN_Rename_Filter)
                       f.LUE_Row_Filter.EditValue = Nothing
                       Dim i = Enumerable.Range(0, f.CHK_LB_Pelates.ItemCount).First(Function(k) f.CHK_LB_Pelates.GetItemValue(k).ToString() = w.Cust.ToString())
                       InPopup(f.PopupContainerControl_Pelates, Sub() f.CHK_LB_Pelates.SetItemChecked(i, True))
                       f.BTN_Refresh.PerformClick()
                       Assert.Equal(0, v.RowCount)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>Saved filters and layout (Kinhseis_Eidwn_Pwlhseis; the other lists share the code): saving without
    ''' a grid filter gives the program's message; a filter saved under a name is stored for the user and form,
    ''' renamed, applied again when chosen, and deleted; the layout is stored on closing, comes back on the next
    ''' opening and is dropped by the layout restore.</summary>
    <Fact>
    Public Sub Saved_filters_and_layout()
        Ui.Run(Sub()
                   Dim user = "j15j" & Tag()
                   Db.Connect(user)
                   Dim w = Seed()
                   Doc(w, True, 0, Ln(0, 2, 100, 24), Ln(1, 1, 50, 12))
                   Dim rows = Function() Db.Table("SELECT nr01, Name, Value FROM [DEM_DB].m0_settings_layout_filters WHERE User = @p0 AND Type = 'Filter'", user)
                   Using d As New Driver()
                       Dim f = Open(Ui.Forms.MainForm.BAR_BTN_Kinhseis_Eidwn_Pwlhseis, Function() Ui.Forms.Kinhseis_Eidwn_Pwlhseis, w.Day, w.Day)
                       Dim v = f.GV_List
                       f.BTN_Save_Filter.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε ορίσει κανένα φίλτρο."), d.Log)
                       v.ActiveFilterString = "[Κωδικός Είδους Κίνησης] = '" & w.Items(0) & "'"
                       d.Inputs.Enqueue("F" & w.T)
                       f.BTN_Save_Filter.PerformClick()
                       Assert.Equal(v.ActiveFilterString, rows().Rows(0)("Value").ToString())
                       d.Inputs.Enqueue("G" & w.T)
                       f.BTN_Rename_Filter.PerformClick()
                       Assert.Equal("G" & w.T, rows().Rows(0)("Name").ToString())
                       f.LUE_Row_Filter.EditValue = Nothing
                       Assert.Equal(2, v.RowCount)
                       f.LUE_Row_Filter.EditValue = CULng(rows().Rows(0)("nr01"))
                       Assert.True(v.RowCount = 1, d.Log & v.ActiveFilterString)
                       d.YesTo = "Θέλετε να διαγράψετε το φίλτρο [G" & w.T & "]"
                       f.BTN_Delete_Filter.PerformClick()
                       Assert.Equal(0, rows().Rows.Count)
                       f.LUE_Row_Filter.EditValue = "-1"
                       f.BTN_Rename_Filter.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε επιλέξει φίλτρο."), d.Log)
                       For Each item In w.Items
                           v.ActiveFilterString = "[Κωδικός Είδους Κίνησης] = '" & item & "'"
                           d.Inputs.Enqueue("H" & w.T)
                           f.BTN_Save_Filter.PerformClick()
                       Next
                       Assert.Equal(CULng(rows().Compute("MAX(nr01)", "")), CULng(f.LUE_Row_Filter.EditValue))
                       v.Columns("Επωνυμία Πελάτη").Visible = False
                       f.Close()
                       Ui.Pump(200)
                       Assert.Equal(1L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_settings_layout_filters WHERE User = @p0 AND Type = 'Layout' AND Form_Name = 'Kinhseis_Eidwn_Pwlhseis_View_Main'", user)))
                       Ui.Forms.MainForm.BAR_BTN_Kinhseis_Eidwn_Pwlhseis.PerformClick()
                       Ui.Pump(300)
                       f = Ui.Forms.Kinhseis_Eidwn_Pwlhseis
                       Assert.False(f.GV_List.Columns("Επωνυμία Πελάτη").Visible)
                       f.BTN_Restore_Layout.PerformClick()
                       Assert.True(f.GV_List.Columns("Επωνυμία Πελάτη").Visible)
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_settings_layout_filters WHERE User = @p0 AND Type = 'Layout'", user)))
                       f.Dispose()
                   End Using
               End Sub)
    End Sub

    ''' <summary>The detail view of the first row's level (relation) of that name, expanded.</summary>
    Private Shared Function Detail(v As GridView, relation As String) As GridView
        v.SetMasterRowExpanded(0, relation, True)
        For i = 0 To 3
            Dim dv = TryCast(v.GetDetailView(0, i), GridView)
            If dv IsNot Nothing AndAlso DirectCast(dv.DataSource, DataView).Table.TableName = relation.Replace("Level_", "View_") Then Return dv
        Next
        Throw New Exception("No level " & relation)
    End Function
End Class
