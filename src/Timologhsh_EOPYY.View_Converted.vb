#Region "Imports"
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports DevExpress.Charts.Model
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Serialization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPdfViewer
Imports MySql.Data.MySqlClient
#End Region

Partial Public Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the banded grid view GV_List inside Grid_List from scratch, so the method can run
    ''' again to rebuild the view. It detaches the data source and empties the view collection, then
    ''' resets the view's columns and bands. It sets display-only, copy and layout-storage options,
    ''' creates every column, groups the columns into six bands and attaches the view back to the
    ''' grid. A saved layout is then looked up under a key made from the form's name, the view name
    ''' and the current value of RDG_Katastash. If one exists it is restored; otherwise default
    ''' header colours, widths, alignment and footer summaries are applied. The data source is left
    ''' as Nothing, so a source must be assigned after this returns for rows to appear.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main_RDG_2()
        ' Everything from clearing the grid to adding the summaries runs inside this block. A
        ' failure part way through therefore leaves the view half built, for example with bands
        ' but no widths, and is reported instead of propagating. If RDG_Katastash.EditValue is
        ' Nothing at the layout lookup, the ToString call on it also lands in the handler.
        Try
            '1.4 Καθαρίζουμε τα πιθανά προυπάρχοντα στοιχεία
            Grid_List.DataSource = Nothing
            ' The view collection is emptied here and GV_List is added back further down, so
            ' calling this method again does not leave a second copy of the view.
            Grid_List.ViewCollection.Clear()
            '1.5 Δημιουργούμε & Ορίζουμε το 1ο View
            With GV_List
                ' This name is part of the layout key built below. Renaming the view stops every
                ' previously saved layout from being found.
                .Name = "View_Main"
                '1.5.1 Καθαρίζουμε τα πιθανά προυπάρχοντα στοιχεία
                .Columns.Clear()
                ' Columns and bands are cleared together because every column below is created
                ' anew and placed in a new band. Old bands left in place would keep their headers
                ' next to the new ones.
                .Bands.Clear()
                '1.5.2 Δημιουργία των επιλογών αποθήκευσης της διάταξης
                .OptionsLayout.StoreAllOptions = True
                ' These flags decide what a saved layout carries: column appearance, visual
                ' options, data settings such as sort order, and format rules. The restore path
                ' skips every default in the Else branch, so anything these flags do not store is
                ' absent whenever a layout exists.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                ' The focused row is marked with blue text. Because appearance is stored with
                ' layouts, a restored layout can replace this colour.
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True
                '1.5.6 Δημιουργία των επιλογών προβολής
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Sorting stays available, but filtering and grouping are turned off. That means
                ' the group footer setting further down has no groups to act on.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' Auto width is off, so the fixed widths set in the default branch are kept as
                ' given. When the visible columns are wider than the control, the grid scrolls
                ' sideways instead of shrinking them to fit.
                .OptionsView.ColumnAutoWidth = False
                ' Rows and column headers grow in height to fit wrapped text. That keeps long
                ' captions such as "Κωδ. Καταστήματος Πώλησης" readable at their 80-pixel base
                ' width.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer must be on for the total summaries added in the default branch to be
                ' visible.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                ' The summary and conditional-formatting menu items are hidden, so the user cannot
                ' add or edit footer totals. Totals come only from the default branch or from a
                ' restored layout.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsView.EnableAppearanceEvenRow = True
                ' The find panel cannot be opened from the grid's own button. The Behavior and
                ' ParserKind settings just below matter only if the panel is shown some other way.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Default
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed
                ' With editing disabled just below, this mode has no editor to open. It only takes
                ' effect if Editable is turned back on.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDown
                ' The grid is display-only. Editable and ReadOnly together keep cells from
                ' entering edit mode.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-level multi-select lets the user copy a block of cells. Copying leaves out
                ' the column headers.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Field names must match the data source columns exactly. The default branch also
                ' looks columns up by these same strings, so a rename here has to be repeated
                ' there.
                Dim Column_Κωδ As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = False}
                ' Hidden columns are still created and added to their band. A saved layout can
                ' make them visible, and the width lookups in the default branch still find them.
                Dim Column_ΑΦΜ As New BandedGridColumn With {.FieldName = "Α.Φ.Μ", .Visible = False}
                Dim Column_Επωνυμία_Πελ As New BandedGridColumn With {.FieldName = "Επωνυμία", .Visible = True}
                Dim Column_ΑΜΚΑ As New BandedGridColumn With {.FieldName = "ΑΜΚΑ", .Visible = True}

                ' In this band only the description, series, number, date and export warehouse
                ' start visible. The codes and keys stay hidden.
                Dim Column_Κωδ_Παρ As New BandedGridColumn With {.FieldName = "Κωδ. Παραστατικού", .Visible = False}
                Dim Column_ΜΚ_Παρ As New BandedGridColumn With {.FieldName = "ΜΚ Παραστατικού", .Visible = False}
                Dim Column_Περ_Παρ As New BandedGridColumn With {.FieldName = "Περιγραφή Παραστατικού", .Visible = True}
                Dim Column_Σειρα As New BandedGridColumn With {.FieldName = "Σειρά", .Visible = True}
                Dim Column_Αρ As New BandedGridColumn With {.FieldName = "Αριθμός", .Visible = True}
                Dim Column_Ημ As New BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                ' The date format is fixed as day/month/year whatever the current culture is.
                Column_Ημ.DisplayFormat.FormatType = FormatType.DateTime
                Column_Ημ.DisplayFormat.FormatString = "dd/MM/yyyy"
                Dim Column_Κατ_Πωλ As New BandedGridColumn With {.FieldName = "Κωδ. Καταστήματος Πώλησης", .Visible = False}
                Dim Column_Περιγρ_Κατ_Πωλ As New BandedGridColumn With {.FieldName = "Κατάστημα Πώλησης", .Visible = False}
                Dim Column_Αποθ_Εξ As New BandedGridColumn With {.FieldName = "Κωδ. Αποθήκης Εξαγωγής", .Visible = False}
                Dim Column_Αποθ_Εξαγ As New BandedGridColumn With {.FieldName = "Αποθήκη Εξαγωγής", .Visible = True}
                Dim Column_ΜΚ_Είδ As New BandedGridColumn With {.FieldName = "ΜΚ Κίνησης Είδους", .Visible = False}

                ' Of the item columns only the code, description and subgroup start visible.
                Dim Column_Κωδ_Είδ As New BandedGridColumn With {.FieldName = "Κωδικός Είδους", .Visible = True}
                Dim Column_Περιγρ_Είδ As New BandedGridColumn With {.FieldName = "Περιγραφή Είδους", .Visible = True}
                Dim Column_Εργοστ As New BandedGridColumn With {.FieldName = "Κωδικός Εργοστασίου", .Visible = False}
                Dim Column_Εκαπτυ As New BandedGridColumn With {.FieldName = "Κωδικός ΕΚΑΠΤΥ", .Visible = False}
                Dim Column_Barcode As New BandedGridColumn With {.FieldName = "Barcode", .Visible = False}
                Dim Column_GTIN As New BandedGridColumn With {.FieldName = "GTIN", .Visible = False}
                Dim Column_Υποομαδα As New BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = True}
                Dim Column_ΚΩΔ_Συσκ As New BandedGridColumn With {.FieldName = "Κωδ. Συσκευασίας Είδους", .Visible = False}
                Dim Column_Κωδ_ΦΠΑ As New BandedGridColumn With {.FieldName = "Κωδ. Φ.Π.Α", .Visible = False}
                ' Only the type is set here, with no format string, so the value shows in the
                ' default numeric form.
                Column_Κωδ_ΦΠΑ.DisplayFormat.FormatType = FormatType.Numeric
                Dim Column_ΦΠΑ_Τιμη As New BandedGridColumn With {.FieldName = "Φ.Π.Α (%)", .Visible = False}
                Column_ΦΠΑ_Τιμη.DisplayFormat.FormatType = FormatType.Numeric
                ' A VAT rate of 24 shows as "24.00", with no percent sign.
                Column_ΦΠΑ_Τιμη.DisplayFormat.FormatString = "#,0.00"
                Dim Column_Τιμ_Κοστ As New BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = False}
                Column_Τιμ_Κοστ.DisplayFormat.FormatType = FormatType.Numeric
                ' The euro sign is literal text. A cost of 1234.5 reads "1,234.50 €" in a culture
                ' with comma grouping and point decimals, and "1.234,50 €" in one that swaps them.
                Column_Τιμ_Κοστ.DisplayFormat.FormatString = "#,0.00 €"
                Dim Column_Τιμ_Υπ As New BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = False}
                Column_Τιμ_Υπ.DisplayFormat.FormatType = FormatType.Numeric
                Column_Τιμ_Υπ.DisplayFormat.FormatString = "#,0.00 €"
                Dim Column_Τιμ_Χον As New BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = False}
                Column_Τιμ_Χον.DisplayFormat.FormatType = FormatType.Numeric
                Column_Τιμ_Χον.DisplayFormat.FormatString = "#,0.00 €"
                Dim Column_Τιμ_Λιαν As New BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = False}
                Column_Τιμ_Λιαν.DisplayFormat.FormatType = FormatType.Numeric
                Column_Τιμ_Λιαν.DisplayFormat.FormatString = "#,0.00 €"

                ' This band shows the serial number and its EOPYY counterpart. The two key columns
                ' are hidden.
                Dim Column_ΜΚ_Είδ_SN As New BandedGridColumn With {.FieldName = "ΜΚ Κίνησης SN", .Visible = False}
                Dim Column_ΜΚ_SN As New BandedGridColumn With {.FieldName = "ΜΚ Serial Number", .Visible = False}
                Dim Column_SN As New BandedGridColumn With {.FieldName = "Serial Number", .Visible = True}
                Dim Column_EOPYY_SN As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ Serial Number", .Visible = True}

                ' TextEdit_Enhlikas is the cell editor for this column. With editing off it
                ' affects only how the value is displayed.
                Dim Column_Τυπος_Συμμ As New BandedGridColumn With {.FieldName = "Τύπος Συμμετοχής", .Visible = True, .ColumnEdit = TextEdit_Enhlikas}
                ' Quantity keeps two decimals, so a quantity of 3 shows as "3.00".
                Dim Column_Ποσ As New BandedGridColumn With {.FieldName = "Ποσότητα", .Visible = True}
                Column_Ποσ.DisplayFormat.FormatType = FormatType.Numeric
                Column_Ποσ.DisplayFormat.FormatString = "#,0.00"
                Dim Column_Τιμη_Μον As New BandedGridColumn With {.FieldName = "Τιμή Μονάδος", .Visible = False}
                Column_Τιμη_Μον.DisplayFormat.FormatType = FormatType.Numeric
                ' The unit price and the initial total show three decimals, while the other
                ' amounts in this band show two.
                Column_Τιμη_Μον.DisplayFormat.FormatString = "#,0.000 €"
                Dim Column_Αρ_συν As New BandedGridColumn With {.FieldName = "Αρχικό Σύνολο", .Visible = True}
                Column_Αρ_συν.DisplayFormat.FormatType = FormatType.Numeric
                Column_Αρ_συν.DisplayFormat.FormatString = "#,0.000 €"
                Dim Column_Εκπ_εκατ As New BandedGridColumn With {.FieldName = "Έκπτωση (%)", .Visible = False}
                Column_Εκπ_εκατ.DisplayFormat.FormatType = FormatType.Numeric
                ' Percentages keep three decimals and carry no percent sign. A 12.5 discount shows
                ' as "12.500"; the stored value is not multiplied by 100.
                Column_Εκπ_εκατ.DisplayFormat.FormatString = "#,0.000"
                Dim Column_Εκπ_ευρώ As New BandedGridColumn With {.FieldName = "Έκπτωση (€)", .Visible = True}
                Column_Εκπ_ευρώ.DisplayFormat.FormatType = FormatType.Numeric
                Column_Εκπ_ευρώ.DisplayFormat.FormatString = "#,0.00 €"

                Dim Column_Επιδ_Εκατ As New BandedGridColumn With {.FieldName = "Επιδότηση ΕΟΠΥΥ (%)", .Visible = False}
                Column_Επιδ_Εκατ.DisplayFormat.FormatType = FormatType.Numeric
                Column_Επιδ_Εκατ.DisplayFormat.FormatString = "#,0.000"
                ' Only the euro amount of the subsidy starts visible; the percentage above it is
                ' hidden.
                Dim Column_Επιδ_Ευρώ As New BandedGridColumn With {.FieldName = "Επιδότηση ΕΟΠΥΥ (€)", .Visible = True}
                Column_Επιδ_Ευρώ.DisplayFormat.FormatType = FormatType.Numeric
                Column_Επιδ_Ευρώ.DisplayFormat.FormatString = "#,0.00 €"

                ' The three final price columns share the two-decimal euro format, matching the
                ' footer sums added for them in the default branch.
                Dim Column_Τελ_Τιμ_NO_VAT As New BandedGridColumn With {.FieldName = "Τελική Τιμή (Καθαρά)", .Visible = True}
                Column_Τελ_Τιμ_NO_VAT.DisplayFormat.FormatType = FormatType.Numeric
                Column_Τελ_Τιμ_NO_VAT.DisplayFormat.FormatString = "#,0.00 €"
                Dim Column_Τελ_Τιμ_VAT As New BandedGridColumn With {.FieldName = "Τελική Τιμή (Φ.Π.Α)", .Visible = True}
                Column_Τελ_Τιμ_VAT.DisplayFormat.FormatType = FormatType.Numeric
                Column_Τελ_Τιμ_VAT.DisplayFormat.FormatString = "#,0.00 €"
                Dim Column_Τελ_Τιμ As New BandedGridColumn With {.FieldName = "Τελική Τιμή (Σύνολο)", .Visible = True}
                Column_Τελ_Τιμ.DisplayFormat.FormatType = FormatType.Numeric
                Column_Τελ_Τιμ.DisplayFormat.FormatString = "#,0.00 €"

                ' These columns carry their own "ΕΟΠΥΥ" field names so they stay distinct from the
                ' sale document columns. Their captions repeat the same labels, because the band
                ' header already tells the two groups apart.
                Dim Column_Παραστ_No As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ ΜΚ Παραστατικού", .Caption = "ΜΚ Παραστατικού", .Visible = True}
                Dim Column_Παραστ_Desc As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ Περιγραφή Παραστατικού", .Caption = "Περιγραφή Παραστατικού", .Visible = True}
                Dim Column_EOPYY_Παραστ_Series As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ Σειρά", .Caption = "Σειρά", .Visible = True}
                Dim Column_EOPYY_Παραστ_Num As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ Αριθμός", .Caption = "Αριθμός", .Visible = True}
                Dim Column_EOPYY_Παραστ_Date As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ Ημερομηνία", .Caption = "Ημερομηνία", .Visible = True}
                Column_EOPYY_Παραστ_Date.DisplayFormat.FormatType = FormatType.DateTime
                Column_EOPYY_Παραστ_Date.DisplayFormat.FormatString = "dd/MM/yyyy"

                ' VisibleIndex 0 to 5 orders the bands left to right: customer, document, item,
                ' serial number, sale, then EOPYY documents. Each Name equals its caption. Keep
                ' the names stable, because a restored layout is applied to bands by name.
                Dim Band_Πελ As New GridBand With {.Caption = "Στοιχεία Πελάτη", .Name = "Στοιχεία Πελάτη", .VisibleIndex = 0}
                Dim Band_Παραστ As New GridBand With {.Caption = "Στοιχεία Παραστατικού", .Name = "Στοιχεία Παραστατικού", .VisibleIndex = 1}
                Dim Band_Είδ As New GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 2}
                Dim Band_SN As New GridBand With {.Caption = "Στοιχεία Serial Number", .Name = "Στοιχεία Serial Number", .VisibleIndex = 3}
                Dim Band_Τιμ As New GridBand With {.Caption = "Στοιχεία Πώλησης", .Name = "Στοιχεία Πώλησης", .VisibleIndex = 4}
                ' This band is explicitly visible, so a hidden state could only come from a
                ' restored layout.
                Dim Band_EOPYY_Παραστ As New GridBand With {.Caption = "Στοιχεία Παραστατικού ΕΟΠΥΥ (Τιμολογημένα)", .Name = "Στοιχεία Παραστατικού ΕΟΠΥΥ (Τιμολογημένα)", .VisibleIndex = 5, .Visible = True}
                ' Header icons are assigned before the If, so they are set whether the layout
                ' comes from storage or from the defaults.
                Band_Πελ.ImageOptions.Image = My.Resources.customer_16x16
                Band_Παραστ.ImageOptions.Image = My.Resources.groupheader_16x16
                Band_Είδ.ImageOptions.Image = My.Resources.boproductgroup_16x16
                Band_SN.ImageOptions.Image = My.Resources.tag_16x16
                Band_Τιμ.ImageOptions.Image = My.Resources.bosale_16x16
                Band_EOPYY_Παραστ.ImageOptions.Image = My.Resources.groupheader_16x16
                ' GV_List is added back to the collection cleared at the start, before its bands
                ' are added.
                Grid_List.ViewCollection.Add(GV_List)

                ' Bands must belong to the view before columns are added to them. The order of the
                ' Add calls sets the left-to-right order within each band unless a saved layout
                ' overrides it.
                GV_List.Bands.AddRange(New GridBand() {Band_Πελ, Band_Παραστ, Band_Είδ, Band_SN, Band_Τιμ, Band_EOPYY_Παραστ})
                ' Adding a column to a band also puts it in the view's Columns collection, which
                ' is what the field-name lookups in the default branch search.
                Band_Πελ.Columns.Add(Column_Κωδ)
                Band_Πελ.Columns.Add(Column_ΑΦΜ)
                Band_Πελ.Columns.Add(Column_Επωνυμία_Πελ)
                Band_Πελ.Columns.Add(Column_ΑΜΚΑ)

                ' The document band receives eleven columns, five of them visible.
                Band_Παραστ.Columns.Add(Column_Κωδ_Παρ)
                Band_Παραστ.Columns.Add(Column_ΜΚ_Παρ)
                Band_Παραστ.Columns.Add(Column_Περ_Παρ)
                Band_Παραστ.Columns.Add(Column_Σειρα)
                Band_Παραστ.Columns.Add(Column_Αρ)
                Band_Παραστ.Columns.Add(Column_Ημ)
                Band_Παραστ.Columns.Add(Column_Κατ_Πωλ)
                Band_Παραστ.Columns.Add(Column_Περιγρ_Κατ_Πωλ)
                Band_Παραστ.Columns.Add(Column_Αποθ_Εξ)
                Band_Παραστ.Columns.Add(Column_Αποθ_Εξαγ)
                Band_Παραστ.Columns.Add(Column_ΜΚ_Είδ)

                ' The item band receives fourteen columns, of which only three start visible.
                Band_Είδ.Columns.Add(Column_Κωδ_Είδ)
                Band_Είδ.Columns.Add(Column_Περιγρ_Είδ)
                Band_Είδ.Columns.Add(Column_Εργοστ)
                Band_Είδ.Columns.Add(Column_Εκαπτυ)
                Band_Είδ.Columns.Add(Column_Barcode)
                Band_Είδ.Columns.Add(Column_GTIN)
                Band_Είδ.Columns.Add(Column_Υποομαδα)
                Band_Είδ.Columns.Add(Column_ΚΩΔ_Συσκ)
                Band_Είδ.Columns.Add(Column_Κωδ_ΦΠΑ)
                Band_Είδ.Columns.Add(Column_ΦΠΑ_Τιμη)
                Band_Είδ.Columns.Add(Column_Τιμ_Κοστ)
                Band_Είδ.Columns.Add(Column_Τιμ_Υπ)
                Band_Είδ.Columns.Add(Column_Τιμ_Χον)
                Band_Είδ.Columns.Add(Column_Τιμ_Λιαν)

                ' The serial band receives four columns; the two key columns come first and stay
                ' hidden.
                Band_SN.Columns.Add(Column_ΜΚ_Είδ_SN)
                Band_SN.Columns.Add(Column_ΜΚ_SN)
                Band_SN.Columns.Add(Column_SN)
                Band_SN.Columns.Add(Column_EOPYY_SN)

                ' The sale band receives eleven columns. Unit price, discount percentage and
                ' subsidy percentage are the three that start hidden.
                Band_Τιμ.Columns.Add(Column_Τυπος_Συμμ)
                Band_Τιμ.Columns.Add(Column_Ποσ)
                Band_Τιμ.Columns.Add(Column_Τιμη_Μον)
                Band_Τιμ.Columns.Add(Column_Αρ_συν)
                Band_Τιμ.Columns.Add(Column_Εκπ_εκατ)
                Band_Τιμ.Columns.Add(Column_Εκπ_ευρώ)
                Band_Τιμ.Columns.Add(Column_Επιδ_Εκατ)
                Band_Τιμ.Columns.Add(Column_Επιδ_Ευρώ)
                Band_Τιμ.Columns.Add(Column_Τελ_Τιμ_NO_VAT)
                Band_Τιμ.Columns.Add(Column_Τελ_Τιμ_VAT)
                Band_Τιμ.Columns.Add(Column_Τελ_Τιμ)

                ' All five EOPYY document columns start visible.
                Band_EOPYY_Παραστ.Columns.Add(Column_Παραστ_No)
                Band_EOPYY_Παραστ.Columns.Add(Column_Παραστ_Desc)
                Band_EOPYY_Παραστ.Columns.Add(Column_EOPYY_Παραστ_Series)
                Band_EOPYY_Παραστ.Columns.Add(Column_EOPYY_Παραστ_Num)
                Band_EOPYY_Παραστ.Columns.Add(Column_EOPYY_Παραστ_Date)

                '1.5.7 Φόρτωμα της διαμόρφωσης του view από τη βάση
                Dim Layout_Stream_View = Load_Grid_Layout(Me.Name, .Name & "_" & RDG_Katastash.EditValue.ToString)
                ' Nothing means no layout was saved for this key, so the defaults below apply.
                If Layout_Stream_View IsNot Nothing Then
                    ' The returned buffer is wrapped in a MemoryStream positioned at its start,
                    ' which is where RestoreLayoutFromStream begins reading.
                    Dim Stream_View As New MemoryStream(Layout_Stream_View)
                    ' The restored layout replaces the default branch entirely. Header colours,
                    ' widths, alignment and footer summaries are set only in the Else branch, so
                    ' with a saved layout they exist only if that layout carries them.
                    .RestoreLayoutFromStream(Stream_View)
                Else
                    'Απόδοση χρωμάτων στις επικεφαλής του πίνακα
                    Band_Πελ.AppearanceHeader.BackColor = Color.Aquamarine
                    ' Each band gets its own header colour, which the loop below copies down to
                    ' that band's column headers.
                    Band_Παραστ.AppearanceHeader.BackColor = Color.SkyBlue
                    Band_Είδ.AppearanceHeader.BackColor = Color.PaleTurquoise
                    Band_SN.AppearanceHeader.BackColor = Color.LightBlue
                    Band_Τιμ.AppearanceHeader.BackColor = Color.Yellow
                    Band_EOPYY_Παραστ.AppearanceHeader.BackColor = Color.Crimson
                    ' Every band and each of its columns gets a centred header, and the column
                    ' header takes the colour of its band.
                    For i = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        ' FontStyleDelta adds bold on top of the header's base font instead of
                        ' replacing the font.
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For ii = 0 To .Bands(i).Columns.Count - 1
                            ' Column headers copy the band colour assigned just above, so the six
                            ' colour assignments must stay before this loop.
                            .Bands(i).Columns(ii).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(ii).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next
                    ' Widths are scaled by MainForm.X_Ratio so the grid follows the screen scale.
                    ' For example, with a ratio of 1.25 a base width of 40 becomes 50 and 220
                    ' becomes 275.
                    .Columns("Κωδ.").Width = 40 * MainForm.X_Ratio
                    ' Width is an integer, so a product ending in one half is rounded to the even
                    ' neighbour. With a ratio of 1.5, a width of 65 gives 97.5 and is stored as
                    ' 98, while 95 gives 142.5 and is stored as 142.
                    .Columns("Α.Φ.Μ").Width = 65 * MainForm.X_Ratio
                    .Columns("Επωνυμία").Width = 220 * MainForm.X_Ratio
                    .Columns("ΑΜΚΑ").Width = 85 * MainForm.X_Ratio
                    .Columns("Κωδ. Παραστατικού").Width = 80 * MainForm.X_Ratio
                    .Columns("ΜΚ Παραστατικού").Width = 80 * MainForm.X_Ratio
                    .Columns("Περιγραφή Παραστατικού").Width = 210 * MainForm.X_Ratio
                    .Columns("Σειρά").Width = 40 * MainForm.X_Ratio
                    .Columns("Αριθμός").Width = 65 * MainForm.X_Ratio
                    .Columns("Ημερομηνία").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδ. Καταστήματος Πώλησης").Width = 80 * MainForm.X_Ratio
                    .Columns("Κατάστημα Πώλησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Κωδ. Αποθήκης Εξαγωγής").Width = 90 * MainForm.X_Ratio
                    .Columns("Αποθήκη Εξαγωγής").Width = 150 * MainForm.X_Ratio
                    .Columns("ΜΚ Κίνησης Είδους").Width = 65 * MainForm.X_Ratio


                    ' Cell text is centred for codes, series, numbers, dates, and the store and
                    ' warehouse names; the customer name and document description keep the default
                    ' alignment. A field name here that matches no column yields no column object.
                    ' The assignment then throws into the handler, and all later defaults are
                    ' skipped.
                    .Columns("Κωδ. Παραστατικού").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("ΜΚ Παραστατικού").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Σειρά").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Αριθμός").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Καταστήματος Πώλησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κατάστημα Πώλησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Αποθήκης Εξαγωγής").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Αποθήκη Εξαγωγής").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center


                    ' The item description is the widest item column at 180, and the four price
                    ' columns share 85.
                    .Columns("Περιγραφή Είδους").Width = 180 * MainForm.X_Ratio
                    .Columns("Κωδικός Είδους").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδικός Εργοστασίου").Width = 100 * MainForm.X_Ratio
                    .Columns("Κωδικός ΕΚΑΠΤΥ").Width = 95 * MainForm.X_Ratio
                    .Columns("Barcode").Width = 95 * MainForm.X_Ratio
                    .Columns("GTIN").Width = 95 * MainForm.X_Ratio
                    .Columns("Υποομάδα").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδ. Φ.Π.Α").Width = 50 * MainForm.X_Ratio
                    .Columns("Φ.Π.Α (%)").Width = 45 * MainForm.X_Ratio
                    .Columns("Τιμή Κόστους").Width = 85 * MainForm.X_Ratio
                    .Columns("Τιμή Υπερχονδρικής").Width = 85 * MainForm.X_Ratio
                    .Columns("Τιμή Χονδρικής").Width = 85 * MainForm.X_Ratio
                    .Columns("Τιμή Λιανικής").Width = 85 * MainForm.X_Ratio
                    .Columns("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center


                    ' The EOPYY serial number gets 140, wider than the plain serial's 80.
                    .Columns("ΜΚ Κίνησης SN").Width = 65 * MainForm.X_Ratio
                    .Columns("ΜΚ Serial Number").Width = 65 * MainForm.X_Ratio
                    .Columns("Serial Number").Width = 80 * MainForm.X_Ratio
                    .Columns("ΕΟΠΥΥ Serial Number").Width = 140 * MainForm.X_Ratio

                    ' In the sale band the initial total and the three final prices get 120 each,
                    ' while the percentages get 70.
                    .Columns("Τύπος Συμμετοχής").Width = 80 * MainForm.X_Ratio
                    .Columns("Ποσότητα").Width = 70 * MainForm.X_Ratio
                    .Columns("Τιμή Μονάδος").Width = 80 * MainForm.X_Ratio
                    .Columns("Αρχικό Σύνολο").Width = 120 * MainForm.X_Ratio
                    .Columns("Έκπτωση (%)").Width = 70 * MainForm.X_Ratio
                    .Columns("Έκπτωση (€)").Width = 100 * MainForm.X_Ratio
                    .Columns("Επιδότηση ΕΟΠΥΥ (%)").Width = 70 * MainForm.X_Ratio
                    .Columns("Επιδότηση ΕΟΠΥΥ (€)").Width = 100 * MainForm.X_Ratio
                    .Columns("Τελική Τιμή (Καθαρά)").Width = 120 * MainForm.X_Ratio
                    .Columns("Τελική Τιμή (Φ.Π.Α)").Width = 120 * MainForm.X_Ratio
                    .Columns("Τελική Τιμή (Σύνολο)").Width = 120 * MainForm.X_Ratio
                    .Columns("Τύπος Συμμετοχής").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center


                    ' At 240, the EOPYY document description is the widest column in the view.
                    .Columns("ΕΟΠΥΥ ΜΚ Παραστατικού").Width = 77 * MainForm.X_Ratio
                    .Columns("ΕΟΠΥΥ Περιγραφή Παραστατικού").Width = 240 * MainForm.X_Ratio
                    .Columns("ΕΟΠΥΥ Σειρά").Width = 50 * MainForm.X_Ratio
                    .Columns("ΕΟΠΥΥ Αριθμός").Width = 65 * MainForm.X_Ratio
                    .Columns("ΕΟΠΥΥ Ημερομηνία").Width = 80 * MainForm.X_Ratio
                    .Columns("ΕΟΠΥΥ ΜΚ Παραστατικού").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("ΕΟΠΥΥ Σειρά").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("ΕΟΠΥΥ Αριθμός").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("ΕΟΠΥΥ Ημερομηνία").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center


                    ' Counting on the customer name gives the number of rows. With 12 rows the
                    ' footer reads "# 12 # ".
                    .Columns("Επωνυμία").Summary.Add(New GridColumnSummaryItem With {.FieldName = "Επωνυμία", .SummaryType = DevExpress.Data.SummaryItemType.Count, .DisplayFormat = "# {0} # "})
                    ' In "#,0.00" the comma groups thousands and the zero keeps at least one
                    ' integer digit. So 1234.5 shows as "1,234.50" and 5.5 as "5.50". Separators
                    ' follow the current culture.
                    .Columns("Ποσότητα").Summary.Add(New GridColumnSummaryItem With {.FieldName = "Ποσότητα", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:#,0.00 }"})
                    ' In "#,0.000" the zero keeps at least one integer digit and three decimals
                    ' are kept. So 1234.5 shows as "1,234.500" and 0.5 as "0.500".
                    .Columns("Αρχικό Σύνολο").Summary.Add(New GridColumnSummaryItem With {.FieldName = "Αρχικό Σύνολο", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:#,0.000} € "})
                    ' The euro sums use two decimals, so 1234.567 shows as "1,234.57 €".
                    .Columns("Έκπτωση (€)").Summary.Add(New GridColumnSummaryItem With {.FieldName = "Έκπτωση (€)", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:#,0.00} € "})
                    ' Filtering is turned off in the view, so each sum covers every row of the
                    ' bound data. For two rows of 10.10 and 20.25, the footer reads "30.35 € ",
                    ' including the trailing space from the format.
                    .Columns("Επιδότηση ΕΟΠΥΥ (€)").Summary.Add(New GridColumnSummaryItem With {.FieldName = "Επιδότηση ΕΟΠΥΥ (€)", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:#,0.00} € "})
                    .Columns("Τελική Τιμή (Καθαρά)").Summary.Add(New GridColumnSummaryItem With {.FieldName = "Τελική Τιμή (Καθαρά)", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:#,0.00} € "})
                    .Columns("Τελική Τιμή (Φ.Π.Α)").Summary.Add(New GridColumnSummaryItem With {.FieldName = "Τελική Τιμή (Φ.Π.Α)", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:#,0.00} € "})
                    ' Net, VAT and total are each summed from their own field. Nothing here checks
                    ' that the net and VAT sums add up to the total sum.
                    .Columns("Τελική Τιμή (Σύνολο)").Summary.Add(New GridColumnSummaryItem With {.FieldName = "Τελική Τιμή (Σύνολο)", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:#,0.00} € "})
                End If

            End With
        Catch ex As Exception
            ' The wait form is closed first. Otherwise, if the caller had opened it, it would stay
            ' on screen over the error message.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            ' The inner exception is shown in full with ToString, so its stack trace appears in
            ' the message as well.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
