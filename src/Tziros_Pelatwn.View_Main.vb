' Builds and configures the customer turnover grid: a banded view GV_List on Grid_List with four
' bands holding customer details, turnover by year, credit limits and recent movements.
' Fr_Arxikopoihsh_View_Main first empties the grid's data source, view collection, columns and
' bands. It then sets the view options, creates the columns and bands, and attaches the view to
' the grid. If Load_Grid_Layout returns a stored layout for this form and view name, that layout
' is restored and only the year captions are applied again. Otherwise default colours, widths
' scaled by MainForm.X_Ratio, and footer and group summaries are built. Both paths end the same
' way: every column is made read-only except Επωνυμία, and the data-bar format rules are rebuilt,
' so those two settings always come from this code rather than from a stored layout.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.VisualEffects
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient

Partial Public Class Tziros_Pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the view from scratch on every call, so it can run again without stacking duplicate
    ''' views, bands or columns. The data source is dropped first so the grid does not bind fields
    ''' against a half-built column set. Any exception stops setup at the point where it occurs and
    ''' is reported in a message box, and the grid stays as far as setup got.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            ' ***** Καθαρίζουμε το Grid για να αποφύγουμε την ασυμφωνία πεδίων ***** 

            Grid_List.DataSource = Nothing

            ' ***** Αφαιρούμε όλα τα υπάρχοντα Views για να αποφύγουμε τη διπλή προσθήκη ****** 

            Grid_List.ViewCollection.Clear()

            ' The view's Name must be set before Load_Grid_Layout is called further down. That
            ' lookup is passed Me.Name together with this view name, "View_Main", so it depends on
            ' the name already being in place.
            With GV_List

                ' ***** Ορισμός ονόματος του View ******

                .Name = "View_Main"
                ' Clearing columns and bands here, together with the earlier ViewCollection.Clear,
                ' makes a repeated call start from an empty view. Without it, the Add calls below
                ' would add a second copy of every column and band.
                .Columns.Clear()
                .Bands.Clear()

                ' ***** Αποθήκευσε τη διάταξη των Columns και τις ρυθμίσεις του Grid ***** 

                .OptionsLayout.StoreAllOptions = True
                ' These OptionsLayout flags decide what a layout stream holds, so they govern both
                ' what a saved layout captures and what RestoreLayoutFromStream applies further
                ' down.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True

                ' ***** Αποθήκευση ρυθμίσεων εμφάνισης ****** 

                .OptionsLayout.StoreAppearance = True
                ' StoreDataSettings carries grouping and sorting state, so a restored layout can
                ' bring back groups the user had applied.
                .OptionsLayout.StoreDataSettings = True

                ' ***** Αποθήκευση ρυθμίσεων conditional formatting ***** 

                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue

                ' ***** Ενεργοποίηση εκτύπωσης Details Του Grid ***** 

                .OptionsPrint.PrintDetails = True

                ' ***** Ενεργοποίηση sorting  *****

                .OptionsCustomization.AllowSort = True

                ' ***** Απενεργοποίηση Filtering ****** 

                .OptionsCustomization.AllowFilter = False

                ' ***** Ενεργοποίηση Grouping *****
                .OptionsCustomization.AllowGroup = True

                ' ***** Πανω δεξια κουμπα εμφανιζονται πάντα ******
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways

                ' ***** Απενεργοποίηση αυτόματου πλάτους στηλών για να μπορούν να προσαρμοστούν χειροκίνητα ****** 

                .OptionsView.ColumnAutoWidth = False
                ' Rows grow to fit wrapped cell text, and headers grow to fit long captions such
                ' as Τηλέφωνα Επικοινωνίας, because columns keep fixed widths instead of auto
                ' width.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

                ' ***** Ενεργοποίηση του Group Summary (🧩 )****** 

                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers carry the per-column group summaries added in the default branch.
                ' They are drawn only for expanded groups, so a collapsed group shows just its
                ' group row.
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded

                ' ***** Απενεργοποίηση της δυνατότητας συγχώνευσης κελιών ****** 

                .OptionsView.AllowCellMerge = False

                ' ***** Ρύθμιση για τα Rows ****** 

                .OptionsView.EnableAppearanceEvenRow = True

                ' ***** Απενεργοποίηση επιλογής GroupBy για Summary ****** 

                .OptionsMenu.ShowGroupSummaryEditorItem = False

                ' ***** Απενεργοποίηση "Add New Summary Item" στο βασικό μενού ****** 

                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                ' Together with the disabled footer menu below, users cannot add or change summary
                ' items from context menus. The only summaries are the ones this method defines or
                ' the ones a restored layout supplies.
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False

                ' ***** Απενεργοποίηση των Footer Menus ****** 

                .OptionsMenu.EnableFooterMenu = False

                ' ***** Απενεργοποίηση του κουμπιού Find στη γραμμή αναζήτησης (Search Panel) *****
                .OptionsFind.ShowFindButton = False

                ' ***** Απενεργοποίηση της γραμμής αναζήτησης (Search Panel) ****** 

                .OptionsFind.AllowFindPanel = False

                ' ***** Απενεργοποίηση του κουμπιού Close στη γραμμή αναζήτησης ******
                .OptionsFind.ShowCloseButton = False

                ' ***** Αναζήτηση Με Επισήμανση ******
                .OptionsFind.Behavior = FindPanelBehavior.Search

                ' ***** Ενεργοποίηση μικτής ανάλυσης Search Panel ******
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed

                ' ***** Εμφάνιση Editors Με Το Που Μπαίνει Το Focus (F2) ******
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused

                ' ***** Προσθήκη Editing για Όλα τα Cell ***** 
                .OptionsBehavior.Editable = True
                ' Editing is allowed at view level so that individual columns can opt in; the loop
                ' near the end switches every column off again and re-enables only Επωνυμία. With
                ' MouseDownFocused, that column's editor opens on a mouse down in an already
                ' focused cell.
                .OptionsBehavior.ReadOnly = False

                ' ***** Ενεργοποίησε την επιλογή πολλαπλής γραμμής Strg A ****** 
                .OptionsSelection.MultiSelect = True
                ' CellSelect lets users select rectangular blocks of cells rather than whole rows.
                ' The clipboard option below then copies those cells without the header captions.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                ' ***** Απενεργοποίηση της αντιγραφής των Column Headers στο Clipboard ******
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

                ' ~~~~~~~~~~~~~ Ορισμός της Band για την ομάδα πεδίων "Στοιχεία Πελάτη" ~~~~~~~~~~~~~

                ' Ορισμός των στηλών που ανήκουν στην ομάδα "Στοιχεία Πελάτη"
                Dim GView_Band_Col_Ενεργός As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ενεργός", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}        ' Εικονίδιο
                ' Each FieldName must match a field of the grid's data source. The same strings
                ' are the keys used with GV_List.Columns(...) further down, so a renamed field has
                ' to be changed everywhere it appears.
                Dim GView_Band_Col_Κωδικός As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                Dim GView_Band_Col_ΑΦΜ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΑΦΜ", .Visible = True}
                ' Επωνυμία uses the Grid_Kartela_ButtonEdit repository editor. It is the only
                ' column left editable at the end, so that editor's buttons can be used.
                Dim GView_Band_Col_Επωνυμία As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Επωνυμία", .Visible = True, .ColumnEdit = Grid_Kartela_ButtonEdit}
                Dim GView_Band_Col_Τιμοκατάλογος As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμοκατάλογος", .Visible = True}
                Dim GView_Band_Col_Κατηγορία As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κατηγορία", .Visible = True}
                Dim GView_Band_Col_Τηλέφωνα_Επικοινωνίας As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τηλέφωνα Επικοινωνίας", .Visible = True}
                Dim GView_Band_Col_Άνοιγμα_Λογαριασμού As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Άνοιγμα Λογαριασμού", .Visible = True}
                ' Both date columns show day/month/four-digit year. In .NET custom formats the
                ' slash is replaced by the current culture's date separator, and the DateTime
                ' format applies only when the cell value is a date.
                GView_Band_Col_Άνοιγμα_Λογαριασμού.DisplayFormat.FormatType = FormatType.DateTime
                GView_Band_Col_Άνοιγμα_Λογαριασμού.DisplayFormat.FormatString = "dd/MM/yyyy"
                Dim GView_Band_Col_1η_Κίνηση_Λογαριασμού As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "1η Κίνηση Λογαριασμού", .Visible = True}
                GView_Band_Col_1η_Κίνηση_Λογαριασμού.DisplayFormat.FormatType = FormatType.DateTime
                GView_Band_Col_1η_Κίνηση_Λογαριασμού.DisplayFormat.FormatString = "dd/MM/yyyy"

                ' Ορισμός των στηλών που ανήκουν στην ομάδα "Ανάλυση Τζίρου"
                Dim GView_Band_Col_Τζίρος_Σύνολο As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τζίρος (Σύνολο)", .Visible = True}
                Dim GView_Band_Col_Τζίρος_Ετήσιος As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τζίρος (Ετήσιος)", .Visible = True}
                ' Year1 to Year6 keep fixed field names while their captions come from the members
                ' of the same names. Headers can therefore change without renaming fields or the
                ' keys used below.
                Dim GView_Band_Col_Year1 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year1", .Caption = Year1, .Visible = True}
                Dim GView_Band_Col_Year2 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year2", .Caption = Year2, .Visible = True}
                Dim GView_Band_Col_Year3 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year3", .Caption = Year3, .Visible = True}
                Dim GView_Band_Col_Year4 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year4", .Caption = Year4, .Visible = True}
                Dim GView_Band_Col_Year5 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year5", .Caption = Year5, .Visible = True}
                Dim GView_Band_Col_Year6 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year6", .Caption = Year6, .Visible = True}
                ' With this format, 1234.5 is shown as 1,234.50 € and 0 as 0.00 €, using the
                ' current culture's group and decimal separators.
                GView_Band_Col_Τζίρος_Σύνολο.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Τζίρος_Σύνολο.DisplayFormat.FormatString = "#,0.00 €"
                GView_Band_Col_Τζίρος_Ετήσιος.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Τζίρος_Ετήσιος.DisplayFormat.FormatString = "#,0.00 €"
                GView_Band_Col_Year1.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Year1.DisplayFormat.FormatString = "#,0.00 €"
                GView_Band_Col_Year2.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Year2.DisplayFormat.FormatString = "#,0.00 €"
                GView_Band_Col_Year3.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Year3.DisplayFormat.FormatString = "#,0.00 €"
                GView_Band_Col_Year4.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Year4.DisplayFormat.FormatString = "#,0.00 €"
                GView_Band_Col_Year5.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Year5.DisplayFormat.FormatString = "#,0.00 €"
                GView_Band_Col_Year6.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Year6.DisplayFormat.FormatString = "#,0.00 €"

                ' Ορισμός των στηλών που ανήκουν στην ομάδα "Πιστωτικά Όρια"
                Dim GView_Band_Col_Υπόλοιπο As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υπόλοιπο", .Visible = True}
                Dim GView_Band_Col_Ποσό As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ποσό", .Visible = True}
                ' Ημέρες and Τρόπος Είσπραξης get no display format, so they show their values as
                ' they arrive.
                Dim GView_Band_Col_Ημέρες As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημέρες", .Visible = True}
                Dim GView_Band_Col_Τρόπος_Είσπραξης As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τρόπος Είσπραξης", .Visible = True}
                GView_Band_Col_Υπόλοιπο.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Υπόλοιπο.DisplayFormat.FormatString = "#,0.00 €"
                GView_Band_Col_Ποσό.DisplayFormat.FormatType = FormatType.Numeric
                GView_Band_Col_Ποσό.DisplayFormat.FormatString = "#,0.00 €"

                ' Ορισμός των στηλών που ανήκουν στην ομάδα "Τελευταίες Κινήσεις"
                Dim GView_Band_Col_Χρέωση As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρέωση", .Visible = True}
                ' Χρέωση and Πίστωση also get no numeric format; in the default branch they are
                ' only right-aligned.
                Dim GView_Band_Col_Πίστωση As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Πίστωση", .Visible = True}

                ' VisibleIndex fixes the band order from left to right. The fourth band starts
                ' hidden, and a restored layout can change both the order and the visibility.
                Dim GBand_Στοιχεία_Πελάτη As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Πελάτη", .Name = "Στοιχεία Πελάτη", .VisibleIndex = 0}
                Dim GBand_Ανάλυση_Τζίρου As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Ανάλυση Τζίρου", .Name = "Ανάλυση Τζίρου", .VisibleIndex = 1}
                Dim GBand_Πιστωτικά_Όρια As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Πιστωτικά Όρια", .Name = "Πιστωτικά Όρια", .VisibleIndex = 2}
                Dim GBand_Τελευταία_Κινήσεις As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Τελευταίες Κινήσεις", .Name = "Τελευταίες Κινήσεις", .VisibleIndex = 3, .Visible = False}

                GBand_Στοιχεία_Πελάτη.ImageOptions.Image = My.Resources.Resources.customer_16x16
                GBand_Ανάλυση_Τζίρου.ImageOptions.Image = My.Resources.Resources.bar2_16x16
                GBand_Πιστωτικά_Όρια.ImageOptions.Image = My.Resources.Resources.gaugestylerightquartercircular_16x16
                GBand_Τελευταία_Κινήσεις.ImageOptions.Image = My.Resources.Resources.columnwidth_16x16

                ' The view is put back into the grid's view collection before bands and columns
                ' are added, because that collection was emptied at the start.
                Grid_List.ViewCollection.Add(GV_List)
                ' Bands are attached to the view before any column is added to them, so each
                ' column joins a band that already belongs to GV_List.
                GV_List.Bands.AddRange({GBand_Στοιχεία_Πελάτη, GBand_Ανάλυση_Τζίρου, GBand_Πιστωτικά_Όρια, GBand_Τελευταία_Κινήσεις})

                ' Within each band, columns appear in the order they are added here, which is the
                ' left-to-right order used when no layout is stored.
                GBand_Στοιχεία_Πελάτη.Columns.Add(GView_Band_Col_Ενεργός)
                GBand_Στοιχεία_Πελάτη.Columns.Add(GView_Band_Col_Κωδικός)
                GBand_Στοιχεία_Πελάτη.Columns.Add(GView_Band_Col_ΑΦΜ)
                GBand_Στοιχεία_Πελάτη.Columns.Add(GView_Band_Col_Επωνυμία)
                GBand_Στοιχεία_Πελάτη.Columns.Add(GView_Band_Col_Τιμοκατάλογος)
                GBand_Στοιχεία_Πελάτη.Columns.Add(GView_Band_Col_Κατηγορία)
                GBand_Στοιχεία_Πελάτη.Columns.Add(GView_Band_Col_Τηλέφωνα_Επικοινωνίας)
                GBand_Στοιχεία_Πελάτη.Columns.Add(GView_Band_Col_Άνοιγμα_Λογαριασμού)
                GBand_Στοιχεία_Πελάτη.Columns.Add(GView_Band_Col_1η_Κίνηση_Λογαριασμού)

                ' The eight turnover columns share one band: the two totals first, then Year1 to
                ' Year6.
                GBand_Ανάλυση_Τζίρου.Columns.Add(GView_Band_Col_Τζίρος_Σύνολο)
                GBand_Ανάλυση_Τζίρου.Columns.Add(GView_Band_Col_Τζίρος_Ετήσιος)
                GBand_Ανάλυση_Τζίρου.Columns.Add(GView_Band_Col_Year1)
                GBand_Ανάλυση_Τζίρου.Columns.Add(GView_Band_Col_Year2)
                GBand_Ανάλυση_Τζίρου.Columns.Add(GView_Band_Col_Year3)
                GBand_Ανάλυση_Τζίρου.Columns.Add(GView_Band_Col_Year4)
                GBand_Ανάλυση_Τζίρου.Columns.Add(GView_Band_Col_Year5)
                GBand_Ανάλυση_Τζίρου.Columns.Add(GView_Band_Col_Year6)

                GBand_Πιστωτικά_Όρια.Columns.Add(GView_Band_Col_Υπόλοιπο)
                GBand_Πιστωτικά_Όρια.Columns.Add(GView_Band_Col_Ποσό)
                GBand_Πιστωτικά_Όρια.Columns.Add(GView_Band_Col_Ημέρες)
                GBand_Πιστωτικά_Όρια.Columns.Add(GView_Band_Col_Τρόπος_Είσπραξης)

                ' These two columns sit in the band created hidden, so they are not shown unless
                ' that band is made visible, for example by a restored layout.
                GBand_Τελευταία_Κινήσεις.Columns.Add(GView_Band_Col_Χρέωση)
                GBand_Τελευταία_Κινήσεις.Columns.Add(GView_Band_Col_Πίστωση)

                ' ***** Φόρτωσε τη διάταξη του Grid αν έχει αποθηκευτεί ******  

                Dim layout() As Byte = Load_Grid_Layout(Me.Name, .Name)

                ' ***** Αν exists stored layout, restore it ******
                If layout IsNot Nothing Then
                    ' Restore the previously stored layout
                    Dim layoutStream As New System.IO.MemoryStream(layout)
                    ' The stored bytes are applied over the freshly built view. When
                    ' Load_Grid_Layout returns Nothing, the Else branch builds the defaults
                    ' instead.
                    .RestoreLayoutFromStream(layoutStream)
                    ' Captions are applied again after the restore because a stored layout carries
                    ' the captions from when it was saved, which would otherwise replace the
                    ' current Year1 to Year6 values. If a column is missing, Columns("Year1")
                    ' returns Nothing and the assignment throws into the Catch.
                    GV_List.Columns("Year1").Caption = Year1
                    GV_List.Columns("Year2").Caption = Year2
                    GV_List.Columns("Year3").Caption = Year3
                    GV_List.Columns("Year4").Caption = Year4
                    GV_List.Columns("Year5").Caption = Year5
                    GV_List.Columns("Year6").Caption = Year6

                Else

                    ' Ορισμός του χρώματος background για το Band Header
                    GBand_Στοιχεία_Πελάτη.AppearanceHeader.BackColor = Color.Aquamarine
                    GBand_Ανάλυση_Τζίρου.AppearanceHeader.BackColor = Color.SkyBlue
                    GBand_Πιστωτικά_Όρια.AppearanceHeader.BackColor = Color.PaleTurquoise
                    GBand_Τελευταία_Κινήσεις.AppearanceHeader.BackColor = Color.LightBlue


                    ' Colours must be set before this loop, because each column header copies its
                    ' band's BackColor. A band colour set after the loop would not reach its
                    ' columns.
                    For i As Integer = 0 To GV_List.Bands.Count - 1

                        ' Πρώτα τα Bands
                        GV_List.Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        ' FontStyleDelta adds bold on top of the inherited font instead of
                        ' replacing the font.
                        GV_List.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        ' Μετά τα περιεχόμενα Columns
                        For j As Integer = 0 To GV_List.Bands(i).Columns.Count - 1

                            GV_List.Bands(i).Columns(j).AppearanceHeader.BackColor = GV_List.Bands(i).AppearanceHeader.BackColor    ' Χρώμα Background για τα περιεχόμενα Columns
                            GV_List.Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                        Next

                    Next

                    ' ***** Ορισμός πλάτους στηλών ****** 

                    ' Προσαρμογή του πλάτους της στήλης βάσει του X_Ratio
                    GV_List.Columns("Ενεργός").Width = CInt(50 * MainForm.X_Ratio)
                    ' Each base width is multiplied by MainForm.X_Ratio and rounded by CInt, which
                    ' rounds halves to even. At a ratio of 1.5, 45 becomes 67.5 and rounds to 68;
                    ' at 1.25, 250 becomes 312.5 and rounds to 312.
                    GV_List.Columns("Κωδ.").Width = CInt(45 * MainForm.X_Ratio)
                    GV_List.Columns("ΑΦΜ").Width = CInt(70 * MainForm.X_Ratio)
                    GV_List.Columns("Επωνυμία").Width = CInt(250 * MainForm.X_Ratio)
                    GV_List.Columns("Τιμοκατάλογος").Width = CInt(100 * MainForm.X_Ratio)
                    GV_List.Columns("Κατηγορία").Width = CInt(100 * MainForm.X_Ratio)
                    GV_List.Columns("Τηλέφωνα Επικοινωνίας").Width = CInt(150 * MainForm.X_Ratio)
                    GV_List.Columns("Άνοιγμα Λογαριασμού").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns("1η Κίνηση Λογαριασμού").Width = CInt(80 * MainForm.X_Ratio)
                    ' Short code-like fields, phone numbers and dates are centred, while Επωνυμία
                    ' keeps the default alignment.
                    GV_List.Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("ΑΦΜ").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Τιμοκατάλογος").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κατηγορία").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Τηλέφωνα Επικοινωνίας").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Άνοιγμα Λογαριασμού").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("1η Κίνηση Λογαριασμού").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    ' At a ratio of 1, each turnover column is 130 wide, so the eight of them
                    ' together take 1040 before scaling.
                    GV_List.Columns("Τζίρος (Σύνολο)").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Τζίρος (Ετήσιος)").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Year1").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Year2").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Year3").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Year4").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Year5").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Year6").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Υπόλοιπο").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Ποσό").Width = CInt(75 * MainForm.X_Ratio)
                    GV_List.Columns("Ημέρες").Width = CInt(50 * MainForm.X_Ratio)
                    GV_List.Columns("Τρόπος Είσπραξης").Width = CInt(130 * MainForm.X_Ratio)
                    GV_List.Columns("Χρέωση").Width = CInt(190 * MainForm.X_Ratio)
                    GV_List.Columns("Πίστωση").Width = CInt(190 * MainForm.X_Ratio)
                    ' Χρέωση and Πίστωση are right-aligned; with no numeric display format, this
                    ' alignment is their only formatting.
                    GV_List.Columns("Χρέωση").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    GV_List.Columns("Πίστωση").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                    ' Προσφεύγουμε στο σενάριο όπου χρειαζόμαστε summary για το group που δημιουργείται από την ομαδοποίηση GroupToColumn.
                    ' Αυτό σημαίνει ότι όταν ομαδοποιείς με βάση μια στήλη (GroupToColumn), υπάρχει ξεχωριστό summary που εμφανίζεται στο group footer.

                    ' ***** Ορισμός των Summary για την ομαδοποίηση *****
                    ' Προσθήκη Summary απευθείας στα Columns (εμφανίζεται στο Group Footer και στο Footer)
                    GV_List.Columns("Επωνυμία").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Επωνυμία", "# {0} # "))               ' Πληθος Γραμμών -- μόνο για την απόδειξη του GroupToColumn 
                    ' Column summaries appear in the view footer, which is shown because
                    ' ShowFooter is on. The format 0,#.00 groups thousands and keeps two decimals,
                    ' so a total of 1234.5 shows as 1,234.50 €. The count on Επωνυμία shows as #
                    ' 12 # for twelve rows.
                    GV_List.Columns("Τζίρος (Σύνολο)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τζίρος (Σύνολο)", "{0:0,#.00} € "))
                    GV_List.Columns("Τζίρος (Ετήσιος)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τζίρος (Ετήσιος)", "{0:0,#.00} € "))
                    GV_List.Columns("Year1").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year1", "{0:0,#.00} € "))
                    GV_List.Columns("Year2").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year2", "{0:0,#.00} € "))
                    GV_List.Columns("Year3").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year3", "{0:0,#.00} € "))
                    GV_List.Columns("Year4").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year4", "{0:0,#.00} € "))
                    GV_List.Columns("Year5").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year5", "{0:0,#.00} € "))
                    GV_List.Columns("Year6").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year6", "{0:0,#.00} € "))
                    GV_List.Columns("Υπόλοιπο").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο", "{0:0,#.00} € "))

                    ' Εμφάνιση του Summary στο Group Footer όταν δημιουργείται από το GroupToColumn
                    ' Αυτό επιτρέπει στην κάθε ομάδα (group) να εμφανίζει το δικό της summary αντί να "κολλάει" στο footer της κύριας ομάδας
                    ' Εκκαθάριση του GroupSummary για να αποφευχθούν διπλότυπα
                    GV_List.GroupSummary.Clear()

                    ' Προσθήκη Summary για την ομαδοποιημένη στήλη "Επωνυμία"
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Επωνυμία", GV_List.Columns("Επωνυμία"), "# {0} # "))      ' Πληθος Γραμμών -- μόνο για την απόδειξη του GroupToColumn 
                    ' Each of these items is tied to a column, so its value appears in the group
                    ' footer under that column. The Clear just above means a repeated build starts
                    ' without old group items.
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τζίρος (Σύνολο)", GV_List.Columns("Τζίρος (Σύνολο)"), "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τζίρος (Ετήσιος)", GV_List.Columns("Τζίρος (Ετήσιος)"), "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year1", GV_List.Columns("Year1"), "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year2", GV_List.Columns("Year2"), "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year3", GV_List.Columns("Year3"), "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year4", GV_List.Columns("Year4"), "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year5", GV_List.Columns("Year5"), "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Year6", GV_List.Columns("Year6"), "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο", GV_List.Columns("Υπόλοιπο"), "{0:0,#.00} € "))

                    ' Items created without a column are not placed in the group footer; they are
                    ' appended to the group row text, which then reads like [Τζίρος (Σύνολο) =
                    ' 1,234.50 € ]. Τζίρος (Σύνολο), Τζίρος (Ετήσιος) and Υπόλοιπο are therefore
                    ' summed twice per group: once in the footer and once in the row.
                    Dim GView_Summary_1 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                    GView_Summary_1.FieldName = "Τζίρος (Σύνολο)"
                    GView_Summary_1.DisplayFormat = " [Τζίρος (Σύνολο) = {0:0,#.00} € ] "
                    GView_Summary_1.SummaryType = DevExpress.Data.SummaryItemType.Sum

                    Dim GView_Summary_2 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                    GView_Summary_2.FieldName = "Τζίρος (Ετήσιος)"
                    GView_Summary_2.DisplayFormat = " [Τζίρος (Ετήσιος) = {0:0,#.00} € ] "
                    GView_Summary_2.SummaryType = DevExpress.Data.SummaryItemType.Sum

                    Dim GView_Summary_3 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                    GView_Summary_3.FieldName = "Υπόλοιπο"
                    GView_Summary_3.DisplayFormat = " [Υπόλοιπο = {0:0,#.00} € ] "
                    GView_Summary_3.SummaryType = DevExpress.Data.SummaryItemType.Sum

                    ' AddRange appends these three after the ten column-bound items, so the group
                    ' summary collection ends with thirteen entries.
                    GV_List.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {GView_Summary_1, GView_Summary_2, GView_Summary_3})

                End If

                ' ***** Μετατροπή όλων των Columns σε Read-Only (σύμφωνα με την κατηγορία Columns) ****** 
                For i As Integer = 0 To GV_List.Columns.Count - 1
                    ' This loop runs after both branches, so it overrides any per-column edit
                    ' setting that a restored layout brings in.
                    GV_List.Columns(i).OptionsColumn.AllowEdit = False

                Next

                ' Because the view itself is Editable, re-enabling this single column is enough
                ' for its button editor to open on a focused cell.
                GV_List.Columns("Επωνυμία").OptionsColumn.AllowEdit = True

                ' Format rules are cleared and rebuilt on every call, replacing any rules a
                ' restored layout brought in even though StoreFormatRules is on. Without the
                ' Clear, each call would stack another data bar on the same columns.
                GV_List.FormatRules.Clear()
                ' No minimum or maximum is set on these rules, so each bar is scaled against the
                ' values in its column, and a row's bar length is relative to the other rows.
                GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns("Τζίρος (Σύνολο)"), .Rule = New FormatConditionRuleDataBar() With {.PredefinedName = "Mint Gradient"}})
                GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns("Τζίρος (Ετήσιος)"), .Rule = New FormatConditionRuleDataBar() With {.PredefinedName = "Mint Gradient"}})

                ' Each year column gets its own rule, so each year's bars are scaled only within
                ' that year, using a colour scheme separate from the totals.
                GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns("Year1"), .Rule = New FormatConditionRuleDataBar() With {.PredefinedName = "Light Blue Gradient"}})
                GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns("Year2"), .Rule = New FormatConditionRuleDataBar() With {.PredefinedName = "Light Blue Gradient"}})
                GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns("Year3"), .Rule = New FormatConditionRuleDataBar() With {.PredefinedName = "Light Blue Gradient"}})
                GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns("Year4"), .Rule = New FormatConditionRuleDataBar() With {.PredefinedName = "Light Blue Gradient"}})
                GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns("Year5"), .Rule = New FormatConditionRuleDataBar() With {.PredefinedName = "Light Blue Gradient"}})
                GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns("Year6"), .Rule = New FormatConditionRuleDataBar() With {.PredefinedName = "Light Blue Gradient"}})

                ' Υπόλοιπο uses a third colour scheme and is the only credit-limit column with a
                ' data bar.
                GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns("Υπόλοιπο"), .Rule = New FormatConditionRuleDataBar() With {.PredefinedName = "Coral Gradient"}})


            End With

        Catch ex As Exception
            ' The message names this method and gives ex.Message. It adds the full inner exception
            ' text from ToString, including the stack trace, only when an inner exception exists;
            ' otherwise it adds an empty string.
            DevExpress.XtraEditors.XtraMessageBox.Show($"Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
