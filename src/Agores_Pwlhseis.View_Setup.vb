Imports DevExpress.Export
Imports DevExpress.Printing.Native
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraExport
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Security.Policy

Partial Public Class Agores_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Runs each time the grid view gets a new data source and sets it up for reading: read-only
    ''' cells, fixed widths, coloured headers, number formats, then footer totals and group totals.
    ''' Every column name used below must exist in the data source under that exact field name. If
    ''' one is missing or renamed, the lookup gives no column and the next member access throws, so
    ''' the setup stops partway.
    ''' </summary>
    Private Sub GV_Reports_DataSourceChanged(sender As Object, e As EventArgs) Handles GV_Reports.DataSourceChanged

        ' The loop index below is declared at method scope, so it exists even when the data source
        ' is Nothing, although only the read-only loop inside the If uses it.
        Dim i As Integer


        ' When the data source is cleared, nothing is touched, so the grid keeps the settings it
        ' already has.
        If GV_Reports.DataSource IsNot Nothing Then
            ' Auto width is turned off so the fixed widths below are kept as set. With it on, the
            ' grid would stretch or shrink every column to fit the control, and the widths would
            ' be ignored.
            GV_Reports.OptionsView.ColumnAutoWidth = False

            ' Lets header captions wrap onto several lines. The captions are long and most columns
            ' are only 88 pixels wide, so on one line they would be cut off.
            GV_Reports.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True

            ' Every column, including any not named below, becomes read-only. This loop runs
            ' before the check box editor is assigned, so those check boxes only display their
            ' value and cannot be toggled.
            For i = 0 To GV_Reports.Columns.Count - 1
                ' Columns are visited by position, from 0 to Count - 1. A source with no columns
                ' gives Count - 1 = -1, and the loop body never runs. Clearing AllowEdit stops the
                ' in-place editor from opening in that column. It does not change the value that
                ' is drawn in the cell.
                GV_Reports.Columns.Item(i).OptionsColumn.AllowEdit = False
            Next

            ' The same Grid_Checkbox repository item is shared by these three flag columns. Any
            ' change to that item shows up in all three.
            GV_Reports.Columns.Item("Παρακολουθεί Serial Number").ColumnEdit = Grid_Checkbox
            ' Columns are looked up by their field name string. The Greek text must match the data
            ' source exactly, including accent marks, spaces and brackets. Assigning ColumnEdit
            ' changes how a cell is drawn, through the check box editor instead of as plain text,
            ' but it leaves the AllowEdit value set by the loop above as it was.
            GV_Reports.Columns.Item("Παρακολουθεί Παρτίδες").ColumnEdit = Grid_Checkbox
            ' The inactive flag gets the same editor instance as the two tracking flags. Its width
            ' of 55 and its light green header are set further down, in the same order as the
            ' other item columns.
            GV_Reports.Columns.Item("Μη Ενεργό").ColumnEdit = Grid_Checkbox



            ' Widths are in pixels. They only hold because auto width was turned off above.
            GV_Reports.Columns.Item("Ημερομηνία").Width = 77
            ' The counterpart column is 117 wide. The other three document identity columns that
            ' follow are 88 wide.
            GV_Reports.Columns.Item("Αντισυμβαλλόμενος").Width = 117
            GV_Reports.Columns.Item("ΜΚ Παραστατικού").Width = 88
            GV_Reports.Columns.Item("Τύπος Παραστατικού").Width = 88
            GV_Reports.Columns.Item("Αριθμός Παραστατικού").Width = 88

            ' These nine document amount columns appear as the same nine in each later list: the
            ' 88 width, the two header shades, the numeric format, and the conditional footer and
            ' group totals. A new amount column must be added to every one of those lists to look
            ' and total like its neighbours.
            GV_Reports.Columns.Item("Αρχικό Ποσό Παραστατικού").Width = 88
            GV_Reports.Columns.Item("Έκπτωση Παραστατικού").Width = 88
            GV_Reports.Columns.Item("Επιβαρύνσεις Παραστατικού").Width = 88
            GV_Reports.Columns.Item("Καθαρή Αξία Παραστατικού").Width = 88
            GV_Reports.Columns.Item("ΦΠΑ Παραστατικού").Width = 88
            GV_Reports.Columns.Item("Σύνολο Παραστατικού").Width = 88
            GV_Reports.Columns.Item("Κρατήσεις Παραστατικού").Width = 88
            GV_Reports.Columns.Item("Φόροι Παραστατικού").Width = 88
            ' The payable amount closes the amount block. Its turquoise header matches the
            ' deductions and taxes columns just before it.
            GV_Reports.Columns.Item("Πληρωτέο Παραστατικού").Width = 88

            GV_Reports.Columns.Item("Κωδικός Είδους Κίνησης").Width = 88
            ' At 180, the movement kind column matches the item description column. These are the
            ' widest columns set here. The other movement columns stay at 88.
            GV_Reports.Columns.Item("Είδος Κίνησης").Width = 180
            GV_Reports.Columns.Item("Αιτιολογία Κίνησης").Width = 88
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)").Width = 88
            ' The piece-based and value-based quantity columns are separate fields from the plain
            ' quantity column below. Each of the three gets its own width, format, merge setting
            ' and sum.
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Αξιακή)").Width = 88

            ' The plain quantity column stands apart from the two qualified quantities above. It
            ' still gets the same 88 width and aquamarine header.
            GV_Reports.Columns.Item("Ποσότητα Κίνησης").Width = 88
            GV_Reports.Columns.Item("Αξία Τεμ. Κίνησης (Με φόρους)").Width = 88
            GV_Reports.Columns.Item("Αξία Κίνησης (Με φόρους)").Width = 88
            GV_Reports.Columns.Item("ΦΠΑ Κίνησης").Width = 88

            ' The item key column is 56 wide. Only the VAT rate column (52) and the inactive flag
            ' (55) are narrower.
            GV_Reports.Columns.Item("ΜΚ Είδους").Width = 56
            GV_Reports.Columns.Item("Ημερομηνία Καταχώρησης Είδους").Width = 88
            GV_Reports.Columns.Item("Κωδικός Είδους").Width = 70
            GV_Reports.Columns.Item("Περιγραφή Είδους").Width = 180
            ' The second description is 160 wide, 20 pixels less than the first description.
            GV_Reports.Columns.Item("Δεύτερη Περιγραφή Είδους").Width = 160
            GV_Reports.Columns.Item("Barcode Είδους").Width = 88
            GV_Reports.Columns.Item("Αντιστοιχία Είδους").Width = 88
            GV_Reports.Columns.Item("Τύπος Είδους").Width = 88
            GV_Reports.Columns.Item("Κατασκευαστής Είδους").Width = 96
            GV_Reports.Columns.Item("Ομάδα Είδους").Width = 120
            GV_Reports.Columns.Item("Υποομάδα Είδους").Width = 120
            ' At 52, the VAT rate column is the narrowest width set here. Its footer and group
            ' value come from the custom summary event, not from the numeric display format.
            GV_Reports.Columns.Item("ΦΠΑ (%) Είδους").Width = 52

            ' Each of the five price columns is 93 wide, five more than the document amounts. They
            ' get the "n2" display format below, but no footer or group total of any kind is added
            ' for them.
            GV_Reports.Columns.Item("Τιμή Κόστους Είδους").Width = 93
            GV_Reports.Columns.Item("Τιμή Αγοράς Είδους").Width = 93
            GV_Reports.Columns.Item("Τιμή Υπερχονδρικής Είδους").Width = 93
            GV_Reports.Columns.Item("Τιμή Χονδρικής Είδους").Width = 93
            GV_Reports.Columns.Item("Τιμή Λιανικής Είδους").Width = 93

            ' The two tracking flags are 89 wide and the inactive flag is 55. All three draw
            ' through the shared check box editor assigned above.
            GV_Reports.Columns.Item("Παρακολουθεί Serial Number").Width = 89
            GV_Reports.Columns.Item("Παρακολουθεί Παρτίδες").Width = 89
            GV_Reports.Columns.Item("Μη Ενεργό").Width = 55

            ' Header colours group the columns by topic: salmon for the date, sky blue for the
            ' counterpart and document identity, and three shades of aquamarine and turquoise for
            ' the document amounts, split into before net, net/VAT/total, and
            ' deductions/taxes/payable. Aquamarine marks the movement columns and light green the
            ' item columns.
            GV_Reports.Columns.Item("Ημερομηνία").AppearanceHeader.BackColor = Color.LightSalmon

            ' The counterpart column shares the sky blue header with the document key, type and
            ' number, which marks all four as document identity.
            GV_Reports.Columns.Item("Αντισυμβαλλόμενος").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Reports.Columns.Item("ΜΚ Παραστατικού").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Reports.Columns.Item("Τύπος Παραστατικού").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Reports.Columns.Item("Αριθμός Παραστατικού").AppearanceHeader.BackColor = Color.SkyBlue

            ' The amount headers use three shades in a fixed run of three columns each: medium
            ' aquamarine for the first three, medium turquoise for the next three, and turquoise
            ' for the last three.
            GV_Reports.Columns.Item("Αρχικό Ποσό Παραστατικού").AppearanceHeader.BackColor = Color.MediumAquamarine
            GV_Reports.Columns.Item("Έκπτωση Παραστατικού").AppearanceHeader.BackColor = Color.MediumAquamarine
            GV_Reports.Columns.Item("Επιβαρύνσεις Παραστατικού").AppearanceHeader.BackColor = Color.MediumAquamarine
            ' Net value, VAT and total are the second run of three, in medium turquoise.
            GV_Reports.Columns.Item("Καθαρή Αξία Παραστατικού").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Reports.Columns.Item("ΦΠΑ Παραστατικού").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Reports.Columns.Item("Σύνολο Παραστατικού").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Reports.Columns.Item("Κρατήσεις Παραστατικού").AppearanceHeader.BackColor = Color.Turquoise
            GV_Reports.Columns.Item("Φόροι Παραστατικού").AppearanceHeader.BackColor = Color.Turquoise
            GV_Reports.Columns.Item("Πληρωτέο Παραστατικού").AppearanceHeader.BackColor = Color.Turquoise

            ' The movement columns all use plain aquamarine. That is a lighter shade than the
            ' medium aquamarine of the first document amounts.
            GV_Reports.Columns.Item("Κωδικός Είδους Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Είδος Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Αιτιολογία Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Αξιακή)").AppearanceHeader.BackColor = Color.Aquamarine

            GV_Reports.Columns.Item("Ποσότητα Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Αξία Τεμ. Κίνησης (Με φόρους)").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Αξία Κίνησης (Με φόρους)").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("ΦΠΑ Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine

            ' Every item column, from the key through the prices to the three flags, uses light
            ' green. The header colour alone shows where the item block starts.
            GV_Reports.Columns.Item("ΜΚ Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Ημερομηνία Καταχώρησης Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Κωδικός Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Περιγραφή Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Δεύτερη Περιγραφή Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Barcode Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Αντιστοιχία Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τύπος Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Κατασκευαστής Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Ομάδα Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Υποομάδα Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("ΦΠΑ (%) Είδους").AppearanceHeader.BackColor = Color.LightGreen

            ' The price columns keep the light green of the item block. They are not coloured like
            ' the document amounts, even though both are formatted as money.
            GV_Reports.Columns.Item("Τιμή Κόστους Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τιμή Αγοράς Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τιμή Υπερχονδρικής Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τιμή Χονδρικής Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τιμή Λιανικής Είδους").AppearanceHeader.BackColor = Color.LightGreen

            ' The flag headers are light green too, which closes the item block.
            GV_Reports.Columns.Item("Παρακολουθεί Serial Number").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Παρακολουθεί Παρτίδες").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Μη Ενεργό").AppearanceHeader.BackColor = Color.LightGreen

            ' Numeric format with "n2" shows two decimals with group separators in the current
            ' culture. For example, 1234.5 shows as "1,234.50" under en-US and "1.234,50" under
            ' Greek settings. Quantities are also shown with two decimals.
            GV_Reports.Columns.Item("Αρχικό Ποσό Παραστατικού").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' FormatType is set to Numeric so the "n2" string below is read as a numeric pattern.
            ' Without a numeric type, the format string would not be applied to the cell value.
            GV_Reports.Columns.Item("Έκπτωση Παραστατικού").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Επιβαρύνσεις Παραστατικού").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Καθαρή Αξία Παραστατικού").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("ΦΠΑ Παραστατικού").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Σύνολο Παραστατικού").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Κρατήσεις Παραστατικού").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Φόροι Παραστατικού").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' The payable column is the last of the nine amounts in the type list. The same nine
            ' appear again, in the same order, in the format string list.
            GV_Reports.Columns.Item("Πληρωτέο Παραστατικού").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

            ' The three quantity columns are formatted as money-like numbers. For example, a
            ' quantity of 3 shows as "3.00" and 2.5 shows as "2.50".
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Αξιακή)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Ποσότητα Κίνησης").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

            ' The per-unit movement value gets two decimals like the total movement value. It has
            ' no footer or group total.
            GV_Reports.Columns.Item("Αξία Τεμ. Κίνησης (Με φόρους)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Αξία Κίνησης (Με φόρους)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("ΦΠΑ Κίνησης").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

            ' The five price columns get the numeric type here and "n2" below. For example, 7.456
            ' shows as "7.46". The stored value keeps all its decimals.
            GV_Reports.Columns.Item("Τιμή Κόστους Είδους").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Τιμή Αγοράς Είδους").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Τιμή Υπερχονδρικής Είδους").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Τιμή Χονδρικής Είδους").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GV_Reports.Columns.Item("Τιμή Λιανικής Είδους").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric


            ' The display format only changes how cells are drawn. Sorting, filtering and the
            ' summaries work on the underlying value, and each summary item below carries its own
            ' format string.
            GV_Reports.Columns.Item("Αρχικό Ποσό Παραστατικού").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Έκπτωση Παραστατικού").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Επιβαρύνσεις Παραστατικού").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Καθαρή Αξία Παραστατικού").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("ΦΠΑ Παραστατικού").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Σύνολο Παραστατικού").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Κρατήσεις Παραστατικού").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Φόροι Παραστατικού").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Πληρωτέο Παραστατικού").DisplayFormat.FormatString = "n2"

            ' The quantity columns use "n2" too, so a whole count still shows two decimals in the
            ' cell. Its sum in the footer, using "0,#.##", drops them: 4 pieces show as "4.00" in
            ' a cell and "4 Τεμ. " in the footer.
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Αξιακή)").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Ποσότητα Κίνησης").DisplayFormat.FormatString = "n2"

            ' The movement value cells show "n2". For example, a value of 15.5 shows as "15.50" in
            ' the cell, while its footer sum shows "15.5 € ".
            GV_Reports.Columns.Item("Αξία Τεμ. Κίνησης (Με φόρους)").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Αξία Κίνησης (Με φόρους)").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("ΦΠΑ Κίνησης").DisplayFormat.FormatString = "n2"

            ' The price columns close the format list. The "n2" strings here must stay paired with
            ' the Numeric types set for the same five columns above.
            GV_Reports.Columns.Item("Τιμή Κόστους Είδους").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Τιμή Αγοράς Είδους").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Τιμή Υπερχονδρικής Είδους").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Τιμή Χονδρικής Είδους").DisplayFormat.FormatString = "n2"
            GV_Reports.Columns.Item("Τιμή Λιανικής Είδους").DisplayFormat.FormatString = "n2"


            ' Each column in this colour block gets the same colour as in the earlier block.
            ' Changing a header colour means changing it in both places, because the assignment
            ' that runs later is the one that stays.
            GV_Reports.Columns.Item("Ημερομηνία").AppearanceHeader.BackColor = Color.LightSalmon

            ' The identity columns are sky blue again here, as in the earlier block.
            GV_Reports.Columns.Item("Αντισυμβαλλόμενος").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Reports.Columns.Item("ΜΚ Παραστατικού").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Reports.Columns.Item("Τύπος Παραστατικού").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Reports.Columns.Item("Αριθμός Παραστατικού").AppearanceHeader.BackColor = Color.SkyBlue

            ' The three amount shades repeat here, column for column, matching the earlier block.
            GV_Reports.Columns.Item("Αρχικό Ποσό Παραστατικού").AppearanceHeader.BackColor = Color.MediumAquamarine
            GV_Reports.Columns.Item("Έκπτωση Παραστατικού").AppearanceHeader.BackColor = Color.MediumAquamarine
            GV_Reports.Columns.Item("Επιβαρύνσεις Παραστατικού").AppearanceHeader.BackColor = Color.MediumAquamarine
            GV_Reports.Columns.Item("Καθαρή Αξία Παραστατικού").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Reports.Columns.Item("ΦΠΑ Παραστατικού").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Reports.Columns.Item("Σύνολο Παραστατικού").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Reports.Columns.Item("Κρατήσεις Παραστατικού").AppearanceHeader.BackColor = Color.Turquoise
            GV_Reports.Columns.Item("Φόροι Παραστατικού").AppearanceHeader.BackColor = Color.Turquoise
            GV_Reports.Columns.Item("Πληρωτέο Παραστατικού").AppearanceHeader.BackColor = Color.Turquoise

            ' The movement columns are aquamarine here too.
            GV_Reports.Columns.Item("Κωδικός Είδους Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Είδος Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Αιτιολογία Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Αξιακή)").AppearanceHeader.BackColor = Color.Aquamarine

            GV_Reports.Columns.Item("Ποσότητα Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Αξία Τεμ. Κίνησης (Με φόρους)").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("Αξία Κίνησης (Με φόρους)").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Reports.Columns.Item("ΦΠΑ Κίνησης").AppearanceHeader.BackColor = Color.Aquamarine

            ' The item columns are light green here, as above.
            GV_Reports.Columns.Item("ΜΚ Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Ημερομηνία Καταχώρησης Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Κωδικός Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Περιγραφή Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Δεύτερη Περιγραφή Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Barcode Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Αντιστοιχία Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τύπος Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Κατασκευαστής Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Ομάδα Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Υποομάδα Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("ΦΠΑ (%) Είδους").AppearanceHeader.BackColor = Color.LightGreen

            ' The prices are light green here, as above.
            GV_Reports.Columns.Item("Τιμή Κόστους Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τιμή Αγοράς Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τιμή Υπερχονδρικής Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τιμή Χονδρικής Είδους").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Τιμή Λιανικής Είδους").AppearanceHeader.BackColor = Color.LightGreen

            ' The three flag columns are light green here, as above.
            GV_Reports.Columns.Item("Παρακολουθεί Serial Number").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Παρακολουθεί Παρτίδες").AppearanceHeader.BackColor = Color.LightGreen
            GV_Reports.Columns.Item("Μη Ενεργό").AppearanceHeader.BackColor = Color.LightGreen


            ' This call runs after the widths, colours and formats are set and before any footer
            ' or group total is added. Whatever it changes about the columns takes effect between
            ' those two stages.
            Call Fr_Visible_Cols()

            ' Custom summary values are supplied through the view's CustomSummaryCalculate event,
            ' not by the grid itself. The format "0,#.##" groups thousands and drops trailing
            ' zeros. For example, 1234.5 shows as "# 1,234.5 # ", 12.30 as "# 12.3 # ", and 0 as
            ' "# 0 # ". Footer figures can therefore differ in shape from the two-decimal cells
            ' above them.
            GV_Reports.Columns.Item("Ημερομηνία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Ημερομηνία", "# {0:0,#.##} # "))

            ' The field name passed to each summary item is the column's own field name. Inside
            ' the custom summary event, the item being computed can be told apart by that field
            ' name.
            GV_Reports.Columns.Item("ΜΚ Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "ΜΚ Παραστατικού", "# {0:0,#.##} # "))
            ' The counterpart and document type formats start with a space, unlike the date and
            ' key formats. Their footer text therefore begins one character further right.
            GV_Reports.Columns.Item("Αντισυμβαλλόμενος").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Αντισυμβαλλόμενος", " # {0:0,#.##} # "))
            ' The document type total is a Custom item. Its footer value depends entirely on what
            ' the custom summary event supplies for this field name.
            GV_Reports.Columns.Item("Τύπος Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Τύπος Παραστατικού", " # {0:0,#.##} # "))

            ' The document amount columns get footer totals only when neither grouping option is
            ' checked. With either one checked, these nine columns have no footer total at all.
            ' This condition matches the one on the group totals further down and should be kept
            ' in step with it.
            If CHK_Enable_Grouping_Fields.Checked = False And CHK_Enable_Grouping_Periods.Checked = False Then
                ' Document amount totals are Custom, so their value comes from the custom summary
                ' event rather than a plain column sum. The euro sign is part of the format, so it
                ' appears whatever the culture's currency symbol is.
                GV_Reports.Columns.Item("Αρχικό Ποσό Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Αρχικό Ποσό Παραστατικού", "{0:0,#.##} € "))
                ' The amount format "{0:0,#.##} € " drops trailing zeros and always prints at
                ' least one integer digit. For example, 1000 shows as "1,000 € ", 0.5 as "0.5 € "
                ' and 0 as "0 € ". Under Greek settings, 1234.5 shows as "1.234,5 € ".
                GV_Reports.Columns.Item("Έκπτωση Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Έκπτωση Παραστατικού", "{0:0,#.##} € "))
                GV_Reports.Columns.Item("Επιβαρύνσεις Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Επιβαρύνσεις Παραστατικού", "{0:0,#.##} € "))
                GV_Reports.Columns.Item("Καθαρή Αξία Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Καθαρή Αξία Παραστατικού", "{0:0,#.##} € "))
                GV_Reports.Columns.Item("ΦΠΑ Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "ΦΠΑ Παραστατικού", "{0:0,#.##} € "))
                ' The document total is added only inside this If. Its footer is empty whenever
                ' either grouping check box was checked at the moment the data source changed.
                GV_Reports.Columns.Item("Σύνολο Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Σύνολο Παραστατικού", "{0:0,#.##} € "))
                GV_Reports.Columns.Item("Κρατήσεις Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Κρατήσεις Παραστατικού", "{0:0,#.##} € "))
                GV_Reports.Columns.Item("Φόροι Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Φόροι Παραστατικού", "{0:0,#.##} € "))
                ' The two check boxes are read only when this handler runs. Toggling them
                ' afterwards neither adds nor removes these footer items until the data source
                ' changes again.
                GV_Reports.Columns.Item("Πληρωτέο Παραστατικού").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Πληρωτέο Παραστατικού", "{0:0,#.##} € "))
            End If

            ' The movement kind code total sits outside both grouping conditions, so it is added
            ' whatever the check boxes say.
            GV_Reports.Columns.Item("Κωδικός Είδους Κίνησης").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Κωδικός Είδους Κίνησης", "# {0:0,#.##} # "))
            ' These are plain Sum summaries computed by the grid over the visible rows. For
            ' example, rows of 2, 1.5 and 0.25 give "3.75 Τεμ.". The "Τεμ." label is appended to
            ' all three quantity columns, the value-based one included.
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
            ' The value-based quantity is summed like the piece-based one and gets the same "Τεμ."
            ' label. For example, 1.25 and 0.75 give "2 Τεμ. ".
            GV_Reports.Columns.Item("Ποσότητα Κίνησης (Αξιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", "{0:0,#.##} Τεμ. "))
            ' The plain quantity sum uses the same pattern. For example, rows of 10 and 2.5 give
            ' "12.5 Τεμ. ", while each cell shows "10.00" and "2.50".
            GV_Reports.Columns.Item("Ποσότητα Κίνησης").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης", "{0:0,#.##} Τεμ. "))
            ' Movement value and movement VAT are summed directly. The per-unit value column has
            ' no total.
            GV_Reports.Columns.Item("Αξία Κίνησης (Με φόρους)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Κίνησης (Με φόρους)", "{0:0,#.##} € "))
            ' The movement VAT is summed over the visible rows. For example, 2.40 and 1.20 give
            ' "3.6 € ". These two money sums are added whatever the grouping check boxes say,
            ' unlike the document amounts.
            GV_Reports.Columns.Item("ΦΠΑ Κίνησης").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "ΦΠΑ Κίνησης", "{0:0,#.##} € "))

            ' Item columns use Custom summaries with the hash-mark format, like the date and
            ' document identity columns. Their footer value depends entirely on the custom summary
            ' event.
            GV_Reports.Columns.Item("ΜΚ Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "ΜΚ Είδους", "# {0:0,#.##} # "))
            ' The item registration date gets a Custom item with the hash format. If the event
            ' supplies a value that is not numeric, the "0,#.##" pattern does not change it, and
            ' it is printed between the hash marks as it is.
            GV_Reports.Columns.Item("Ημερομηνία Καταχώρησης Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Ημερομηνία Καταχώρησης Είδους", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Κωδικός Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Κωδικός Είδους", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Περιγραφή Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Περιγραφή Είδους", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Δεύτερη Περιγραφή Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Δεύτερη Περιγραφή Είδους", "# {0:0,#.##} # "))
            ' The barcode total is Custom, so its footer text is whatever the custom summary event
            ' produces, wrapped in "# " and " # ".
            GV_Reports.Columns.Item("Barcode Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Barcode Είδους", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Αντιστοιχία Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Αντιστοιχία Είδους", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Τύπος Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Τύπος Είδους", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Κατασκευαστής Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Κατασκευαστής Είδους", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Ομάδα Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Ομάδα Είδους", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Υποομάδα Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Υποομάδα Είδους", "# {0:0,#.##} # "))
            ' A numeric value from the event is shaped by the pattern. For example, 24 shows as "#
            ' 24 # " and 13.5 as "# 13.5 # ".
            GV_Reports.Columns.Item("ΦΠΑ (%) Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "ΦΠΑ (%) Είδους", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Παρακολουθεί Serial Number").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Παρακολουθεί Serial Number", "# {0:0,#.##} # "))
            GV_Reports.Columns.Item("Παρακολουθεί Παρτίδες").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Παρακολουθεί Παρτίδες", "# {0:0,#.##} # "))
            ' The inactive flag's footer item is the last footer summary added in this handler.
            GV_Reports.Columns.Item("Μη Ενεργό").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Μη Ενεργό", "# {0:0,#.##} # "))

            ' Passing the column places each group total in the group footer under that column,
            ' rather than in the text of the group row.
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Ημερομηνία", GV_Reports.Columns.Item("Ημερομηνία"), "# {0:0,#.##} # ")

            ' Group summaries live in the view's GroupSummary collection, apart from each column's
            ' footer Summary collection. Renaming a field means editing both the footer item and
            ' the group item for that column.
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Αντισυμβαλλόμενος", GV_Reports.Columns.Item("Αντισυμβαλλόμενος"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "ΜΚ Παραστατικού", GV_Reports.Columns.Item("ΜΚ Παραστατικού"), "# {0:0,#.##} # ")
            ' The document type group item keeps the format without a leading space, unlike its
            ' footer item above.
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Τύπος Παραστατικού", GV_Reports.Columns.Item("Τύπος Παραστατικού"), "# {0:0,#.##} # ")

            ' This is the same condition as the footer totals. With grouping by fields or by
            ' periods enabled, groups show no document amount totals.
            If CHK_Enable_Grouping_Fields.Checked = False And CHK_Enable_Grouping_Periods.Checked = False Then
                ' The check box states are read afresh here, at the same moment as the footer
                ' condition. Both conditions therefore agree for the same data source change.
                GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Αρχικό Ποσό Παραστατικού", GV_Reports.Columns.Item("Αρχικό Ποσό Παραστατικού"), "{0:0,#.##} € ")
                GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Έκπτωση Παραστατικού", GV_Reports.Columns.Item("Έκπτωση Παραστατικού"), "{0:0,#.##} € ")
                GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Επιβαρύνσεις Παραστατικού", GV_Reports.Columns.Item("Επιβαρύνσεις Παραστατικού"), "{0:0,#.##} € ")
                GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Καθαρή Αξία Παραστατικού", GV_Reports.Columns.Item("Καθαρή Αξία Παραστατικού"), "{0:0,#.##} € ")
                GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "ΦΠΑ Παραστατικού", GV_Reports.Columns.Item("ΦΠΑ Παραστατικού"), "{0:0,#.##} € ")
                ' The per-group document total is a Custom item, so the custom summary event
                ' decides its value for each group.
                GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Σύνολο Παραστατικού", GV_Reports.Columns.Item("Σύνολο Παραστατικού"), "{0:0,#.##} € ")
                GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Κρατήσεις Παραστατικού", GV_Reports.Columns.Item("Κρατήσεις Παραστατικού"), "{0:0,#.##} € ")
                GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Φόροι Παραστατικού", GV_Reports.Columns.Item("Φόροι Παραστατικού"), "{0:0,#.##} € ")
                ' The group payable total is the last of the nine conditional group items.
                GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Πληρωτέο Παραστατικού", GV_Reports.Columns.Item("Πληρωτέο Παραστατικού"), "{0:0,#.##} € ")
            End If


            ' Group totals repeat the footer setup column for column. Quantity and movement value
            ' columns are summed per group, and the rest come from the custom summary event.
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Κωδικός Είδους Κίνησης", GV_Reports.Columns.Item("Κωδικός Είδους Κίνησης"), "# {0:0,#.##} # ")
            ' A Sum group item adds up the rows in each group. For example, a group with
            ' quantities 2 and 3 shows "5 Τεμ. " under this column in the group footer.
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", GV_Reports.Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)"), "{0:0,#.##} Τεμ. ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", GV_Reports.Columns.Item("Ποσότητα Κίνησης (Αξιακή)"), "{0:0,#.##} Τεμ. ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης", GV_Reports.Columns.Item("Ποσότητα Κίνησης"), "{0:0,#.##} Τεμ. ")
            ' The movement value is summed per group. For example, 10.20 and 5.30 in one group
            ' give "15.5 € ".
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "Αξία Κίνησης (Με φόρους)", GV_Reports.Columns.Item("Αξία Κίνησης (Με φόρους)"), "{0:0,#.##} € ")
            ' The movement VAT per group uses the same euro pattern as its footer sum.
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "ΦΠΑ Κίνησης", GV_Reports.Columns.Item("ΦΠΑ Κίνησης"), "{0:0,#.##} € ")

            ' The item group items from here down are all Custom and use the hash format. They
            ' mirror the footer list, column for column.
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "ΜΚ Είδους", GV_Reports.Columns.Item("ΜΚ Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Ημερομηνία Καταχώρησης Είδους", GV_Reports.Columns.Item("Ημερομηνία Καταχώρησης Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Κωδικός Είδους", GV_Reports.Columns.Item("Κωδικός Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Περιγραφή Είδους", GV_Reports.Columns.Item("Περιγραφή Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Δεύτερη Περιγραφή Είδους", GV_Reports.Columns.Item("Δεύτερη Περιγραφή Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Barcode Είδους", GV_Reports.Columns.Item("Barcode Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Αντιστοιχία Είδους", GV_Reports.Columns.Item("Αντιστοιχία Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Τύπος Είδους", GV_Reports.Columns.Item("Τύπος Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Κατασκευαστής Είδους", GV_Reports.Columns.Item("Κατασκευαστής Είδους"), "# {0:0,#.##} # ")
            ' The item group total is Custom and is placed under its own column, like the other
            ' item fields.
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Ομάδα Είδους", GV_Reports.Columns.Item("Ομάδα Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Υποομάδα Είδους", GV_Reports.Columns.Item("Υποομάδα Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "ΦΠΑ (%) Είδους", GV_Reports.Columns.Item("ΦΠΑ (%) Είδους"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Παρακολουθεί Serial Number", GV_Reports.Columns.Item("Παρακολουθεί Serial Number"), "# {0:0,#.##} # ")
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Παρακολουθεί Παρτίδες", GV_Reports.Columns.Item("Παρακολουθεί Παρτίδες"), "# {0:0,#.##} # ")
            ' The inactive flag's group item is the last group summary added.
            GV_Reports.GroupSummary.Add(DevExpress.Data.SummaryItemType.Custom, "Μη Ενεργό", GV_Reports.Columns.Item("Μη Ενεργό"), "# {0:0,#.##} # ")

            ' Cell merging is turned off for the quantity and value columns. When merging is on,
            ' consecutive rows with equal values would collapse into one cell. Two movements of 5
            ' pieces would then look like one, and the rows could no longer be read or checked
            ' against the totals one by one.
            GV_Reports.Columns.ColumnByFieldName("Ποσότητα Κίνησης").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
            ' This lookup uses ColumnByFieldName rather than Columns.Item, but it still goes by
            ' field name. A missing field stops the setup here in the same way as the lookups
            ' above. Setting False overrides the view's cell merge option for this column.
            GV_Reports.Columns.ColumnByFieldName("Ποσότητα Κίνησης (Τεμαχιακή)").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
            GV_Reports.Columns.ColumnByFieldName("Ποσότητα Κίνησης (Αξιακή)").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
            GV_Reports.Columns.ColumnByFieldName("Αξία Τεμ. Κίνησης (Με φόρους)").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
            GV_Reports.Columns.ColumnByFieldName("Αξία Κίνησης (Με φόρους)").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
            ' The per-movement VAT column also refuses merging. Columns not named in this list
            ' keep the default value and follow whatever merge option the view has.
            GV_Reports.Columns.ColumnByFieldName("ΦΠΑ Κίνησης").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False

        End If


    End Sub

End Class
