' Customises the sales-and-purchases report grid: it colours the footer summary cells by column
' group, highlights expanded group rows, exports the grid to XLSX or PDF, keeps the grid's top
' edge in step with the ribbon, and shows or hides columns from a set of bar checkboxes. The two
' font fields are shared by the draw handlers and reused on each paint. Footer and visibility
' logic both find columns by their Greek field names, so those names must match the grid's columns
' exactly. Each checkbox change routes through one handler into Fr_Visible_Cols, which does
' nothing until the view has a data source.
Partial Public Class Agores_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Both fonts are created once per form and reused on every custom-draw call, so painting does
    ''' not allocate a new Font for each footer cell or group row.
    ''' </summary>
    Private ReadOnly FooterSumsFont As New Font("Tahoma", 8, FontStyle.Regular)
    Private ReadOnly GroupRowBoldFont As New Font("Tahoma", 8, FontStyle.Bold)

    Private Sub GV_Reports_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_Reports.CustomDrawRowFooterCell
        ' Default drawing runs first, so a column that matches no Case below keeps the grid's own
        ' footer look; the fills that follow paint over it.
        e.DefaultDraw()
        Dim bounds As Rectangle = e.Bounds
        ' Shrinking by one pixel on each side gives the inner rectangle; a 100×20 cell at (10,5)
        ' becomes 98×18 at (11,6).
        bounds.Inflate(-1, -1)

        Dim FooterCusFontSums As Font = FooterSumsFont
        ' Where the outer fill is black and the inner fill a colour, a one-pixel black frame is
        ' left around the cell; where both fills use the same colour the cell is flat. Field names
        ' not listed, such as the price columns, get no fill.
        Select Case e.Column.FieldName
            Case "Ημερομηνία"
                e.Graphics.FillRectangle(Brushes.LightSalmon, e.Bounds)
                e.Graphics.FillRectangle(Brushes.LightSalmon, bounds)
            Case "Αντισυμβαλλόμενος", "ΜΚ Παραστατικού", "Τύπος Παραστατικού"
                e.Graphics.FillRectangle(Brushes.SkyBlue, e.Bounds)
                e.Graphics.FillRectangle(Brushes.SkyBlue, bounds)
            Case "Αρχικό Ποσό Παραστατικού", "Έκπτωση Παραστατικού", "Επιβαρύνσεις Παραστατικού"
                e.Graphics.FillRectangle(Brushes.Black, e.Bounds)
                e.Graphics.FillRectangle(Brushes.MediumAquamarine, bounds)
            Case "Καθαρή Αξία Παραστατικού", "ΦΠΑ Παραστατικού", "Σύνολο Παραστατικού"
                e.Graphics.FillRectangle(Brushes.Black, e.Bounds)
                e.Graphics.FillRectangle(Brushes.MediumTurquoise, bounds)
            Case "Κρατήσεις Παραστατικού", "Φόροι Παραστατικού", "Πληρωτέο Παραστατικού"
                e.Graphics.FillRectangle(Brushes.Black, e.Bounds)
                e.Graphics.FillRectangle(Brushes.Turquoise, bounds)
            Case "Κωδικός Είδους Κίνησης"
                e.Graphics.FillRectangle(Brushes.Aquamarine, e.Bounds)
                e.Graphics.FillRectangle(Brushes.Aquamarine, bounds)
            Case "Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Ποσότητα Κίνησης", "Αξία Κίνησης (Με φόρους)", "ΦΠΑ Κίνησης"
                e.Graphics.FillRectangle(Brushes.Black, e.Bounds)
                e.Graphics.FillRectangle(Brushes.Aquamarine, bounds)
            Case "ΜΚ Είδους", "Ημερομηνία Καταχώρησης Είδους", "Κωδικός Είδους", "Περιγραφή Είδους", "Δεύτερη Περιγραφή Είδους", "Barcode Είδους", "Αντιστοιχία Είδους", "Τύπος Είδους", "Κατασκευαστής Είδους", "Ομάδα Είδους", "Υποομάδα Είδους", "ΦΠΑ (%) Είδους", "Παρακολουθεί Serial Number", "Παρακολουθεί Παρτίδες", "Μη Ενεργό"
                e.Graphics.FillRectangle(Brushes.LightGreen, e.Bounds)
                e.Graphics.FillRectangle(Brushes.LightGreen, bounds)
        End Select
        ' CDbl turns a summary value of Nothing into 0. Text is drawn only for a positive summary,
        ' so in filled cells a zero or negative total stays blank because the fill has already
        ' covered the default text.
        If CDbl(e.Column.SummaryItem.SummaryValue) > 0 Then
            e.Appearance.Font = FooterCusFontSums
            ' The text is the footer cell's DisplayText, so it keeps the summary's display format,
            ' and it is placed in the inner rectangle inside the frame.
            e.Appearance.DrawString(e.Cache, CType(e.Info, DevExpress.Utils.Drawing.FooterCellInfoArgs).DisplayText, bounds)
        End If
        ' Marking the event handled stops the grid from drawing the cell again over the custom
        ' fills.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Expanded group rows get green bold captions; collapsed ones keep the grid's default
    ''' appearance.
    ''' </summary>
    Private Sub GV_Reports_CustomDrawGroupRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs) Handles GV_Reports.CustomDrawGroupRow
        If GV_Reports.GetRowExpanded(e.RowHandle) Then
            e.Appearance.ForeColor = Color.Green
            e.Appearance.Font = GroupRowBoldFont
        End If
    End Sub

    Private Sub BTN_Export_XLSX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Dim saveFile As New SaveFileDialog
        saveFile.Filter = "Excel Documents (.xlsx)|*.xlsx"
        saveFile.Title = "Αποθήκευση Αρχείου"
        ' The export runs only when the user confirms the dialog with OK.
        If saveFile.ShowDialog() = DialogResult.OK Then Grid_Reports.ExportToXlsx((saveFile.FileName))
        ' The dialog is created new on each click, so its FileName stays empty when the user
        ' cancels and the success prompt is skipped; any chosen name leads to the prompt.
        If saveFile.FileName = "" Then
        Else
            Dim result = MessageBox.Show("Επιτυχής εξαγωγή δεδομένων." + vbCrLf + "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' The path is wrapped in double quotes so that a path containing spaces reaches
            ' Process.Start as a single argument.
            If result = DialogResult.Yes Then Process.Start(Chr(34) & saveFile.FileName & Chr(34))
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the XLSX export, but the grid is written through ExportToPdf; cancelling leaves
    ''' FileName empty and skips the prompt.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim saveFile As New SaveFileDialog
        saveFile.Filter = "PDF Documents (.pdf)|*.pdf"
        saveFile.Title = "Αποθήκευση Αρχείου"
        If saveFile.ShowDialog() = DialogResult.OK Then Grid_Reports.ExportToPdf((saveFile.FileName))
        If saveFile.FileName = "" Then
        Else
            Dim result = MessageBox.Show("Επιτυχής εξαγωγή δεδομένων." + vbCrLf + "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then Process.Start(Chr(34) & saveFile.FileName & Chr(34))
        End If
    End Sub

    Private Sub RibbonControl1_MinimizedChanged(sender As Object, e As EventArgs) Handles RibbonControl1.MinimizedChanged
        ' The grid's top edge moves to 50 when the ribbon is minimized and to 152 when it is
        ' expanded, so the grid follows the ribbon's current height.
        Grid_Reports.Top = If(RibbonControl1.Minimized, 50, 152)
    End Sub


    ''' <summary>
    ''' Applies the checkbox states to column visibility by field name. Some checkboxes drive a
    ''' whole group: the document-details checkbox controls four columns and each of the three
    ''' amount-analysis checkboxes controls three, while every other checkbox controls one column.
    ''' </summary>
    Private Sub Fr_Visible_Cols()
        ' The lookups run only once a data source is set, when the grid has columns for these
        ' field names.
        If GV_Reports.DataSource IsNot Nothing Then
            GV_Reports.Columns.Item("Ημερομηνία").Visible = CHK_Visible_Hmeromhnia.Checked
            GV_Reports.Columns.Item("Αντισυμβαλλόμενος").Visible = CHK_Visible_Stoixeia_Parastatikou.Checked
            GV_Reports.Columns.Item("ΜΚ Παραστατικού").Visible = CHK_Visible_Stoixeia_Parastatikou.Checked
            GV_Reports.Columns.Item("Τύπος Παραστατικού").Visible = CHK_Visible_Stoixeia_Parastatikou.Checked
            GV_Reports.Columns.Item("Αριθμός Παραστατικού").Visible = CHK_Visible_Stoixeia_Parastatikou.Checked
            GV_Reports.Columns.Item("Αρχικό Ποσό Παραστατικού").Visible = CHK_Visible_Analysh_Arx_Posou_Parastatikou.Checked
            GV_Reports.Columns.Item("Έκπτωση Παραστατικού").Visible = CHK_Visible_Analysh_Arx_Posou_Parastatikou.Checked
            GV_Reports.Columns.Item("Επιβαρύνσεις Παραστατικού").Visible = CHK_Visible_Analysh_Arx_Posou_Parastatikou.Checked
            GV_Reports.Columns.Item("Καθαρή Αξία Παραστατικού").Visible = CHK_Visible_Analysh_Synolou_Parastatikou.Checked
            GV_Reports.Columns.Item("ΦΠΑ Παραστατικού").Visible = CHK_Visible_Analysh_Synolou_Parastatikou.Checked
            GV_Reports.Columns.Item("Σύνολο Παραστατικού").Visible = CHK_Visible_Analysh_Synolou_Parastatikou.Checked
            GV_Reports.Columns.Item("Κρατήσεις Παραστατικού").Visible = CHK_Visible_Analysh_Plhrwteou_Parastatikou.Checked
            GV_Reports.Columns.Item("Φόροι Παραστατικού").Visible = CHK_Visible_Analysh_Plhrwteou_Parastatikou.Checked
            GV_Reports.Columns.Item("Πληρωτέο Παραστατικού").Visible = CHK_Visible_Analysh_Plhrwteou_Parastatikou.Checked
            GV_Reports.Columns.Item("Κωδικός Είδους Κίνησης").Visible = CHK_Visible_Kwdikos_Eidous_Kinhshs.Checked
            GV_Reports.Columns.Item("Είδος Κίνησης").Visible = CHK_Visible_Eidos_Kinhshs.Checked
            GV_Reports.Columns.Item("Αιτιολογία Κίνησης").Visible = CHK_Visible_Aitiologia_Kinhshs.Checked
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)").Visible = CHK_Visible_Posothta_Kinhshs_Temaxiakh.Checked
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Αξιακή)").Visible = CHK_Visible_Posothta_Kinhshs_Aksiakh.Checked
            GV_Reports.Columns.Item("Ποσότητα Κίνησης").Visible = CHK_Visible_Posothta_Kinhshs.Checked
            GV_Reports.Columns.Item("Αξία Τεμ. Κίνησης (Με φόρους)").Visible = CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.Checked
            GV_Reports.Columns.Item("Αξία Κίνησης (Με φόρους)").Visible = CHK_Visible_Aksia_Kinhshs_Me_Forous.Checked
            GV_Reports.Columns.Item("ΦΠΑ Κίνησης").Visible = CHK_Visible_FPA_Kinhshs.Checked
            GV_Reports.Columns.Item("ΜΚ Είδους").Visible = CHK_Visible_MK_Eidous.Checked
            GV_Reports.Columns.Item("Ημερομηνία Καταχώρησης Είδους").Visible = CHK_Visible_Hm_Kataxwrhshs_Eidous.Checked
            GV_Reports.Columns.Item("Κωδικός Είδους").Visible = CHK_Visible_Kwdikos_Eidous.Checked
            GV_Reports.Columns.Item("Περιγραφή Είδους").Visible = CHK_Visible_Perigrafh_Eidous.Checked
            GV_Reports.Columns.Item("Δεύτερη Περιγραφή Είδους").Visible = CHK_Visible_Deyterh_Perigrafh_Eidous.Checked
            GV_Reports.Columns.Item("Barcode Είδους").Visible = CHK_Visible_Barcode_Eidous.Checked
            GV_Reports.Columns.Item("Αντιστοιχία Είδους").Visible = CHK_Visible_Antistoixia_Eidous.Checked
            GV_Reports.Columns.Item("Τύπος Είδους").Visible = CHK_Visible_Typos_Eidous.Checked
            GV_Reports.Columns.Item("Κατασκευαστής Είδους").Visible = CHK_Visible_Kataskeyasths_Eidous.Checked
            GV_Reports.Columns.Item("Ομάδα Είδους").Visible = CHK_Visible_Omada_Eidous.Checked
            GV_Reports.Columns.Item("Υποομάδα Είδους").Visible = CHK_Visible_Ypoomada_Eidous.Checked
            GV_Reports.Columns.Item("ΦΠΑ (%) Είδους").Visible = CHK_Visible_FPA_Eidous.Checked
            GV_Reports.Columns.Item("Τιμή Κόστους Είδους").Visible = CHK_Visible_Timh_Kostous_Eidous.Checked
            GV_Reports.Columns.Item("Τιμή Αγοράς Είδους").Visible = CHK_Visible_Timh_Agoras_Eidous.Checked
            GV_Reports.Columns.Item("Τιμή Υπερχονδρικής Είδους").Visible = CHK_Visible_Timh_Yperxondrikhs_Eidous.Checked
            GV_Reports.Columns.Item("Τιμή Χονδρικής Είδους").Visible = CHK_Visible_Timh_Xondrikhs_Eidous.Checked
            GV_Reports.Columns.Item("Τιμή Λιανικής Είδους").Visible = CHK_Visible_Timh_Lianikhs_Eidous.Checked
            GV_Reports.Columns.Item("Παρακολουθεί Serial Number").Visible = CHK_Visible_SN.Checked
            GV_Reports.Columns.Item("Παρακολουθεί Παρτίδες").Visible = CHK_Visible_Partides.Checked
            GV_Reports.Columns.Item("Μη Ενεργό").Visible = CHK_Visible_Mh_Energo.Checked
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the CheckedChanged event of every checkbox read by Fr_Visible_Cols. It
    ''' re-applies the full set of visibility states instead of only the changed one, so after any
    ''' toggle the grid matches all checkboxes.
    ''' </summary>
    Private Sub CHK_Visible_Hmeromhnia_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Visible_Analysh_Arx_Posou_Parastatikou.CheckedChanged, CHK_Visible_Analysh_Synolou_Parastatikou.CheckedChanged, CHK_Visible_Analysh_Plhrwteou_Parastatikou.CheckedChanged, CHK_Visible_Hmeromhnia.CheckedChanged, CHK_Visible_Stoixeia_Parastatikou.CheckedChanged, CHK_Visible_Aitiologia_Kinhshs.CheckedChanged, CHK_Visible_Posothta_Kinhshs_Temaxiakh.CheckedChanged, CHK_Visible_Posothta_Kinhshs_Aksiakh.CheckedChanged, CHK_Visible_Posothta_Kinhshs.CheckedChanged, CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.CheckedChanged, CHK_Visible_Aksia_Kinhshs_Me_Forous.CheckedChanged, CHK_Visible_FPA_Kinhshs.CheckedChanged, CHK_Visible_Eidos_Kinhshs.CheckedChanged, CHK_Visible_MK_Eidous.CheckedChanged, CHK_Visible_Hm_Kataxwrhshs_Eidous.CheckedChanged, CHK_Visible_Kwdikos_Eidous.CheckedChanged, CHK_Visible_Perigrafh_Eidous.CheckedChanged, CHK_Visible_Deyterh_Perigrafh_Eidous.CheckedChanged, CHK_Visible_Barcode_Eidous.CheckedChanged, CHK_Visible_Antistoixia_Eidous.CheckedChanged, CHK_Visible_Typos_Eidous.CheckedChanged, CHK_Visible_Kataskeyasths_Eidous.CheckedChanged, CHK_Visible_Omada_Eidous.CheckedChanged, CHK_Visible_Ypoomada_Eidous.CheckedChanged, CHK_Visible_FPA_Eidous.CheckedChanged, CHK_Visible_Timh_Kostous_Eidous.CheckedChanged, CHK_Visible_Timh_Agoras_Eidous.CheckedChanged, CHK_Visible_Timh_Yperxondrikhs_Eidous.CheckedChanged, CHK_Visible_Timh_Xondrikhs_Eidous.CheckedChanged, CHK_Visible_Timh_Lianikhs_Eidous.CheckedChanged, CHK_Visible_SN.CheckedChanged, CHK_Visible_Partides.CheckedChanged, CHK_Visible_Mh_Energo.CheckedChanged, CHK_Visible_Kwdikos_Eidous_Kinhshs.CheckedChanged
        Fr_Visible_Cols()
    End Sub

End Class
