' Rebuilds the banded list grid view from scratch each time it runs. It detaches the data source,
' clears the view collection, columns and bands, and sets the view options. It then creates 23
' columns and groups them under four bands, the last of which starts hidden. A saved layout is
' looked up by form name and view name. If one is found, it is restored and only the six year
' captions are rewritten; otherwise default colours, widths, footer totals and group totals are
' applied. Both paths then lock every column except Επωνυμία, and clear and re-add the data-bar
' format rules.
Imports System.IO
Imports DevExpress.Charts.Native
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraSpreadsheet

Partial Public Class Tziros_Promhtheytwn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Αρχικοποιεί τον Main View του Grid_List
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Fr_Arxikopoihsh_View_Main()

        ' Every step below runs inside this Try, so a failure at any point skips all later steps
        ' and leaves the view with whatever setup was done before it; the Catch only reports the
        ' failure.
        Try

            ' The data source is dropped here and not set again anywhere in this method, so the
            ' grid shows no rows until a caller binds data after this method returns.
            Grid_List.DataSource = Nothing
            ' The view collection is emptied here, and GV_List is added back further down once the
            ' bands exist, so a repeated call does not register the same view twice.
            Grid_List.ViewCollection.Clear()

#Region "Arxikopoihsh View 'ΣΥΝΟΠΤΙΚΗ ΚΑΤΑΣΤΑΣΗ'"

            With GV_List

                ' The name must be set before Load_Grid_Layout is called below, because
                ' GV_List.Name and the form name together are the key the saved layout is looked
                ' up by; changing this string would leave any layout stored under View_Main
                ' unreachable.
                .Name = "View_Main"

                ' Clearing columns and bands makes the method rerunnable: each call builds the
                ' columns and bands fresh instead of adding to those left by an earlier call.
                .Columns.Clear()
                .Bands.Clear()

                ' These Store flags decide which parts of the view a layout stream carries,
                ' including appearance, data settings and format rules; because format rules are
                ' among them, the rules are cleared again further down before being added.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue

                .OptionsPrint.PrintDetails = True

                .OptionsCustomization.AllowSort = True
                ' Column filtering is switched off here and the find panel is disabled below, so
                ' sorting and grouping are the ways left to the user for reorganising the rows.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                ' ShowAlways draws editor buttons in every cell of a column, not only the focused
                ' one, so the button of the Επωνυμία ButtonEdit is visible on each row.
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' With VisibleIfExpanded, a group footer holding the column-bound group totals set
                ' further down appears only while its group is expanded; a collapsed group shows
                ' just its group row.
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                ' These settings hide the footer menu and the summary items of the context menus,
                ' so the totals shown are the ones set in the default branch below or brought back
                ' by a restored layout.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False

                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed

                ' Editors open on a mouse press in an already focused cell; the view is editable
                ' as a whole, but the AllowEdit loop near the end leaves Επωνυμία as the only
                ' column whose editor can open.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = False

                ' Cell selection with MultiSelect lets the user mark blocks of cells; with
                ' CopyColumnHeaders off below, copying such a block puts only the cell values on
                ' the clipboard, without the captions.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect


                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False


#Region "Κεφαλίδες Στηλών"

                'Στοιχεία Φορολογικού Μητρώου Προμηθευτή
                Dim col1 As New BandedGridColumn With {.FieldName = "Ενεργός", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                ' The field names given here are the keys every later lookup uses, such as
                ' .Columns("Επωνυμία"), the summaries and the format rules, so renaming a field
                ' means changing each of those lookups as well.
                Dim col2 As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                Dim col3 As New BandedGridColumn With {.FieldName = "ΑΦΜ", .Visible = True}
                Dim col4 As New BandedGridColumn With {.FieldName = "Επωνυμία", .Visible = True, .ColumnEdit = Grid_Kartela_ButtonEdit}
                Dim col5 As New BandedGridColumn With {.FieldName = "Τιμοκατάλογος", .Visible = True}
                Dim col6 As New BandedGridColumn With {.FieldName = "Κατηγορία", .Visible = True}
                Dim col18 As New BandedGridColumn With {.FieldName = "Τηλέφωνα Επικοινωνίας", .Visible = True}

                Dim col7 As New BandedGridColumn With {.FieldName = "Άνοιγμα Λογαριασμού", .Visible = True}
                ' The fixed dd/MM/yyyy mask puts day before month whatever the machine's regional
                ' format is; it changes only how the value is drawn, not the value itself or how
                ' it sorts.
                col7.DisplayFormat.FormatType = FormatType.DateTime
                col7.DisplayFormat.FormatString = "dd/MM/yyyy"

                Dim col19 As New BandedGridColumn With {.FieldName = "1η Κίνηση Λογαριασμού", .Visible = True}
                col19.DisplayFormat.FormatType = FormatType.DateTime
                col19.DisplayFormat.FormatString = "dd/MM/yyyy"


                'Στοιχεία Ανάλυσης Τζίρου
                Dim col8 As New BandedGridColumn With {.FieldName = "Τζίρος (Σύνολο)", .Visible = True}
                ' The mask #,0.00 € always shows two decimals and group separators, using the
                ' current culture's symbols: 1234.5 is drawn as 1,234.50 € under an English
                ' culture and as 1.234,50 € under a Greek one.
                col8.DisplayFormat.FormatType = FormatType.Numeric
                col8.DisplayFormat.FormatString = "#,0.00 €"

                Dim col9 As New BandedGridColumn With {.FieldName = "Τζίρος (Ετήσιος)", .Visible = True}
                col9.DisplayFormat.FormatType = FormatType.Numeric
                col9.DisplayFormat.FormatString = "#,0.00 €"

                ' The six year columns have fixed field names, Year1 to Year6, while their
                ' captions come from the form's Year1 to Year6 values; the bound data therefore
                ' needs fields with exactly these names, whatever the captions read.
                Dim col10 As New BandedGridColumn With {.FieldName = "Year1", .Caption = Year1, .Visible = True}
                col10.DisplayFormat.FormatType = FormatType.Numeric
                col10.DisplayFormat.FormatString = "#,0.00 €"

                Dim col11 As New BandedGridColumn With {.FieldName = "Year2", .Caption = Year2, .Visible = True}
                col11.DisplayFormat.FormatType = FormatType.Numeric
                col11.DisplayFormat.FormatString = "#,0.00 €"

                Dim col12 As New BandedGridColumn With {.FieldName = "Year3", .Caption = Year3, .Visible = True}
                col12.DisplayFormat.FormatType = FormatType.Numeric
                col12.DisplayFormat.FormatString = "#,0.00 €"

                Dim col13 As New BandedGridColumn With {.FieldName = "Year4", .Caption = Year4, .Visible = True}
                col13.DisplayFormat.FormatType = FormatType.Numeric
                col13.DisplayFormat.FormatString = "#,0.00 €"

                Dim col14 As New BandedGridColumn With {.FieldName = "Year5", .Caption = Year5, .Visible = True}
                col14.DisplayFormat.FormatType = FormatType.Numeric
                col14.DisplayFormat.FormatString = "#,0.00 €"

                Dim col15 As New BandedGridColumn With {.FieldName = "Year6", .Caption = Year6, .Visible = True}
                col15.DisplayFormat.FormatType = FormatType.Numeric
                col15.DisplayFormat.FormatString = "#,0.00 €"


                'Πληροφορίες Πιστωτικών Ορίων
                Dim col16 As New BandedGridColumn With {.FieldName = "Υπόλοιπο", .Visible = True}
                col16.DisplayFormat.FormatType = FormatType.Numeric
                col16.DisplayFormat.FormatString = "#,0.00 €"

                Dim col20 As New BandedGridColumn With {.FieldName = "Ποσό", .Visible = True}
                col20.DisplayFormat.FormatType = FormatType.Numeric
                col20.DisplayFormat.FormatString = "#,0.00 €"

                Dim col21 As New BandedGridColumn With {.FieldName = "Ημέρες", .Visible = True}
                Dim col17 As New BandedGridColumn With {.FieldName = "Τρόπος Είσπραξης", .Visible = True}


                'Τελευταίες Κινήσεις
                Dim col22 As New BandedGridColumn With {.FieldName = "Χρέωση", .Visible = True}
                Dim col23 As New BandedGridColumn With {.FieldName = "Πίστωση", .Visible = True}

#End Region

#Region "Arxikopoihsh bands"

                ' Δημιουργία 
                Dim band1 As GridBand = New GridBand With {.Caption = "Στοιχεία Προμηθευτή", .Name = "Στοιχεία Προμηθευτή", .VisibleIndex = 0}
                ' VisibleIndex sets the left-to-right order of the bands, 0 to 3, independently of
                ' the order in which they are added to Bands below.
                Dim band2 As GridBand = New GridBand With {.Caption = "Ανάλυση Τζίρου", .Name = "Ανάλυση Τζίρου", .VisibleIndex = 1}
                Dim band3 As GridBand = New GridBand With {.Caption = "Πιστωτικά Όρια", .Name = "Πιστωτικά Όρια", .VisibleIndex = 2}
                ' The fourth band, and with it Χρέωση and Πίστωση, starts hidden; it stays out of
                ' view unless something sets Visible on it, such as a layout restored further
                ' down.
                Dim band4 As GridBand = New GridBand With {.Caption = "Τελευταίες Κινήσεις", .Name = "Τελευταίες Κινήσεις", .VisibleIndex = 3, .Visible = False}

                'Εικονίδια επικεφαλίδων bands
                band1.ImageOptions.Image = My.Resources.customer_16x16
                band2.ImageOptions.Image = My.Resources.bar2_16x16
                band3.ImageOptions.Image = My.Resources.gaugestylerightquartercircular_16x16
                band4.ImageOptions.Image = My.Resources.columnwidth_16x16

                'Προσθήκη των ViewCollection
                Grid_List.ViewCollection.Add(GV_List)

                'Προσθήκη των bands στην GridView
                .Bands.AddRange(New GridBand() {band1, band2, band3, band4})

                'Προσθήκη στηλών
                band1.Columns.Add(col1)
                band1.Columns.Add(col2)
                band1.Columns.Add(col3)
                band1.Columns.Add(col4)
                band1.Columns.Add(col5)
                band1.Columns.Add(col6)
                ' Columns appear inside a band in the order they are added, not in the order of
                ' their numbers: col18 goes in before col7 and col19, so Τηλέφωνα Επικοινωνίας
                ' sits between Κατηγορία and the two date columns.
                band1.Columns.Add(col18)
                band1.Columns.Add(col7)
                band1.Columns.Add(col19)

                band2.Columns.Add(col8)
                band2.Columns.Add(col9)
                band2.Columns.Add(col10)
                band2.Columns.Add(col11)
                band2.Columns.Add(col12)
                band2.Columns.Add(col13)
                band2.Columns.Add(col14)
                band2.Columns.Add(col15)

                band3.Columns.Add(col16)
                band3.Columns.Add(col20)
                band3.Columns.Add(col21)
                band3.Columns.Add(col17)

                band4.Columns.Add(col22)
                band4.Columns.Add(col23)

#End Region

#Region "Εφαρμογή Grid Layout ή ρυθμίσεων χρώματος, πλάτους, πράξεων AutoCaculation, AppearanceCell, FormatRules"

                ' A Nothing result is taken to mean that no layout is saved under this form and
                ' view name, and sends control to the default setup in the Else branch.
                Dim layoutBytesMAIN As Byte() = Load_Grid_Layout(Me.Name, GV_List.Name)

                If layoutBytesMAIN IsNot Nothing Then

                    Dim layoutMemoryStreamMAIN As New MemoryStream(layoutBytesMAIN)
                    ' The restore replaces the view's layout with the saved one, so none of the
                    ' widths, colours or totals of the Else branch are applied on top of it; only
                    ' the year captions are rewritten afterwards.
                    GV_List.RestoreLayoutFromStream(layoutMemoryStreamMAIN)
                    ' The stored captions name the years of the day the layout was saved.
                    .Columns("Year1").Caption = Year1
                    .Columns("Year2").Caption = Year2
                    .Columns("Year3").Caption = Year3
                    .Columns("Year4").Caption = Year4
                    .Columns("Year5").Caption = Year5
                    .Columns("Year6").Caption = Year6

                Else

                    ' Band colours must be set before the loop below, because the loop copies each
                    ' band's header colour down to the headers of its columns.
                    band1.AppearanceHeader.BackColor = Color.Aquamarine
                    band2.AppearanceHeader.BackColor = Color.SkyBlue
                    band3.AppearanceHeader.BackColor = Color.PaleTurquoise
                    band4.AppearanceHeader.BackColor = Color.LightBlue

                    For i As Integer = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For j As Integer = 0 To .Bands(i).Columns.Count - 1
                            ' Each column header takes its band's colour; for example, every
                            ' header under the second band becomes SkyBlue, so a column's band can
                            ' be told by its colour.
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

                        Next
                    Next

#Region "Πλάτος Στηλών σε περίπτωση αλλαγής σε παράμετρο (καθορίζεται πλήρες πλάτος 2560 x 1440)"

                    ' Widths are base pixel values multiplied by Mainform.X_Ratio; with a ratio of
                    ' 0.5, for example, Επωνυμία would get 250 × 0.5 = 125 pixels and Ενεργός 25.
                    .Columns("Ενεργός").Width = 50 * Mainform.X_Ratio
                    .Columns("Κωδ.").Width = 45 * Mainform.X_Ratio
                    .Columns("ΑΦΜ").Width = 70 * Mainform.X_Ratio
                    .Columns("Επωνυμία").Width = 250 * Mainform.X_Ratio
                    .Columns("Τιμοκατάλογος").Width = 100 * Mainform.X_Ratio
                    .Columns("Κατηγορία").Width = 100 * Mainform.X_Ratio
                    .Columns("Τηλέφωνα Επικοινωνίας").Width = 150 * Mainform.X_Ratio
                    .Columns("Άνοιγμα Λογαριασμού").Width = 80 * Mainform.X_Ratio
                    .Columns("1η Κίνηση Λογαριασμού").Width = 80 * Mainform.X_Ratio

                    ' The short text and date columns are centred here; the alignment of Επωνυμία
                    ' and of the money columns is not changed.
                    .Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("ΑΦΜ").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Τιμοκατάλογος").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κατηγορία").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Τηλέφωνα Επικοινωνίας").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Άνοιγμα Λογαριασμού").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("1η Κίνηση Λογαριασμού").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    .Columns("Τζίρος (Σύνολο)").Width = 130 * Mainform.X_Ratio
                    .Columns("Τζίρος (Ετήσιος)").Width = 130 * Mainform.X_Ratio
                    .Columns("Year1").Width = 130 * Mainform.X_Ratio
                    .Columns("Year2").Width = 130 * Mainform.X_Ratio
                    .Columns("Year3").Width = 130 * Mainform.X_Ratio
                    .Columns("Year4").Width = 130 * Mainform.X_Ratio
                    .Columns("Year5").Width = 130 * Mainform.X_Ratio
                    .Columns("Year6").Width = 130 * Mainform.X_Ratio

                    .Columns("Υπόλοιπο").Width = 130 * Mainform.X_Ratio
                    .Columns("Ποσό").Width = 75 * Mainform.X_Ratio
                    .Columns("Ημέρες").Width = 50 * Mainform.X_Ratio
                    .Columns("Τρόπος Είσπραξης").Width = 130 * Mainform.X_Ratio
                    ' Χρέωση and Πίστωση get wide, right-aligned cells, although no numeric
                    ' display format is set for them above.
                    .Columns("Χρέωση").Width = 190 * Mainform.X_Ratio
                    .Columns("Πίστωση").Width = 190 * Mainform.X_Ratio
                    .Columns("Χρέωση").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                    .Columns("Πίστωση").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

#End Region

                    ' The count footer uses the mask # {0} #, so 42 rows are shown as # 42 # under
                    ' the Επωνυμία column.
                    .Columns("Επωνυμία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(
                         DevExpress.Data.SummaryItemType.Count, "Επωνυμία", "# {0} # "))

                    ' The sum footers use the format 0,#.00, which forces a leading digit and two
                    ' decimals: a total of 0.5 shows as 0.50 € and 1234.5 as 1,234.50 € under an
                    ' English culture.
                    .Columns("Τζίρος (Σύνολο)").Summary.Add(
                            New DevExpress.XtraGrid.GridColumnSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Τζίρος (Σύνολο)", "{0:0,#.00} € "))

                    .Columns("Τζίρος (Ετήσιος)").Summary.Add(
                            New DevExpress.XtraGrid.GridColumnSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Τζίρος (Ετήσιος)", "{0:0,#.00} € "))
                    .Columns("Year1").Summary.Add(
                            New DevExpress.XtraGrid.GridColumnSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year1", "{0:0,#.00} € "))
                    .Columns("Year2").Summary.Add(
                            New DevExpress.XtraGrid.GridColumnSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year2", "{0:0,#.00} € "))
                    .Columns("Year3").Summary.Add(
                            New DevExpress.XtraGrid.GridColumnSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year3", "{0:0,#.00} € "))
                    .Columns("Year4").Summary.Add(
                            New DevExpress.XtraGrid.GridColumnSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year4", "{0:0,#.00} € "))
                    .Columns("Year5").Summary.Add(
                            New DevExpress.XtraGrid.GridColumnSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year5", "{0:0,#.00} € "))
                    .Columns("Year6").Summary.Add(
                            New DevExpress.XtraGrid.GridColumnSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year6", "{0:0,#.00} € "))

                    .Columns("Υπόλοιπο").Summary.Add(
                            New DevExpress.XtraGrid.GridColumnSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο", "{0:0,#.00} € "))

                    '----------------------------------------

                    'Εξαφανίζει την επιλογή για Group Summary έτσι ώστε μετά να την ορίσω χειροκίνητα
                    'Αποφεύγοντας την επανάληψιν όταν ο χρήστης ορίσει επιπλέον group summary από το αντίστοιχο Menu
                    'Τότε ότι ορίσει ο χρήστης δεν επανακαθορίζεται όταν ανοίξει ξανά η φόρμα.

                    .GroupSummary.Clear()

                    ' Each of these group totals is tied to a column through its third argument,
                    ' so its value is drawn in the group footer under that column, with the same
                    ' masks as the column footers.
                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Count, "Επωνυμία", GV_List.Columns("Επωνυμία"), "# {0} # "))

                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Τζίρος (Σύνολο)", GV_List.Columns("Τζίρος (Σύνολο)"), "{0:0,#.00} € "))
                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Τζίρος (Ετήσιος)", GV_List.Columns("Τζίρος (Ετήσιος)"), "{0:0,#.00} € "))
                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year1", GV_List.Columns("Year1"), "{0:0,#.00} € "))
                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year2", GV_List.Columns("Year2"), "{0:0,#.00} € "))
                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year3", GV_List.Columns("Year3"), "{0:0,#.00} € "))
                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year4", GV_List.Columns("Year4"), "{0:0,#.00} € "))
                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year5", GV_List.Columns("Year5"), "{0:0,#.00} € "))
                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Year6", GV_List.Columns("Year6"), "{0:0,#.00} € "))
                    .GroupSummary.Add(
                            New DevExpress.XtraGrid.GridGroupSummaryItem(
                            DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο", GV_List.Columns("Υπόλοιπο"), "{0:0,#.00} € "))


                    ' These three items name no footer column, so their text is drawn in the group
                    ' row itself; a group row might read [Τζίρος (Σύνολο) = 1,234.50 € ] after the
                    ' group value, while the same sums also appear in the group footer.
                    Dim item1 As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "Τζίρος (Σύνολο)", .DisplayFormat = " [Τζίρος (Σύνολο) = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    Dim item2 As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "Τζίρος (Ετήσιος)", .DisplayFormat = " [Τζίρος (Ετήσιος) = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    Dim item3 As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "Υπόλοιπο", .DisplayFormat = " [Υπόλοιπο = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}

                    .GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {item1, item2, item3})

                End If

                ' This loop runs on both paths, after a restore as well, so every column is
                ' read-only whether or not a saved layout was applied.
                For i As Integer = 0 To .Columns.Count - 1
                    .Columns(i).OptionsColumn.AllowEdit = False
                Next

                ' Επωνυμία is reopened after the loop, making it the one editable column, so its
                ' ButtonEdit is the only in-cell editor the user can reach.
                .Columns("Επωνυμία").OptionsColumn.AllowEdit = True

#Region "Format Rules"

                ' Rules are cleared before being added because StoreFormatRules lets a restored
                ' layout bring its own rules back; the year columns share one gradient, the two
                ' turnover columns another, and Υπόλοιπο a third.
                .FormatRules.Clear()

                '-------------------------------------------------Τζίρος (Σύνολο)
                .FormatRules.Add(New GridFormatRule With {
                        .Column = GV_List.Columns("Τζίρος (Σύνολο)"),
                        .Rule = New FormatConditionRuleDataBar With {.PredefinedName = "Mint Gradient"}})
                '-------------------------------------------------Τζίρος (Ετήσιος)
                .FormatRules.Add(New GridFormatRule With {
                        .Column = GV_List.Columns("Τζίρος (Ετήσιος)"),
                        .Rule = New FormatConditionRuleDataBar With {.PredefinedName = "Mint Gradient"}})
                '-------------------------------------------------Year1
                .FormatRules.Add(New GridFormatRule With {
                        .Column = GV_List.Columns("Year1"),
                        .Rule = New FormatConditionRuleDataBar With {.PredefinedName = "Light Blue Gradient"}})
                '-------------------------------------------------Year2
                .FormatRules.Add(New GridFormatRule With {
                        .Column = GV_List.Columns("Year2"),
                        .Rule = New FormatConditionRuleDataBar With {.PredefinedName = "Light Blue Gradient"}})
                '-------------------------------------------------Year3
                .FormatRules.Add(New GridFormatRule With {
                        .Column = GV_List.Columns("Year3"),
                        .Rule = New FormatConditionRuleDataBar With {.PredefinedName = "Light Blue Gradient"}})
                '-------------------------------------------------Year4
                .FormatRules.Add(New GridFormatRule With {
                        .Column = GV_List.Columns("Year4"),
                        .Rule = New FormatConditionRuleDataBar With {.PredefinedName = "Light Blue Gradient"}})
                '-------------------------------------------------Year5
                .FormatRules.Add(New GridFormatRule With {
                        .Column = GV_List.Columns("Year5"),
                        .Rule = New FormatConditionRuleDataBar With {.PredefinedName = "Light Blue Gradient"}})
                '-------------------------------------------------Year6
                .FormatRules.Add(New GridFormatRule With {
                        .Column = GV_List.Columns("Year6"),
                        .Rule = New FormatConditionRuleDataBar With {.PredefinedName = "Light Blue Gradient"}})
                '-------------------------------------------------Υπόλοιπο
                .FormatRules.Add(New GridFormatRule With {
                        .Column = GV_List.Columns("Υπόλοιπο"),
                        .Rule = New FormatConditionRuleDataBar With {.PredefinedName = "Coral Gradient"}})


#End Region


#End Region

            End With

#End Region

        Catch ex As Exception
            ' The message shows the method name, the exception message and, when present, the full
            ' inner exception text. The method then returns normally, so its caller gets no sign
            ' that the setup stopped partway.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
