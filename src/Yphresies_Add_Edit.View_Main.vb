' Rebuilds the main banded grid view of the services list from scratch on each call. It clears the
' grid's data source, views, columns and bands, sets the view options, creates the columns by
' field name and groups them into four bands. If a layout is saved for this form and view, it is
' restored. Otherwise default colours, widths, an icon rule and footer summaries are applied. Cell
' merging is then set from two form controls, and the Finally block hides the financial band from
' users without the matching permission.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.FormatConditionRuleIconSet
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Yphresies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Because it sets DataSource to Nothing, data must be bound after this runs. The data's column
    ''' names must equal the FieldName strings below, or those columns stay empty.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            'Καθαρισμός της περιοχής εμφάνισης των αποτελεσμάτων
            Grid_List.DataSource = Nothing
            ' Clearing the view collection, then the columns and bands, discards the setup of any
            ' earlier call. Calling the method again therefore does not duplicate columns or
            ' bands.
            Grid_List.ViewCollection.Clear()
            Dim _View_Main As BandedGridView = GV_List
            With _View_Main
                ' This name is half of the key passed to Load_Grid_Layout below, so a different
                ' name looks up a different saved layout.
                .Name = "View_Main"
                .Columns.Clear()

                .Bands.Clear()

                ' Γενικές Ρυθμίσεις για την αποθήκευση της εμφάνισης (Layout) του Πλέγματος
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                '--Να επιτρέπεται η μετακίνηση των Στηλών ή όχι.
                .OptionsCustomization.AllowColumnMoving = True
                '--Να επιτρέπεται η Ταξινόμηση μέσα από την Κεφαλίδα του Πλέγματος ή όχι.
                .OptionsCustomization.AllowSort = True ' False='Δεν επιτρέπουμε την ταξινόμηση από το χρήστη.
                .OptionsCustomization.AllowFilter = False ' 'Δεν επιτρέπουμε τα Φίλτρα από το χρήστη.
                .OptionsCustomization.AllowGroup = False ' 'Δεν επιτρέπουμε την Ομαδοποίηση από το χρήστη.
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                'Δεν μας επιτρέπει να εμφανίσουμε την Περιοχή στην οποία μπορούμε να κάνουμας Ομαδοποιήσεις.
                .OptionsView.ShowGroupPanel = False
                'Να εμφανίζει ή όχι τα Σύνολα στα Footer των Ενοτήτων (Bands).
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = True
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False ' Εμφάνιση του Δυνατότητας Επεξεργασίας Αθροισμάτων.
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False 'Εμφάνιση αρχικής Επιλογής για Προσθήκη ενός νέου Αθροίσματος.
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                'Δεν μας επιτρέπει να εμφανίσουμε Παράθυρο Αναζήτησης δεξιά από Το Επάνω Μέρος του Πλέγματος.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' With both Editable False and ReadOnly True, the grid only displays rows and no
                ' cell editor can change a value.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True  ' Ανεξάρτητα με την παράμετρο "Editable" = False ή True εδώ ορίζουμ Μόνο για Ανάγνωση.
                ' Να επιτρέπει την Πολλαπλή Επιλογή Εγγραφών ή όχι.
                .OptionsSelection.MultiSelect = True
                ' Users select blocks of cells rather than whole rows, and copying them leaves out
                ' the header captions because of the clipboard option below.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
                ' Each FieldName is both the binding key to a data source column and the key used
                ' in the later _View_Main.Columns(...) lookups. A spelling change must be made in
                ' all of these places. Otherwise the lookup returns Nothing and the next member
                ' access throws into the Catch.
                Dim Col_Grid_Numer_Saleinvoice As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' Both active flags share the Col_Grid_Image_Checkbox editor. The customer flag
                ' starts hidden.
                Dim Col_Grid_Col_IsActive As New BandedGridColumn With {.FieldName = "Ενεργή", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                ' Κωδικός Πελάτη
                Dim Col_Grid_Customer_Code As New BandedGridColumn With {.FieldName = "Κωδ. Πελάτη", .Visible = True}
                ' Είναι ενεργός ο Πελάτης ή όχι.
                Dim Col_Grid_IsActiveCustomer As New BandedGridColumn With {.FieldName = "Ενεργός Πελάτης", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}
                ' Επωνυμία Πελάτης
                Dim Col_Grid_Customer_Title As New BandedGridColumn With {.FieldName = "Πελάτης", .Visible = True}
                Dim Col_Grid_Cost_Price As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Col_Grid_Cost_Price.DisplayFormat.FormatType = FormatType.Numeric
                ' The group and decimal separators come from the current culture, so under a Greek
                ' culture 1234.5 shows as 1.234,50 €.
                Col_Grid_Cost_Price.DisplayFormat.FormatString = "#,0.00 €"
                'Τιμή Πώλησης της Υπηρεσίας'
                Dim Col_Grid_Sale_Price As New BandedGridColumn With {.FieldName = "Τιμή Πώλησης", .Visible = True}
                Col_Grid_Sale_Price.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_Sale_Price.DisplayFormat.FormatString = "#,0.00 €"
                Dim Col_Grid_Note_1 As New BandedGridColumn With {.FieldName = "Σχόλια", .Visible = True}
                'Ημερομηνία 1ης Ανανέωσης της Υπηρεσίας
                Dim Col_Grid_Renewal_First_Date As New BandedGridColumn With {.FieldName = "Ημ. 1ης Ανανέωσης", .Visible = True}
                ' Κωδικός της Υπηεσίας
                Dim Col_Grid_Code As New BandedGridColumn With {.FieldName = "Κωδ. Υπηρεσίας", .Visible = True}
                Dim Col_Grid_Name As New BandedGridColumn With {.FieldName = "Περιγραφή Υπηρεσίας", .Visible = True}
                'Σύνολο Χρηματικού Ποσού των Ανανεώσεων της Συνδρομής για το 1ο Έτος που Δημιουργήθηκε η Υπηρεσία
                Dim Col_Grid_First_Renew_Value As New BandedGridColumn With {.FieldName = "Σύνολο Ανανεώσεων", .Visible = True}
                'Σύνολο Χρηματικού Ποσού των Αγορών για το 1ο Έτος που δημιουργήθηκε η Υπηρεσία
                Dim Col_Grid_First_Year_Sale_TotalPurchases_Value As New BandedGridColumn With {.FieldName = "Σύνολο Αγορών", .Visible = True}
                Col_Grid_First_Year_Sale_TotalPurchases_Value.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_First_Year_Sale_TotalPurchases_Value.DisplayFormat.FormatString = "#,0.00 €"
                'Σύνολο Χρηματικού Ποσού της Πώλησης για το 1ο έτος που Δημιουργήθηκε η Υπηρεσία
                Dim Col_Grid_First_Year_Sale_Total_Sales_Value As New BandedGridColumn With {.FieldName = "Σύνολο Πωλήσεων", .Visible = True}
                Col_Grid_First_Year_Sale_Total_Sales_Value.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_First_Year_Sale_Total_Sales_Value.DisplayFormat.FormatString = "#,0.00 €"
                'Σύνολο Κέρδους της Πώλησης για το 1ο έτος που Δημιουργήθηκε η Υπηρεσία
                Dim Col_Grid_First_Year_Sale_Total_Earnings_Value As New BandedGridColumn With {.FieldName = "Σύνολο Κέρδους", .Visible = True}
                Col_Grid_First_Year_Sale_Total_Earnings_Value.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_First_Year_Sale_Total_Earnings_Value.DisplayFormat.FormatString = "#,0.00 €"
                'Σύνολο Ποσοστό Κέρδους της Πώλησης για το 1ο έτος που Δημιουργήθηκε η Υπηρεσία
                Dim Col_Grid_First_Year_Sale_Total_Earnings_Percentage_Value As New BandedGridColumn With {.FieldName = "Ποσοστό Κέρδους", .Visible = True}
                Col_Grid_First_Year_Sale_Total_Earnings_Percentage_Value.DisplayFormat.FormatType = FormatType.Numeric
                ' The p2 format multiplies by 100, so a stored 0.2534 shows as 25.34 %. This
                ' column is therefore expected to hold a fraction, which the icon thresholds below
                ' also assume.
                Col_Grid_First_Year_Sale_Total_Earnings_Percentage_Value.DisplayFormat.FormatString = "p2"
                Dim Col_Grid_Datetime_Insert As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Col_Grid_Datetime_Insert.DisplayFormat.FormatType = FormatType.DateTime
                Col_Grid_Datetime_Insert.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Dim Col_Grid_User_Insert As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Grid_Datetime_Edit As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Col_Grid_Datetime_Edit.DisplayFormat.FormatType = FormatType.DateTime
                Col_Grid_Datetime_Edit.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Dim Col_Grid_User_Edit As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                ' The variable numbers do not follow display order: Band_3 is shown second and
                ' Band_2, the financial band, third. Band_5 starts hidden. Band_2's Name must
                ' match the string looked up in the Finally block.
                Dim Band_1 As New GridBand With {.Caption = "Στοιχεία Συνδρομών (Υπηρεσίας)", .Name = "Στοιχεία Συνδρομών (Υπηρεσίας)", .VisibleIndex = 1}
                Dim Band_3 As New GridBand With {.Caption = "Στοιχεία Υπηρεσιας", .Name = "Στοιχεία Υπηρεσίας", .VisibleIndex = 2}
                Dim Band_2 As New GridBand With {.Caption = "Στοιχεία Οικονομικά", .Name = "Στοιχεία Οικονομικά", .VisibleIndex = 3}
                Dim Band_5 As New GridBand With {.Caption = "Στοιχεία Εγγραφής Συνδρομών", .Name = "Στοιχεία Εγγραφής Συνδρομών", .VisibleIndex = 4, .Visible = False}
                'Εικονίδια που θα εμφανίζονται στην αριστερή πλευρά της κεφαλίδας της Ενότητας - Band. 
                Band_1.ImageOptions.Image = My.Resources.agendaview_16x16
                Band_3.ImageOptions.Image = My.Resources.differentoddevenpages_16x16
                Band_2.ImageOptions.Image = My.Resources.currency_16x16
                Band_5.ImageOptions.Image = My.Resources.Record_Info_16x16
                ' The view goes back into the collection emptied at the start, so the grid holds
                ' it again before the bands and columns are attached.
                Grid_List.ViewCollection.Add(_View_Main)
                'Eνότητες (Bands)
                .Bands.AddRange(New GridBand() {Band_1, Band_3, Band_2, Band_5})
                'Στήλες
                Band_1.Columns.Add(Col_Grid_Numer_Saleinvoice)
                Band_1.Columns.Add(Col_Grid_Col_IsActive)
                Band_1.Columns.Add(Col_Grid_Customer_Code)
                Band_1.Columns.Add(Col_Grid_IsActiveCustomer)
                Band_1.Columns.Add(Col_Grid_Customer_Title)
                Band_1.Columns.Add(Col_Grid_Cost_Price)
                Band_1.Columns.Add(Col_Grid_Sale_Price)
                Band_1.Columns.Add(Col_Grid_Note_1)
                Band_1.Columns.Add(Col_Grid_Renewal_First_Date)
                Band_3.Columns.Add(Col_Grid_Code)
                Band_3.Columns.Add(Col_Grid_Name)
                Band_2.Columns.Add(Col_Grid_First_Renew_Value)
                Band_2.Columns.Add(Col_Grid_First_Year_Sale_TotalPurchases_Value)
                Band_2.Columns.Add(Col_Grid_First_Year_Sale_Total_Sales_Value)
                Band_2.Columns.Add(Col_Grid_First_Year_Sale_Total_Earnings_Value)
                Band_2.Columns.Add(Col_Grid_First_Year_Sale_Total_Earnings_Percentage_Value)
                'Στήλες
                Band_5.Columns.Add(Col_Grid_Datetime_Insert)
                Band_5.Columns.Add(Col_Grid_User_Insert)
                Band_5.Columns.Add(Col_Grid_Datetime_Edit)
                Band_5.Columns.Add(Col_Grid_User_Edit)
                'Ανάκτηση της τελευταίας αποθηκευμένης Εμφάνισης (Layout) του Πλέγματος και αν δεν υπάρχει αποθηκευμένο Layout τότε να χρησιμοποίήσει η παρακάτω Προεπιλεγμένη Μορφή
                Dim So_Layout As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, _View_Main.Name)
                If So_Layout IsNot Nothing Then
                    Dim ms As New MemoryStream(So_Layout)
                    ' A restored layout skips every default below. Changes to widths, colours,
                    ' summaries or the icon rule therefore only reach users with no saved layout.
                    _View_Main.RestoreLayoutFromStream(ms)
                Else
                    ' Band colours are set before the loop because the loop copies each band's
                    ' header colour onto its own column headers.
                    Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_3.AppearanceHeader.BackColor = Color.Bisque
                    Band_2.AppearanceHeader.BackColor = Color.LightYellow
                    Band_5.AppearanceHeader.BackColor = Color.SkyBlue

                    ' The loop covers all four bands, including the hidden Band_5, so its headers
                    ' are styled too if a user shows it.
                    For i = 0 To _View_Main.Bands.Count - 1
                        _View_Main.Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        _View_Main.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For j = 0 To _View_Main.Bands(i).Columns.Count - 1
                            _View_Main.Bands(i).Columns(j).AppearanceHeader.BackColor = _View_Main.Bands(i).AppearanceHeader.BackColor
                            _View_Main.Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center ' Για οριζόντια στοίχηση
                        Next
                    Next
                    'Προσαρμογή Εμφάνισης του Πλέγματος με την προσθήκη Κατανεμημένων Συνόλων.
                    'Έγχρωμο Εικονίδιο Βέλους (Green=Καλά, Blue=Χαλα)
                    Dim Icon_1 As New FormatConditionIconSetIcon With {.Value = 0.75D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    Icon_1.PredefinedName = "Arrows4_1.png"
                    'Γκρι Εικονίδιο Βέλους (Green=Καλά, Blue=Χαλα)
                    Dim Icon_2 As New FormatConditionIconSetIcon With {.Value = 0.5D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    Icon_2.PredefinedName = "Arrows4_2.png"
                    'Έγχρωμο Εικονίδιο Βέλους (Green=Καλά, Blue=Χαλα)
                    Dim Icon_3 As New FormatConditionIconSetIcon With {.Value = 0.25D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    Icon_3.PredefinedName = "Arrows4_3.png"
                    'Γκρι Εικονίδιο Βέλους (Green=Καλά, Blue=Χαλα)
                    Dim Icon_4 As New FormatConditionIconSetIcon With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    Icon_4.PredefinedName = "Arrows4_4.png"
                    'Όρισμα μεταβλητής για την Εισαγωγή Κανόνα.
                    Dim rule1 As New FormatConditionRuleIconSet With {.IconSet = New FormatConditionIconSet}
                    rule1.AllowAnimation = DefaultBoolean.True
                    With rule1.IconSet
                        .ValueType = FormatConditionValueType.Number
                        ' Trace: 0.6 is below 0.75 but at least 0.5, so it gets the Arrows4_2
                        ' icon, and 0.1 gets Arrows4_4. A negative margin reaches none of the four
                        ' thresholds.
                        .Icons.AddRange(New FormatConditionIconSetIcon() {Icon_1, Icon_2, Icon_3, Icon_4})
                    End With
                    'Προσθήκη του Εικονιδίου στο Στοιχείο της εφαρμογής Κανόνα στο Πεδίο "Ποσοστό Κέρδους".
                    Dim fr_2 As New GridFormatRule With {.Column = _View_Main.Columns("Ποσοστό Κέρδους")}
                    fr_2.Rule = rule1
                    _View_Main.FormatRules.Add(fr_2)
                    ' Each default width is multiplied by MainForm.X_Ratio, and the product
                    ' becomes an integer pixel width. With a ratio of 1.5, for example, 80 becomes
                    ' 120 and 295 becomes about 442.
                    _View_Main.Columns("Κωδ.").Width = 80 * MainForm.X_Ratio
                    _View_Main.Columns("Ενεργή").Width = 50 * MainForm.X_Ratio
                    _View_Main.Columns("Κωδ. Πελάτη").Width = 60 * MainForm.X_Ratio
                    _View_Main.Columns("Ενεργός Πελάτης").Width = 60 * MainForm.X_Ratio
                    _View_Main.Columns("Πελάτης").Width = 295 * MainForm.X_Ratio
                    _View_Main.Columns("Τιμή Αγοράς").Width = 65 * MainForm.X_Ratio
                    _View_Main.Columns("Τιμή Πώλησης").Width = 65 * MainForm.X_Ratio
                    _View_Main.Columns("Σχόλια").Width = 200 * MainForm.X_Ratio
                    _View_Main.Columns("Ημ. 1ης Ανανέωσης").Width = 75 * MainForm.X_Ratio
                    ' Code, customer code and date columns are centred. Other text keeps the
                    ' default alignment.
                    _View_Main.Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    _View_Main.Columns("Κωδ. Πελάτη").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    _View_Main.Columns("Ημ. 1ης Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    _View_Main.Columns("Κωδ. Υπηρεσίας").Width = 60 * MainForm.X_Ratio
                    _View_Main.Columns("Περιγραφή Υπηρεσίας").Width = 190 * MainForm.X_Ratio
                    _View_Main.Columns("Κωδ. Υπηρεσίας").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    _View_Main.Columns("Σύνολο Ανανεώσεων").Width = 80 * MainForm.X_Ratio
                    _View_Main.Columns("Σύνολο Αγορών").Width = 110 * MainForm.X_Ratio
                    _View_Main.Columns("Σύνολο Πωλήσεων").Width = 110 * MainForm.X_Ratio
                    _View_Main.Columns("Σύνολο Κέρδους").Width = 110 * MainForm.X_Ratio
                    _View_Main.Columns("Ποσοστό Κέρδους").Width = 90 * MainForm.X_Ratio
                    _View_Main.Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    _View_Main.Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    _View_Main.Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    _View_Main.Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    _View_Main.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center ' Για οριζόντια στοίχηση
                    _View_Main.Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center ' Για οριζόντια στοίχηση
                    ' A Count summary on the code column shows the row count in the footer, for
                    ' example "# 42 # " for 42 rows.
                    _View_Main.Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    _View_Main.Columns("Σύνολο Ανανεώσεων").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Ανανεώσεων", "# {0} # "))
                    ' A Custom summary item shows only the value set for it by the view's custom
                    ' summary event. Unlike the Sum items on renewals and sales, the grid does not
                    ' compute it on its own.
                    _View_Main.Columns("Σύνολο Αγορών").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Σύνολο Αγορών", "{0:0,#.00} € "))
                    _View_Main.Columns("Σύνολο Πωλήσεων").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Πωλήσεων", "{0:0,#.00} € "))
                    _View_Main.Columns("Σύνολο Κέρδους").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Σύνολο Κέρδους", "{0:0,#.00} € "))
                    _View_Main.Columns("Ποσοστό Κέρδους").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Ποσοστό Κέρδους", "{0:0,#.00} % "))
                End If
                ' This runs after either branch, so merging always comes from the current controls
                ' and never from a saved layout. First, every column stops merging.
                For Each column As BandedGridColumn In _View_Main.Columns
                    column.OptionsColumn.AllowMerge = DefaultBoolean.False
                Next
                'Ορισμός Ανάμειξης Τιμών στις Συνολικές Γραμμές. 
                Col_Grid_First_Year_Sale_TotalPurchases_Value.OptionsColumn.AllowMerge = If(CHK_Katakermatismos.Checked Or RDG_Typos.EditValue.ToString = "2", DefaultBoolean.True, DefaultBoolean.False)
                Col_Grid_First_Year_Sale_Total_Earnings_Value.OptionsColumn.AllowMerge = If(CHK_Katakermatismos.Checked Or RDG_Typos.EditValue.ToString = "2", DefaultBoolean.True, DefaultBoolean.False)
                Col_Grid_First_Year_Sale_Total_Earnings_Percentage_Value.OptionsColumn.AllowMerge = If(CHK_Katakermatismos.Checked Or RDG_Typos.EditValue.ToString = "2", DefaultBoolean.True, DefaultBoolean.False)
            End With
        Catch ex As Exception
            ' The error is shown, with any inner exception, and not rethrown. The caller carries
            ' on with whatever part of the view was built.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Απόκρυψη Ενότητας - Μπάντας με Οικονομικά στοιχεία αν δεν έχει δικαιώματα σε αυτά ο Χρήστης.
            ' It runs in Finally, so an exception earlier in the method does not skip it.
            Dim Band_2 = GV_List.Bands("Στοιχεία Οικονομικά")
            ' The lookup by band name returns Nothing if the band was never added, for example
            ' when an exception struck before AddRange. AndAlso then skips the permission query.
            If Band_2 IsNot Nothing AndAlso Mod_SQL_Functions.Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Διαχείριση Υπηρεσίας -> Προβολή Extra Οικονομικών Στοιχείων") = False Then
                ' Hiding the columns and dropping them from the customization form keeps users
                ' from bringing the financial columns back into view after the band is gone.
                For Each column As BandedGridColumn In Band_2.Columns
                    column.Visible = False
                    column.OptionsColumn.ShowInCustomizationForm = False
                Next
                ' Removal happens after any layout restore, so a saved layout that contains this
                ' band cannot show it to a user without the right.
                GV_List.Bands.Remove(Band_2)
            End If
        End Try
    End Sub

End Class
