Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Pwlhseis_Akoustikwn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the main banded view from nothing on each call: options first, then columns and
    ''' bands, then either the user's saved layout or the default look, and finally the merge rules,
    ''' which apply in both cases.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            'Καθαρισμός Grid
            Grid_List.DataSource = Nothing
            ' The view collection is emptied here and VW is added back before its bands are
            ' attached. Until then, the grid has no view to show.
            Grid_List.ViewCollection.Clear()
            ' VW is GV_List itself, so every setting below changes the designer view that the grid
            ' shows.
            Dim VW = GV_List

            'Ορισμός Ονόματος View.
            VW.Name = "View_Main"

            'Καθαρισμός Columns & Band
            VW.Columns.Clear()
            ' Columns and bands are cleared so a repeated call rebuilds the view instead of adding
            ' a second set with the same FieldNames. A duplicate would make the lookups by name
            ' below ambiguous.
            VW.Bands.Clear()

            'Αποθήκευση Και Διατήρηση Όλων Των Ρυθμίσεων Του Grid (Όλα Μαζί)
            'ΣΗΜΑΝΤΙΚΟ ΓΙΑ ΤΙΣ ΡΥΘΜΙΣΕΙΣ ΤΟΥ ΧΡΗΣΤΗ.
            VW.OptionsLayout.StoreAllOptions = True

            'Διατήρηση Ρυθμίσεων Εμφάνισης (Γραμματοσειρές, Ρυθμίσεις Κελιών Κλπ)
            VW.OptionsLayout.Columns.StoreAppearance = True

            'Αποθήκευση Visual Ρυθμίσεων.
            VW.OptionsLayout.StoreVisualOptions = True
            ' These Store flags decide what the saved layout keeps and what it restores. Turning
            ' one off would make a saved layout drop that part of the user's settings.
            VW.OptionsLayout.StoreAppearance = True

            'Αποθήκευση / Διατήρησης Ρυθμίσεων Επιπέδου Πλέγματος (Columns Κλπ.).
            VW.OptionsLayout.StoreDataSettings = True

            'Αποθήκευση Ρυθμίσεων Conditional Formatting
            VW.OptionsLayout.StoreFormatRules = True

            'Ορισμός Ιδιοτήτων Που Αφορούν Το Layout.
            'Ρυθμίσεις Εμφάνισης.
            'Αλλαγή Χρώματος Του Focused Row Ώστε Να Ξεχωρίζει Μονό Του Σε Περίπτωση Που Το Grid Δεν Έχει Focus.
            VW.Appearance.FocusedRow.ForeColor = Color.Blue

            'Ενεργοποίηση Εκτύπωσης Grid Detail
            VW.OptionsPrint.PrintDetails = True

            'Ορισμός Δυνατότητας Ταξινόμησης Του Grid.
            VW.OptionsCustomization.AllowSort = True

            'Απενεργοποίηση Δυνατότητας Filtering Στα Πεδία.
            VW.OptionsCustomization.AllowFilter = False

            'Ορισμός Δυνατότητας Ομαδοποίησης Του Grid. 
            VW.OptionsCustomization.AllowGroup = True

            'Εμφάνιση Κουμπιών Των Editors Πάντα.
            VW.OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways

            'Απενεργοποίηση Αυτόματου Υπολογισμού Πλάτους Πεδιών Στον View
            VW.OptionsView.ColumnAutoWidth = False
            ' Auto row height lets the memo editor on the reason column grow a row to fit its
            ' text. Without it, long text would be cut to one line.
            VW.OptionsView.RowAutoHeight = True

            'Αυτόματο Μέγεθος Στο Ύψος Του Column Header.
            VW.OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

            'Εμφάνιση του Potsend Summary Section
            VW.OptionsView.ShowFooter = True

            'To GroupPanel Ανοικτό
            VW.OptionsView.ShowGroupPanel = True

            'Footer Σύνοψης Μέσα Στο Group
            VW.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded

            'Ενεργοποίηση Συγχώνευσης Κελιών.
            VW.OptionsView.AllowCellMerge = True

            'Επεξεργαστής Σύνοψης Ομαδοποίησης Πεδίων
            VW.OptionsMenu.ShowGroupSummaryEditorItem = False 'Εντολή Κουμπιού

            'Απόκρυψη Εντολής Κουμπιού (Element) Για Εισαγωγή Νέας Σύνοψης Στο Τέλος Του Πίνακα.
            VW.OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
            ' The summary menu items are hidden, so the only totals are the ones built in this
            ' method or brought back by a saved layout.
            VW.OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False

            'Απενεργοποίηση Μενού Στο Footer.
            VW.OptionsMenu.EnableFooterMenu = False

            'Ρύθμιση Εντολής Find Στο Grid.
            'Απόκρυψη Εντολής Find.
            VW.OptionsFind.ShowFindButton = False
            ' With the find panel disallowed and its button hidden, the find behaviour and parser
            ' settings below have no visible effect until the panel is enabled.
            VW.OptionsFind.AllowFindPanel = False

            'Απόκρυψη Κουμπιού Κλεισίματος Του Find Panel.
            VW.OptionsFind.ShowCloseButton = False
            ' Search highlights matching rows instead of filtering out the rows that don't match.
            VW.OptionsFind.Behavior = FindPanelBehavior.Search

            'Γενική Αναζήτηση Σε Όλα Τα Πεδία Του Πίνακα.
            VW.OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed

            'Εμφάνιση Editor Με Το Πάτημα Του Ποντικιού Σε Ενεργό Κελί.
            VW.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused

            '«Απενεργοποίηση» Δυνατότητας Edit Κελιών Του Πίνακα.
            VW.OptionsBehavior.Editable = False

            'ΚΑΝΕΙ ΤΑ ΠΑΝΤΑ READ ONLY.
            VW.OptionsBehavior.ReadOnly = True

            'Επιλογή Περισσοτέρων Από Μία Εγγραφές Του Grid
            VW.OptionsSelection.MultiSelect = True

            'Επιλογή Πολλαπλών Κελιών Όταν Είναι Ενεργοποιημένο Το MultiSelect Του Grid
            VW.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

            'Χωρίς Αντιγραφή Column Headers Κατά Το Copy Στο CLipboard Των Πολλαπλών Γραμμών Του Grid
            VW.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

            'Να Αντικαθιστάται Το Copy / Paste Αυτόματα + 1
            VW.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

            ' -------------------------------------------------------------------
            ' Καθορισμός Συνόψεων Κατά Την Ομαδοποίηση Πεδίων.
            ' -------------------------------------------------------------------
            Dim Synopsis As GridGroupSummaryItem
            ' Both items are only assigned and added in the Else branch, so a restored layout
            ' supplies its own group summaries instead.
            Dim Synopsis_1 As GridGroupSummaryItem

            '*****************************************************
            'Δημιουργία Στηλών Για Τον VW.
            'Στήλες View_Main (Στοιχεία Πωλήσεων / Χρεώσεων)
            Dim Col01 As New BandedGridColumn
            Dim Col02 As New BandedGridColumn
            Dim Col03 As New BandedGridColumn
            Dim Col04 As New BandedGridColumn
            Dim Col05 As New BandedGridColumn
            Dim Col06 As New BandedGridColumn
            Dim Col07 As New BandedGridColumn
            Dim Col08 As New BandedGridColumn
            Dim Col09 As New BandedGridColumn
            Dim Col10 As New BandedGridColumn
            Dim Col12 As New BandedGridColumn
            Dim Col13 As New BandedGridColumn
            Dim Col14 As New BandedGridColumn
            Dim Col15 As New BandedGridColumn
            Dim Col16 As New BandedGridColumn
            Dim Col17 As New BandedGridColumn

            'Στήλες View_Main (Στοιχεία Είδους)
            Dim Col20 As New BandedGridColumn
            Dim Col21 As New BandedGridColumn
            Dim Col22 As New BandedGridColumn
            Dim Col23 As New BandedGridColumn
            Dim Col24 As New BandedGridColumn
            Dim Col25 As New BandedGridColumn
            Dim Col26 As New BandedGridColumn
            Dim Col27 As New BandedGridColumn
            Dim Col28 As New BandedGridColumn
            Dim Col29 As New BandedGridColumn
            Dim Col30 As New BandedGridColumn
            Dim Col31 As New BandedGridColumn
            Dim Col32 As New BandedGridColumn
            Dim Col33 As New BandedGridColumn
            Dim Col34 As New BandedGridColumn
            Dim Col35 As New BandedGridColumn
            Dim Col36 As New BandedGridColumn
            Dim Col37 As New BandedGridColumn
            Dim Col38 As New BandedGridColumn
            Dim Col44 As New BandedGridColumn
            Dim Col45 As New BandedGridColumn
            Dim Col39 As New BandedGridColumn

            'Στήλες View_Main (Στοιχεία Εγγραφής Είδους Αποθήκης)
            Dim Col40 As New BandedGridColumn
            Dim Col41 As New BandedGridColumn
            Dim Col42 As New BandedGridColumn
            Dim Col43 As New BandedGridColumn

            'Δημιουργία/Ορισμός Bands
            Dim Band_1 As New GridBand
            Dim Band_2 As New GridBand
            Dim Band_3 As New GridBand

            '*****************************************************
            'Στήλες View_Main (Στοιχεία Πωλήσεων / Χρεώσεων)
            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col01.FieldName = "Κωδ. Πελάτη"
            Col01.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col02.FieldName = "Επωνυμία Πελάτη"
            Col02.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col03.FieldName = "Ημ. Κίνησης"
            ' The date format only takes effect if the field holds a date value; other types show
            ' unformatted.
            Col03.DisplayFormat.FormatType = FormatType.DateTime
            Col03.DisplayFormat.FormatString = "dd/MM/yyyy"
            Col03.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col04.FieldName = "ΜΚ Παραστατικού Κίνησης"
            ' Hidden columns stay in their band and in the merge list, so the user can show them
            ' and a saved layout can make them visible.
            Col04.Visible = False

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col05.FieldName = "Τύπος Παραστατικού Κίνησης"
            Col05.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col06.FieldName = "Αριθμός Παραστατικού Κίνησης"
            Col06.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col07.FieldName = "Κατάστημα Κίνησης"
            Col07.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col08.FieldName = "Αποθήκη Κίνησης"
            Col08.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col09.FieldName = "Κωδικός Είδους Κίνησης"
            Col09.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col10.FieldName = "Περιγραφή Είδους Κίνησης"
            Col10.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col12.FieldName = "Αιτιολογία Είδους Κίνησης"
            Col12.Visible = False
            ' The memo editor only changes how the text is shown, because the view is neither
            ' editable nor writable.
            Col12.ColumnEdit = Col_Grid_Memo

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col13.FieldName = "Ποσότητα Κίνησης (Τεμαχιακή)"
            Col13.DisplayFormat.FormatType = FormatType.Numeric
            ' "#,0.##" shows at most two decimals and drops trailing zeros, e.g. 1234.5 gives
            ' 1,234.5 and 3 gives 3. The group and decimal signs follow the current culture.
            Col13.DisplayFormat.FormatString = "#,0.##"
            Col13.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col14.FieldName = "Ποσότητα Κίνησης (Αξιακή)"
            Col14.DisplayFormat.FormatType = FormatType.Numeric
            Col14.DisplayFormat.FormatString = "#,0.##"
            Col14.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col15.FieldName = "Αξία Κίνησης (Με Φόρους)"
            Col15.DisplayFormat.FormatType = FormatType.Numeric
            ' "#,0.00 €" always shows two decimals, e.g. 1234.5 gives 1,234.50 €.
            Col15.DisplayFormat.FormatString = "#,0.00 €"
            Col15.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col16.FieldName = "Φ.Π.Α Κίνησης"
            Col16.DisplayFormat.FormatType = FormatType.Numeric
            Col16.DisplayFormat.FormatString = "#,0.00 €"
            Col16.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col17.FieldName = "Τελική Αξία Κίνησης"
            Col17.DisplayFormat.FormatType = FormatType.Numeric
            Col17.DisplayFormat.FormatString = "#,0.00 €"
            Col17.Visible = True

            '*****************************************************
            'Στήλες View_Main (Στοιχεία Είδους)
            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col20.FieldName = "Κωδικός"
            Col20.Visible = False

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col21.FieldName = "Περιγραφή"
            Col21.Visible = False

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col22.FieldName = "Δεύτερη Περιγραφή"
            Col22.Visible = False

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col23.FieldName = "Κατασκευαστής"
            Col23.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col24.FieldName = "Ομάδα"
            Col24.Visible = False

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col25.FieldName = "Υποομάδα"
            Col25.Visible = False

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col26.FieldName = "Barcode"
            Col26.Visible = False

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col27.FieldName = "Κωδικός Εργοστασίου"
            Col27.Visible = False

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col28.FieldName = "Τύπος Είδους"
            Col28.Visible = False

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col29.FieldName = "Φ.Π.Α (%)"
            Col29.DisplayFormat.FormatType = FormatType.Numeric
            ' The rate shows two decimals with no percent sign, e.g. 24 gives 24.00.
            Col29.DisplayFormat.FormatString = "#,0.00"
            Col29.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col30.FieldName = "Τιμή Κόστους"
            Col30.DisplayFormat.FormatType = FormatType.Numeric
            Col30.DisplayFormat.FormatString = "#,0.00 €"
            Col30.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col31.FieldName = "Τιμή Αγοράς"
            Col31.DisplayFormat.FormatType = FormatType.Numeric
            Col31.DisplayFormat.FormatString = "#,0.00 €"
            Col31.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col32.FieldName = "Τιμή Υπερχονδρικής"
            Col32.DisplayFormat.FormatType = FormatType.Numeric
            Col32.DisplayFormat.FormatString = "#,0.00 €"
            Col32.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col33.FieldName = "Τιμή Χονδρικής"
            Col33.DisplayFormat.FormatType = FormatType.Numeric
            Col33.DisplayFormat.FormatString = "#,0.00 €"
            Col33.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col34.FieldName = "Τιμή Λιανικής"
            Col34.DisplayFormat.FormatType = FormatType.Numeric
            Col34.DisplayFormat.FormatString = "#,0.00 €"
            Col34.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col35.FieldName = "Παρακολουθεί Serial Number"
            Col35.Visible = False
            ' The image checkbox editor shows this flag as an icon; the field has to hold a value
            ' the editor can read as checked or unchecked.
            Col35.ColumnEdit = Grid_Image_Checkbox

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col36.FieldName = "Παρακολουθεί Παρτίδες"
            Col36.Visible = False
            Col36.ColumnEdit = Grid_Image_Checkbox

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col37.FieldName = "Ενεργό Για Πωλήσεις"
            Col37.Visible = True
            Col37.ColumnEdit = Grid_Image_Checkbox

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col38.FieldName = "Στυλ"
            Col38.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col44.FieldName = "Μοντέλο"
            Col44.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col45.FieldName = "Τύπος"
            Col45.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col39.FieldName = "Σειρά"
            Col39.Visible = True

            '*****************************************************
            'Στήλες View_Main (Στοιχεία Εγγραφής Είδους Αποθήκης)
            '*****************************************************
            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col40.FieldName = "Ημ. Καταχώρησης"
            Col40.DisplayFormat.FormatType = FormatType.DateTime
            ' The audit dates keep the time down to the second, unlike the movement date, which
            ' shows only the day.
            Col40.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            Col40.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col41.FieldName = "Χρήστης Καταχώρησης"
            Col41.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col42.FieldName = "Ημ. Τελευταίας Τροποποίησης"
            Col42.DisplayFormat.FormatType = FormatType.DateTime
            Col42.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            Col42.Visible = True

            '*****************************************************
            'Ορισμός Της Αρχικής Στήλης Του Πίνακα.
            'Επίσης Ορισμός Μορφής Εμφάνισης Στήλης.
            Col43.FieldName = "Χρήστης Τελευταίας Τροποποίησης"
            Col43.Visible = True

            'Στήλες View_Main (Στοιχεία Πωλήσεων / Χρεώσεων)
            '-------------------------------------------------------------------------------
            'Ορισμός Band.
            'Στοιχεία Πωλήσεων / Χρεώσεων
            Band_1.Caption = "Στοιχεία Κίνησης"
            Band_1.Name = "Στοιχεία Κίνησης"
            ' The VisibleIndex values set the band order from left to right: movement, item,
            ' audit.
            Band_1.VisibleIndex = 0

            'Στήλες View_Main (Στοιχεία Είδους)
            '-------------------------------------------------------------------------------
            'Ορισμός Band.
            'Στοιχεία Είδους
            Band_2.Caption = "Στοιχεία Είδους"
            Band_2.Name = "Στοιχεία Είδους"
            Band_2.VisibleIndex = 1

            'Στήλες View_Main (Στοιχεία Εγγραφής Είδους Αποθήκης)
            '-------------------------------------------------------------------------------
            'Ορισμός Band.
            'Στοιχεία Εγγραφής Είδους Αποθήκης
            Band_3.Caption = "Στοιχεία Εγγραφής Είδους Αποθήκης"
            Band_3.Name = "Στοιχεία Εγγραφής Είδους Αποθήκης"
            Band_3.VisibleIndex = 2
            ' The audit band starts hidden even though its columns are marked visible. Its columns
            ' show only when the band is shown, for example by a restored layout.
            Band_3.Visible = False

            '-------------------------------------------------------------------------------
            'Ορισμός Εικονιδίου Band
            Band_1.ImageOptions.Image = My.Resources.boorder_16x16
            ' The band icons come from the project resources and show in each band header.
            Band_2.ImageOptions.Image = My.Resources.boproduct_16x16
            Band_3.ImageOptions.Image = My.Resources.Record_Info_16x16

            '-------------------------------------------------------------------------------
            'Δημιουργία Του Πίνακα.
            '-------------------------------------------------------------------------------
            Grid_List.ViewCollection.Add(VW)

            '-------------------------------------------------------------------------------
            'Ορισμός Των Bands.
            'Ορισμός Των Bands Στο Banded View που Επιθυμείτε.
            VW.Bands.AddRange(New GridBand() {Band_1, Band_2, Band_3})

            'Ορισμός Των Στηλών Για Κάθε Band Του Banded View.
            'BandView_Main (Στοιχεία Πωλήσεων / Χρεώσεων)
            Band_1.Columns.Add(Col01)
            Band_1.Columns.Add(Col02)
            Band_1.Columns.Add(Col03)
            Band_1.Columns.Add(Col04)
            Band_1.Columns.Add(Col05)
            Band_1.Columns.Add(Col06)
            Band_1.Columns.Add(Col07)
            Band_1.Columns.Add(Col08)
            Band_1.Columns.Add(Col09)
            Band_1.Columns.Add(Col10)
            Band_1.Columns.Add(Col28)
            Band_1.Columns.Add(Col12)
            Band_1.Columns.Add(Col13)
            Band_1.Columns.Add(Col14)
            Band_1.Columns.Add(Col15)
            Band_1.Columns.Add(Col16)
            Band_1.Columns.Add(Col17)

            'BandView_Main (Στοιχεία Είδους)
            Band_2.Columns.Add(Col20)
            Band_2.Columns.Add(Col21)
            Band_2.Columns.Add(Col22)
            Band_2.Columns.Add(Col23)
            Band_2.Columns.Add(Col24)
            Band_2.Columns.Add(Col25)
            Band_2.Columns.Add(Col26)
            Band_2.Columns.Add(Col27)
            Band_2.Columns.Add(Col28)
            Band_2.Columns.Add(Col29)
            Band_2.Columns.Add(Col30)
            Band_2.Columns.Add(Col31)
            Band_2.Columns.Add(Col32)
            Band_2.Columns.Add(Col33)
            Band_2.Columns.Add(Col34)
            Band_2.Columns.Add(Col35)
            Band_2.Columns.Add(Col36)
            Band_2.Columns.Add(Col37)
            Band_2.Columns.Add(Col38)
            Band_2.Columns.Add(Col44)
            Band_2.Columns.Add(Col45)
            Band_2.Columns.Add(Col39)

            'BandView_Main (Στοιχεία Εγγραφής Είδους Αποθήκης)
            Band_3.Columns.Add(Col40)
            Band_3.Columns.Add(Col41)
            Band_3.Columns.Add(Col42)
            Band_3.Columns.Add(Col43)

            '-------------------------------------------------------------------------------
            'Διαμόρφωση Πρώτα Των Στηλών Και Ορισμός Όλων Των Ιδιοτήτων..
            '-------------------------------------------------------------------------------
            'Διαμόρφωση Του Layout (Εάν Υπάρχει).
            Dim Layout = SelteVel_ERP_Manager.Mod_SQL_Functions.Load_Grid_Layout(Me.Name, VW.Name)

            'Έλεγχος Για Αποφυγή Εμφάνισης Του Dialog Σφάλματος.
            'Σημαντικό Σε Περίπτωση Optimization.
            If Layout IsNot Nothing Then
                'Διαμόρφωση Του Layout (Εάν Υπάρχει).
                Dim Layout_Stream = New MemoryStream(Layout)
                ' The restore comes after every column and band has been added to the view, so the
                ' saved layout has columns and bands to map onto; with StoreAllOptions on, it
                ' replaces the defaults that the Else branch would otherwise apply.
                VW.RestoreLayoutFromStream(Layout_Stream)
            Else
                'Ορισμός Χρώματος Των Bands
                Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                ' These colours are only set when there is no saved layout; a saved layout brings
                ' its own header appearance because StoreAppearance is on.
                Band_2.AppearanceHeader.BackColor = Color.SkyBlue
                Band_3.AppearanceHeader.BackColor = Color.PaleTurquoise

                'Μορφοποίηση Των Header Των Bands.
                For i As Integer = 0 To VW.Bands.Count - 1
                    ' This loop covers every band, including the hidden audit band, so its header
                    ' is styled the same way for when it is shown.
                    VW.Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    VW.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                    'Ορισμός Πλάτος / Στούχιση Των Στηλών Του Εκάστοτε Band
                    For j = 0 To VW.Bands(i).Columns.Count - 1
                        ' Each column header copies its band's back colour, so this loop has to
                        ' run after the band colours above are set. Otherwise the headers would
                        ' copy the default colour.
                        VW.Bands(i).Columns.Item(j).AppearanceHeader.BackColor = VW.Bands(i).AppearanceHeader.BackColor
                        VW.Bands(i).Columns.Item(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next

                Next

                'Ορισμός Πλάτος Στηλών Του View_Main (Στοιχεία Πωλήσεων / Χρεώσεων)
                VW.Columns("Κωδ. Πελάτη").Width = Math.Round(50 * MainForm.X_Ratio)
                VW.Columns("Επωνυμία Πελάτη").Width = Math.Round(230 * MainForm.X_Ratio)
                VW.Columns("Ημ. Κίνησης").Width = Math.Round(70 * MainForm.X_Ratio)
                VW.Columns("ΜΚ Παραστατικού Κίνησης").Width = Math.Round(80 * MainForm.X_Ratio)
                VW.Columns("Τύπος Παραστατικού Κίνησης").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Αριθμός Παραστατικού Κίνησης").Width = Math.Round(80 * MainForm.X_Ratio)
                VW.Columns("Κατάστημα Κίνησης").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Αποθήκη Κίνησης").Width = Math.Round(180 * MainForm.X_Ratio)
                VW.Columns("Κωδικός Είδους Κίνησης").Width = Math.Round(70 * MainForm.X_Ratio)
                VW.Columns("Περιγραφή Είδους Κίνησης").Width = Math.Round(200 * MainForm.X_Ratio)
                VW.Columns("Αιτιολογία Είδους Κίνησης").Width = Math.Round(230 * MainForm.X_Ratio)
                VW.Columns("Ποσότητα Κίνησης (Τεμαχιακή)").Width = Math.Round(95 * MainForm.X_Ratio)
                VW.Columns("Ποσότητα Κίνησης (Αξιακή)").Width = Math.Round(95 * MainForm.X_Ratio)
                VW.Columns("Αξία Κίνησης (Με Φόρους)").Width = Math.Round(110 * MainForm.X_Ratio)
                VW.Columns("Φ.Π.Α Κίνησης").Width = Math.Round(110 * MainForm.X_Ratio)
                VW.Columns("Τελική Αξία Κίνησης").Width = Math.Round(110 * MainForm.X_Ratio)

                'Ορισμός Κεντρικής Στοίχισης Στις Στήλες Μέσα Στον Πίνακα.
                'Σύμφωνα Με Ποια Στήλη Υλοποιείται.
                VW.Columns("Κωδ. Πελάτη").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                VW.Columns("Ημ. Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                VW.Columns("Κωδικός Είδους Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                'Ορισμός Πλάτος Στηλών Του View_Main (Στοιχεία Είδους)
                VW.Columns("Κωδικός").Width = Math.Round(70 * MainForm.X_Ratio)
                VW.Columns("Περιγραφή").Width = Math.Round(200 * MainForm.X_Ratio)
                VW.Columns("Δεύτερη Περιγραφή").Width = Math.Round(200 * MainForm.X_Ratio)
                VW.Columns("Κατασκευαστής").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Ομάδα").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Υποομάδα").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Barcode").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Κωδικός Εργοστασίου").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Τύπος Είδους").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Φ.Π.Α (%)").Width = Math.Round(80 * MainForm.X_Ratio)
                VW.Columns("Τιμή Κόστους").Width = Math.Round(80 * MainForm.X_Ratio)
                VW.Columns("Τιμή Αγοράς").Width = Math.Round(80 * MainForm.X_Ratio)
                VW.Columns("Τιμή Υπερχονδρικής").Width = Math.Round(80 * MainForm.X_Ratio)
                VW.Columns("Τιμή Χονδρικής").Width = Math.Round(80 * MainForm.X_Ratio)
                VW.Columns("Τιμή Λιανικής").Width = Math.Round(80 * MainForm.X_Ratio)
                VW.Columns("Παρακολουθεί Serial Number").Width = Math.Round(90 * MainForm.X_Ratio)
                VW.Columns("Παρακολουθεί Παρτίδες").Width = Math.Round(90 * MainForm.X_Ratio)
                VW.Columns("Ενεργό Για Πωλήσεις").Width = Math.Round(90 * MainForm.X_Ratio)
                VW.Columns("Στυλ").Width = Math.Round(100 * MainForm.X_Ratio)
                VW.Columns("Μοντέλο").Width = Math.Round(100 * MainForm.X_Ratio)
                VW.Columns("Τύπος").Width = Math.Round(100 * MainForm.X_Ratio)
                VW.Columns("Σειρά").Width = Math.Round(100 * MainForm.X_Ratio)

                'Ορισμός Πλάτος Στηλών Του View_Main (Στοιχεία Εγγραφής Είδους Αποθήκης)
                VW.Columns("Ημ. Καταχώρησης").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Χρήστης Καταχώρησης").Width = Math.Round(110 * MainForm.X_Ratio)
                VW.Columns("Ημ. Τελευταίας Τροποποίησης").Width = Math.Round(120 * MainForm.X_Ratio)
                VW.Columns("Χρήστης Τελευταίας Τροποποίησης").Width = Math.Round(110 * MainForm.X_Ratio)

                'Ορισμός Κεντρικής Στοίχισης Στις Στήλες Μέσα Στον Πίνακα.
                'Σύμφωνα Με Ποια Στήλη Υλοποιείται.
                VW.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                VW.Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                '*************************
                'Κατασκευή Συνόψεων Στο Βασικό Πίνακα

                'Με Βάση Πιο Πεδίο Θα Γίνει Η Σύνοψη.
                VW.Columns("Ποσότητα Κίνησης (Τεμαχιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
                VW.Columns("Ποσότητα Κίνησης (Αξιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", "{0:0,#.##} Τεμ. "))
                VW.Columns("Αξία Κίνησης (Με Φόρους)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Κίνησης (Με Φόρους)", "{0:0,#.00} € "))
                VW.Columns("Φ.Π.Α Κίνησης").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Κίνησης", "{0:0,#.00} € "))
                VW.Columns("Τελική Αξία Κίνησης").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία Κίνησης", "{0:0,#.00} € "))

                '*******************************************
                'Ορισμός Ιδιοτήτων Στον View (Μορφοποίηση Συνόψεων Ομαδοποίησης)
                VW.GroupSummary.Clear()

                'Ορισμός Γενικών Ρυθμίσεων Της Σύνοψης του View.
                VW.GroupSummary.Add(New GridGroupSummaryItem() With {
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum,
                    .FieldName = "Ποσότητα Κίνησης (Τεμαχιακή)",
                    .ShowInGroupColumnFooter = VW.Columns("Ποσότητα Κίνησης (Τεμαχιακή)"),
                    .DisplayFormat = "{0:0,#.##} Τεμ. "})

                ' ShowInGroupColumnFooter places the sum under this column in each group footer.
                ' With GroupFooterShowMode.VisibleIfExpanded, collapsed groups show no footer.
                VW.GroupSummary.Add(New GridGroupSummaryItem() With {
                .SummaryType = DevExpress.Data.SummaryItemType.Sum,
                .FieldName = "Ποσότητα Κίνησης (Αξιακή)",
                .ShowInGroupColumnFooter = VW.Columns("Ποσότητα Κίνησης (Αξιακή)"),
                .DisplayFormat = "{0:0,#.##} Τεμ. "})

                ' Same footer placement as above, using the currency format with two fixed
                ' decimals.
                VW.GroupSummary.Add(New GridGroupSummaryItem() With {
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum,
                    .FieldName = "Αξία Κίνησης (Με Φόρους)",
                    .ShowInGroupColumnFooter = VW.Columns("Αξία Κίνησης (Με Φόρους)"),
                    .DisplayFormat = "{0:0,#.00} € "})

                VW.GroupSummary.Add(New GridGroupSummaryItem() With {
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum,
                    .FieldName = "Φ.Π.Α Κίνησης",
                    .ShowInGroupColumnFooter = VW.Columns("Φ.Π.Α Κίνησης"),
                    .DisplayFormat = "{0:0,#.00} € "})

                VW.GroupSummary.Add(New GridGroupSummaryItem() With {
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum,
                    .FieldName = "Τελική Αξία Κίνησης",
                    .ShowInGroupColumnFooter = VW.Columns("Τελική Αξία Κίνησης"),
                    .DisplayFormat = "{0:0,#.00} € "})

                'Ορισμός Περισσότερων Της Μίας Σύνοψης Που Απαιτούνται Στο Group
                'Κατά Την Ομαδοποίηση.
                Synopsis = New GridGroupSummaryItem()
                ' This item has no ShowInGroupColumnFooter, so it is shown in the group row text,
                ' e.g. " [Αξία Κίνησης (Με Φόρους) = 1,234.50 € ] ". The same field is therefore
                ' summed once here and once in the group footer.
                With Synopsis
                    .FieldName = "Αξία Κίνησης (Με Φόρους)"
                    .DisplayFormat = " [Αξία Κίνησης (Με Φόρους) = {0:0,#.00} € ] "
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum
                End With

                ' This item is also shown in the group row text, next to the value item above,
                ' e.g. " [Ποσότητα Κίνησης (Αξιακή) = 12.5 Τεμ.] ".
                Synopsis_1 = New GridGroupSummaryItem()
                With Synopsis_1
                    .FieldName = "Ποσότητα Κίνησης (Αξιακή)"
                    .DisplayFormat = " [Ποσότητα Κίνησης (Αξιακή) = {0:0,#.##} Τεμ.] "
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum
                End With

                ' Both row-text summaries are added after the footer summaries and apply to every
                ' grouping level.
                VW.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {Synopsis, Synopsis_1})
            End If

            '-------------------------------------------------------------------------------
            'Ρυθμίσεις Για Την Συγχώνευση Γραμμών Στον Πίνακα.
            For i As Integer = 0 To VW.Columns.Count - 1
                ' This merge reset runs after both branches, so any merge settings from a restored
                ' layout are overwritten on every call and only the columns listed below can
                ' merge.
                VW.Columns.Item(i).OptionsColumn.AllowMerge = DefaultBoolean.False
            Next

            'Συγχώνευση Γραμμών Μόνο Στις Παρακάτω Στήλες.
            VW.Columns("Κωδ. Πελάτη").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Επωνυμία Πελάτη").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Ημ. Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("ΜΚ Παραστατικού Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Τύπος Παραστατικού Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Αριθμός Παραστατικού Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Κατάστημα Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Αποθήκη Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Κατασκευαστής").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Ομάδα").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Υποομάδα").OptionsColumn.AllowMerge = DefaultBoolean.True
            VW.Columns("Τύπος Είδους").OptionsColumn.AllowMerge = DefaultBoolean.True

        Catch ex As Exception
            ' Any failure stops the setup partway, so the view may be left with only some of its
            ' columns, bands or options set. The inner exception is appended only when one exists.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine & _
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), _
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
