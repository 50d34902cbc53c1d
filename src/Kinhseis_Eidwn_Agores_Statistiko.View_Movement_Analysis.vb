' Builds, in code, a read-only banded grid view that lists one row per movement with its date, its
' money and quantity totals, and its document, supplier, store, warehouse and item details. The
' single routine first wipes any existing columns and bands and sets the view's behaviour. It then
' creates eighteen columns whose FieldName values are what the grid binds to, places them into
' three coloured bands and registers the view with Grid_List. Finally it sizes the columns and
' attaches footer and group summaries. The later steps look columns up by those field names, so
' creating the columns and assigning them to bands must come first.
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils.Filtering.Internal
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid

Imports System.Data.OleDb

Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds View_Analysis_Kinhsh from scratch each time it runs. Any exception stops the build
    ''' partway and is only reported, so the view can be left with some bands, widths or summaries
    ''' missing.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Analysis_Kinhsh() 'DataGridView_Arxikopoihsh'

        Try

            With View_Analysis_Kinhsh

                .Name = "View_Analysis_Kinhsh"
                .ViewCaption = "Ανάλυση Κινήσεων (Ανά Κίνηση)"

                'BandedGridView1: Καθαρισμοί του BandedGridView.'

                .Columns.Clear() 'Σημαντικό: Αν δεν γίνει αυτό-> Structure fails to Collection
                ' Bands are cleared together with the columns so that a second call recreates the
                ' three bands instead of appending another set beside the old ones.
                .Bands.Clear()

                'BandedGridView1: Παράμετροι LayoutView με Αποθήκευση Ιδιοτήτων BandedGridView στο Layout.'

                .OptionsLayout.StoreAllOptions = True
                ' With these flags a saved layout also carries column appearance, visual options,
                ' data settings such as sorting and grouping, and format rules, so restoring a
                ' layout brings all of these back as well.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                'BandedGridView1: Εμφάνιση & Κατασκευή.'

                .Appearance.FocusedRow.ForeColor = Color.Blue

                'BandedGridView1: Εκτυπώσεις.'

                .OptionsPrint.PrintDetails = True

                'BandedGridView1: Παράμετροι Ταξινόμησης, Ομαδοποίησης & Φίλτρων.'

                .OptionsCustomization.AllowColumnMoving = True
                ' Sorting, grouping and column moving stay open to the user while column filtering
                ' is switched off. The find panel is also disabled below, so sorting and grouping
                ' are the only ways to reorganise rows.
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                'BandedGridView1: Εμφάνιση.'

                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                ' The footer holds the column sums defined further down. The group panel lets
                ' users drag columns in to group rows, which is what brings the group summaries
                ' into play.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers carry the column-bound group summaries added later and appear only
                ' for groups that are expanded; a collapsed group shows just its group row.
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                'BandedGridView1: Μενού.'

                .OptionsMenu.ShowGroupSummaryEditorItem = False
                ' The summary and conditional-formatting menu items are hidden, so users cannot
                ' add or change the summaries this routine defines.
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                'BandedGridView1: Αναζητήσεις.'

                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search

                'BandedGridView1: Συμπεριφορά των Εγγραφών κατα τη διάρκεια του Εντοπισμού, Επιλογής & Τροποποίησης Δεδομένων.'

                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' Editable False together with ReadOnly True keeps every cell display-only, while
                ' selection and copying still work.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                'BandedGridView1: Παράμετροι Επιλογής.'

                .OptionsSelection.MultiSelect = True
                ' Cell selection lets the user mark a block of cells. Because CopyColumnHeaders is
                ' False, a copy puts only the cell values on the clipboard.
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

                'BandedGridView1: Παράμετροι Αντιγραφής.'

                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

                '############## CUSTOMIZE BANDED GRIDVIEW: ΚΑΘΟΡΙΣΜΟΣ COLUMNS ΓΙΑ ΤΟ BANDEDGRIDVIEW ##############

                'BandedGridView1: Για τον Καθορισμό των Columns.' 

                'DateEdit Column:

                Dim Column_Date As New BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                ' The FieldName set above is the key used both for data binding and for every
                ' Columns("Ημερομηνία") lookup further down, so renaming it means changing each of
                ' those string literals as well.
                Column_Date.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Column_Date.DisplayFormat.FormatString = "dd/MM/yyyy"

                'BandedGridView1: Για τον Καθορισμό των Columns.'

                'Labels » Spinners:

                Dim Column_Kathari_Axia_2, Column_FPA_2, Column_Telikh_Axia_2, Column_Posothta_Temaxiaki_2, Column_Posothta_Axiaki_2 As New BandedGridColumn
                ' A single Dim with As New creates a separate BandedGridColumn for each of the
                ' five names, so each column below is configured independently.
                Column_Kathari_Axia_2.FieldName = "Καθαρή Αξία" : Column_Kathari_Axia_2.Visible = True
                Column_FPA_2.FieldName = "Φ.Π.Α" : Column_FPA_2.Visible = True
                Column_Telikh_Axia_2.FieldName = "Τελική Αξία" : Column_Telikh_Axia_2.Visible = True
                Column_Posothta_Temaxiaki_2.FieldName = "Ποσότητα (Τεμαχιακή)" : Column_Posothta_Temaxiaki_2.Visible = True
                Column_Posothta_Axiaki_2.FieldName = "Ποσότητα (Αξιακή)" : Column_Posothta_Axiaki_2.Visible = True

                Column_Kathari_Axia_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Cells show three decimals for net value and VAT but two for the final value,
                ' while the footer sums below use two decimals for all three. For example, 12.3456
                ' displays as 12.346 in a net value cell, with separators following the current
                ' culture.
                Column_Kathari_Axia_2.DisplayFormat.FormatString = "#,0.000 €"
                Column_FPA_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_FPA_2.DisplayFormat.FormatString = "#,0.000 €"
                Column_Telikh_Axia_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_Telikh_Axia_2.DisplayFormat.FormatString = "#,0.00 €"
                Column_Posothta_Temaxiaki_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_Posothta_Temaxiaki_2.DisplayFormat.FormatString = "#,0.00"
                Column_Posothta_Axiaki_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_Posothta_Axiaki_2.DisplayFormat.FormatString = "#,0.00"

                'BandedGridView1: Για τον Καθορισμό των Columns.'

                'Labels - Μόνο Ανάγνωσης:

                Dim Column_Tupos_Paraststikou_Readonly, Column_ArithmosParastatikou_Readonly, Column_Promihtheutis_Readonly, Column_Katastima_Readonly, Column_Apothiki_Readonly As New BandedGridColumn
                ' These columns for document, supplier, store and warehouse get no DisplayFormat,
                ' so their values appear as the data source supplies them.
                Column_Tupos_Paraststikou_Readonly.FieldName = "Τύπος Παραστατικού" : Column_Tupos_Paraststikou_Readonly.Visible = True
                Column_ArithmosParastatikou_Readonly.FieldName = "Αριθμός Παραστατικού" : Column_ArithmosParastatikou_Readonly.Visible = True
                Column_Promihtheutis_Readonly.FieldName = "Προμηθευτής" : Column_Promihtheutis_Readonly.Visible = True
                Column_Katastima_Readonly.FieldName = "Κατάστημα" : Column_Katastima_Readonly.Visible = True
                Column_Apothiki_Readonly.FieldName = "Αποθήκη" : Column_Apothiki_Readonly.Visible = True

                'BandedGridView1: Για τον Καθορισμό των Columns.'

                'Labels - Μόνο Ανάγνωσης:

                Dim Column_Kwdikos_Eidous_Readonly, Column_Kodikos_Ergostasiou_Readonly, Column_Perigrafh_Is_Readonly, Column_Aitiologia_Readonly, Column_Kataskevasths_Readonly, ColumnOmada_Readonly, Column_Ypoomada_Readonly As New BandedGridColumn
                ' These item-level columns go into the third band after the document columns, in
                ' the order they are added below.
                Column_Kwdikos_Eidous_Readonly.FieldName = "Κωδικός Είδους" : Column_Kwdikos_Eidous_Readonly.Visible = True
                Column_Kodikos_Ergostasiou_Readonly.FieldName = "Κωδικός Εργοστασίου" : Column_Kodikos_Ergostasiou_Readonly.Visible = True
                Column_Perigrafh_Is_Readonly.FieldName = "Περιγραφή Είδους" : Column_Perigrafh_Is_Readonly.Visible = True
                Column_Aitiologia_Readonly.FieldName = "Αιτιολογία" : Column_Aitiologia_Readonly.Visible = True
                Column_Kataskevasths_Readonly.FieldName = "Κατασκευαστής" : Column_Kataskevasths_Readonly.Visible = True
                ColumnOmada_Readonly.FieldName = "Ομάδα" : ColumnOmada_Readonly.Visible = True
                Column_Ypoomada_Readonly.FieldName = "Υποομάδα" : Column_Ypoomada_Readonly.Visible = True

                '############## CUSTOMIZE BANDED GRIDVIEW: ΕΚΧΩΡΗΣΕΙΣ ΚΑΘΟΡΙΣΜΕΝΕΣ ΑΠΟ ΤΟΝ ΠΡΟΓΡΑΜΜΑΤΙΣΤΗ ΓΙΑ ΤΑ BANDS & COLUMNS ΤΟΥ BANDEDGRIDVIEW ##############

                'BandedGridView1: Για τον Καθορισμό των Columns μέσα στο Band.'

                'Bands Creating (Συγκεντρώσεις των Bands):

                Dim Bandº1_Date As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Ημερομηνίες", .Name = "Ημερομηνίες", .VisibleIndex = 0}
                ' VisibleIndex fixes the band order from left to right: dates, then totals, then
                ' movement details.
                Dim Bandº2_Synola As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 1}
                Dim Bandº3_Kinhsh As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Ανάλυση Κινήσεων", .Name = "Ανάλυση Κινήσεων", .VisibleIndex = 2}

                'Icons Banded Creating:

                Bandº1_Date.ImageOptions.Image = My.Resources.monthview_16x16
                Bandº2_Synola.ImageOptions.Image = My.Resources.accounting_16x16
                Bandº3_Kinhsh.ImageOptions.Image = My.Resources.differentoddevenpages_16x16

                'BandedGridView1: Προσθήκη Χαρακτηριστικά Στηλών (Bands).'

                Grid_List.ViewCollection.Add(View_Analysis_Kinhsh)

                'Προσθήκη Bands στο BandedGridView1'

                View_Analysis_Kinhsh.Bands.AddRange(New GridBand() {Bandº1_Date, Bandº2_Synola, Bandº3_Kinhsh})

                'BandedGridView1: Προσθήκη Columns στα Bands (Κάθε Column με το Όνομα που του έχει δώσει ο Προγραμματιστής, όπως πρέπει να καταχωρηθεί...).'

                Bandº1_Date.Columns.Add(Column_Date)

                ' Within a band, columns appear in the order they are added, so these Add calls
                ' define the on-screen column order inside each band.
                Bandº2_Synola.Columns.Add(Column_Kathari_Axia_2)
                Bandº2_Synola.Columns.Add(Column_FPA_2)
                Bandº2_Synola.Columns.Add(Column_Telikh_Axia_2)
                Bandº2_Synola.Columns.Add(Column_Posothta_Temaxiaki_2)
                Bandº2_Synola.Columns.Add(Column_Posothta_Axiaki_2)

                Bandº3_Kinhsh.Columns.Add(Column_Tupos_Paraststikou_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_ArithmosParastatikou_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_Promihtheutis_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_Katastima_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_Apothiki_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_Kwdikos_Eidous_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_Kodikos_Ergostasiou_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_Perigrafh_Is_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_Aitiologia_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_Kataskevasths_Readonly)
                Bandº3_Kinhsh.Columns.Add(ColumnOmada_Readonly)
                Bandº3_Kinhsh.Columns.Add(Column_Ypoomada_Readonly)

                'Χρώματα των Bands:

                Bandº1_Date.AppearanceHeader.BackColor = Color.Aquamarine
                Bandº2_Synola.AppearanceHeader.BackColor = Color.Yellow
                Bandº3_Kinhsh.AppearanceHeader.BackColor = Color.SkyBlue

                'Ενεργοποίηση & Εμφάνιση:

                For i As Integer = 0 To View_Analysis_Kinhsh.Bands.Count - 1

                    ' This loop must run after all columns are in their bands and after the band
                    ' colours are set, because it copies each band's header BackColor onto every
                    ' column header in it. Run earlier, it would leave the column headers
                    ' uncoloured. For example, all five totals columns get the band's Yellow
                    ' header.
                    View_Analysis_Kinhsh.Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    View_Analysis_Kinhsh.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                    For j As Integer = 0 To View_Analysis_Kinhsh.Bands(i).Columns.Count - 1

                        View_Analysis_Kinhsh.Bands(i).Columns(j).AppearanceHeader.BackColor = View_Analysis_Kinhsh.Bands(i).AppearanceHeader.BackColor
                        View_Analysis_Kinhsh.Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    Next
                Next

                'BandedGridView1: Για τον Καθορισμό Πλάτους στις Στήλες.'

                View_Analysis_Kinhsh.Columns("Ημερομηνία").Width = 144 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                View_Analysis_Kinhsh.Columns("Καθαρή Αξία").Width = 235 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Φ.Π.Α").Width = 125 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Τελική Αξία").Width = 125 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Ποσότητα (Τεμαχιακή)").Width = 110 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Ποσότητα (Αξιακή)").Width = 110 * MainForm.X_Ratio

                View_Analysis_Kinhsh.Columns("Τύπος Παραστατικού").Width = 200 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Αριθμός Παραστατικού").Width = 100 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Προμηθευτής").Width = 180 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Κατάστημα").Width = 130 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Αποθήκη").Width = 170 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Κωδικός Είδους").Width = 80 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Κωδικός Εργοστασίου").Width = 90 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Περιγραφή Είδους").Width = 200 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Αιτιολογία").Width = 180 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Κατασκευαστής").Width = 100 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Ομάδα").Width = 100 * MainForm.X_Ratio
                View_Analysis_Kinhsh.Columns("Υποομάδα").Width = 100 * MainForm.X_Ratio

                ' Item codes are centred like the dates; the other text columns keep the default
                ' alignment.
                View_Analysis_Kinhsh.Columns("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                'BandedGridView1: Για τον Καθορισμό του Τύπου του SummaryItem των Columns.'

                'Text "Synolo:"

                View_Analysis_Kinhsh.Columns("Ημερομηνία").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Ημερομηνία", "# {0} # "))

                'All Labels:

                View_Analysis_Kinhsh.Columns("Καθαρή Αξία").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", "{0:0,#.00} € "))
                View_Analysis_Kinhsh.Columns("Φ.Π.Α").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
                View_Analysis_Kinhsh.Columns("Τελική Αξία").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", "{0:0,#.00} € "))
                ' Quantity totals use .## so decimals appear only when present: a sum of 12 shows
                ' as "12 Τεμ." and 12.5 as "12.5 Τεμ.". Both quantity columns carry the same unit
                ' text.
                View_Analysis_Kinhsh.Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
                View_Analysis_Kinhsh.Columns("Ποσότητα (Αξιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", "{0:0,#.##} Τεμ. "))

                'BandedGridView1: Για τον Καθορισμό του Τύπου του SummaryItem στο Group των Columns.'

                'Text "Synolo:"

                View_Analysis_Kinhsh.GroupSummary.Clear() '(Για να μη θεωρείται στοιχείο των Ομαδοποιήσεων)...

                ' Passing the column as the third argument ties each summary to that column, so it
                ' is drawn in the group footer under it, using the same formats as the view
                ' footer.
                View_Analysis_Kinhsh.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Ημερομηνία", View_Analysis_Kinhsh.Columns("Ημερομηνία"), "# {0} # "))

                'All Labels:

                View_Analysis_Kinhsh.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", View_Analysis_Kinhsh.Columns("Καθαρή Αξία"), "{0:0,#.00} € "))
                View_Analysis_Kinhsh.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", View_Analysis_Kinhsh.Columns("Φ.Π.Α"), "{0:0,#.00} € "))
                View_Analysis_Kinhsh.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", View_Analysis_Kinhsh.Columns("Τελική Αξία"), "{0:0,#.00} € "))
                View_Analysis_Kinhsh.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", View_Analysis_Kinhsh.Columns("Ποσότητα (Τεμαχιακή)"), "{0:0,#.##} Τεμ. "))
                View_Analysis_Kinhsh.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", View_Analysis_Kinhsh.Columns("Ποσότητα (Αξιακή)"), "{0:0,#.##} Τεμ. "))

                'BandedGridView1: Για τον Καθορισμό του Τύπου του SummaryItem στο Footer του Group των Columns.'

                Dim SummaryItem1, SummaryItem2, SummaryItem3 As New GridGroupSummaryItem

                ' These three items have no footer column assigned, so the grid shows them in the
                ' group row text next to the group value. When a group is expanded, the same sums
                ' therefore appear twice: once in the row and once in its footer.
                SummaryItem1.FieldName = "Καθαρή Αξία"
                SummaryItem1.DisplayFormat = " [Καθαρή Αξία = {0:0,#.00} € ] "
                SummaryItem1.SummaryType = DevExpress.Data.SummaryItemType.Sum

                SummaryItem2.FieldName = "Φ.Π.Α"
                SummaryItem2.DisplayFormat = " [Φ.Π.Α = {0:0,#.00} € ] "
                SummaryItem2.SummaryType = DevExpress.Data.SummaryItemType.Sum

                SummaryItem3.FieldName = "Τελική Αξία"
                SummaryItem3.DisplayFormat = " [Τελική Αξία = {0:0,#.00} € ] "
                SummaryItem3.SummaryType = DevExpress.Data.SummaryItemType.Sum

                ' AddRange appends these after the column-bound items, so the group row text lists
                ' net value, VAT and final value in that order.
                View_Analysis_Kinhsh.GroupSummary.AddRange(New GridSummaryItem() {SummaryItem1, SummaryItem2, SummaryItem3})

            End With

        Catch ex As Exception

            ' The error is shown over this form with the message and, when present, the full inner
            ' exception text. It is not rethrown, so callers carry on with a view that may be only
            ' partly built.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Month)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
