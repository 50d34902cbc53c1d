Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Partial Public Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    '------------------------------------------------------------------------------------------------------------------------
    ' Ορισμός Global Μεταβλητών για τα DataSets (Θα είναι ίδιο σε όλα τα forms και δεν θα πειραχτεί)
    ' ----> (Το TMP_DataSet χρησιμοποιείτε σαν προσωρινός πίνακας δεδομένων για αυτό και είναι fix - prepared)
    '------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------
    ' Ορισμός Ολικών Μεταβλητών για το κύριο SQL Query και για το CheckBox (Image Style)
    '------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------
    ' Αρχικοποίηση (Δημιουργία και μορφοποίηση Columns) για το View Main
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Fr_Arxikopoihsh_View_Main()
        ' Builds the bands and columns of GV_List, then applies either the user's saved layout or
        ' the defaults. It runs again from BTN_Restore_Layout_ItemClick on the same view, which is
        ' why views, columns and bands are cleared first. Without that, a second run would add
        ' each column and band again. It leaves DataSource at Nothing, so a data load has to
        ' follow.
        Try
            '-------------------------------------------------------------------------------
            ' Καθαρισμός GridControl από δυνατότητα προβολής DataView και παραμέτρων εμφάνισης
            '-------------------------------------------------------------------------------
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            '----------------------------------------------------------------------------------------------------------------------------------
            ' Αρχικοποίηση & Μορφοποίηση Παρουσίασης View_Main
            '----------------------------------------------------------------------------------------------------------------------------------
            With GV_List
                '---------------------------------------------------------------------------------------
                ' Ονομασία του View και καθαρισμός 
                '---------------------------------------------------------------------------------------
                .Name = "View_Main"
                .Columns.Clear()    ' Καθαρισμός του GridView από Columns
                .Bands.Clear()      ' Καθαρισμός του Control από Bands

                '---------------------------------------------------------------------------------------
                ' Παράμετροι εμφάνισης του Layout (Εμφάνιση περιεχομένων)
                '---------------------------------------------------------------------------------------
                .OptionsLayout.StoreAllOptions = True               ' OPTIONS:   ΟΛΕΣ (One True = Ολες)
                ' These flags decide what a saved layout carries and what RestoreLayoutFromStream
                ' reads back. Turning one off means that part is no longer kept in stored layouts.
                .OptionsLayout.Columns.StoreAppearance = True       ' COLUMN:    ΜΟΡΦΟΠΟΙΗΣΗ ΚΕΛΙΩΝ ΣΤΗΛΩΝ 
                .OptionsLayout.StoreVisualOptions = True            ' VIEWS:     ΜΟΡΦΟΠΟΙΗΣΗ ΚΕΛΙΩΝ ΟΜΑΔΩΝ ΣΤΗΛΩΝ - ΧΑΡΑΚΤΗΡΙΣΤΙΚΑ VIEW
                .OptionsLayout.StoreAppearance = True               ' APPEARANCE: ΜΟΡΦΟΠΟΙΗΣΗ ΓΡΑΜΜΑΤΟΣΕΙΡΩΝ ζΑΣΕΙ ΣΥΝΘΗΚΩΝ - APPEARANCEFORMAT
                .OptionsLayout.StoreDataSettings = True             ' UNKNOWN2:   ΔΕΔΟΜΕΝΑ ΡΥΘΜΙΣΕΩΝ ΣΤΗΛΩΝ
                .OptionsLayout.StoreFormatRules = True              ' FORMATRULES: ΜΟΡΦΟΠΟΙΗΜΕΝΕΣ ΓΡΑΜΜΑΤΟΣΕΙΡΕΣ ΒΑΣΕΙ ΣΥΝΘΗΚΩΝ - FORMAT RULES 

                .Appearance.FocusedRow.ForeColor = Color.Blue       ' Μορφοποίηση γραμματοσειράς ενεργής γραμμής σε Μπλέ χρώμα

                '----------------------------------------------------------------------------
                ' Ενεργοποίηση Εκτύπωσης για το συγκεκριμένο Grid View Printing
                '----------------------------------------------------------------------------
                .OptionsPrint.PrintDetails = True

                '---------------------------------------------------------------------------------------
                ' Παράμετροι επιτρεπόμενων λειτουργιών 
                '---------------------------------------------------------------------------------------
                .OptionsCustomization.AllowColumnMoving = True      ' Να επιτρέπεται το Move όλων των Columns

                .OptionsCustomization.AllowSort = True             ' Να επιτρέπεται το Sort όλων των Columns
                .OptionsCustomization.AllowFilter = False           ' Να μη μπορούν να προστεθούν Columns στο Filter
                .OptionsCustomization.AllowGroup = True            ' Να χρησιμοποιηθεί το Group όλων των Columns (True = Ναι / False = Οχι)
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways ' Να εμφανίζονται στα Cell τα Buttons για κάθε Column

                '---------------------------------------------------------------------------------------
                '  Customization του Grid για την εμφάνιση του Control από το Χρήστη 
                '---------------------------------------------------------------------------------------
                .OptionsView.ColumnAutoWidth = False                                            ' Το μέγεθος του Column να μην προσαρμόζεται αυτόματα στο Grid
                .OptionsView.RowAutoHeight = True                                               ' Αυτόματη αλλαγή μεγέθους γραμμής
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True                                                  ' Εμφάνιση του Footer Summary
                .OptionsView.ShowGroupPanel = True                                              ' Εμφάνιση του γκρουπ πάνελ
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded        ' Εμφάνιση του Group Footer Summary σε καθε ανοιχτό Group
                .OptionsView.AllowCellMerge = False                                             ' Συγχώνευση κελιών
                .OptionsView.EnableAppearanceEvenRow = True                                     ' Να εφαρμοστεί αλλαγή χρώματος και στο ZEBRA Even Rows

                '---------------------------------------------------------------------------------------
                ' Επικεφαλίδα - Εμφάνιση Επιλογών στο Κύριο Group Footer του Grid
                ' Εμφάνιση, Ανανέωση, Επαναφορά στην αρχική κατάσταση και Εμφάνιση Group Footer
                '---------------------------------------------------------------------------------------
                .OptionsMenu.ShowGroupSummaryEditorItem = False         ' Εμφάνιση επιλογής - κουμπιού (Group Footer Editor Item)
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False  ' Απόκρυψη επιλογής - κουμπιού (Choose Summary Item)
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False    ' Απόκρυψη Ομαδοποίησης στο Select Summary Items
                .OptionsMenu.EnableFooterMenu = False                   ' Απενεργοποίηση να εμφανίζοντε τα Options πάνω στο Group Footer
                .OptionsMenu.ShowConditionalFormattingItem = False      ' Απενεργοποίηση να εμφανίζεται το Menu Conditional Formating

                '---------------------------------------------------------------------------------------
                ' Εμφάνιση Panel αναζήτησης  & Παράμετροι λειτουργίας πάνελ αναζήτησης
                '---------------------------------------------------------------------------------------
                .OptionsFind.ShowFindButton = False                         ' Απενεργοποίηση εμφάνισης πάνελ αναζήτησης από το κουμπί (Button)
                .OptionsFind.AllowFindPanel = False                         ' Απενεργοποίηση Εμφάνισης Panel Αναζήτησης
                .OptionsFind.ShowCloseButton = False                        ' Απενεργοποίηση εμφάνισης του κουμπιού κλεισίματος;
                .OptionsFind.Behavior = FindPanelBehavior.Search            ' Search (Επισήμανση αποτελεσμάτων). Αλλιώς: FindPanelBehavior.Filter (Φίλτρο)
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed      ' Να εμφανίζονται τα αποτελέσματα με βάση την επιλογή

                '---------------------------------------------------------------------------------------
                ' Παράμετροι Επεξεργασίας Κελιών GRID 
                '---------------------------------------------------------------------------------------
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused    ' Τρόπος επεξεργασίας Κελιού (Με το που γίνει εστίαση στο κελί = Ενεργοποίηση (MouseDownFocused) 
                ' With editing off and the view read-only, the two check columns only display the
                ' flags and cannot be toggled.
                .OptionsBehavior.Editable = False                                   ' Να μην επιτρέπεται σε γενικές γραμμές να γίνουν αλλαγές τιμών. 
                .OptionsBehavior.ReadOnly = True                                    ' Να είναι μόνο ανάγνωσης και τίποτα άλλο

                '---------------------------------------------------------------------------------------
                ' Επιτρέπεται επιλογή Γραμμών και Μορφοποίηση Γραμμών Grid
                '---------------------------------------------------------------------------------------
                .OptionsSelection.MultiSelect = True
                ' Cell selection lets users mark a block of cells with Ctrl or Shift + Click.
                ' Because CopyColumnHeaders is off, Ctrl+C copies only the values.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect                    ' Κλασσική Πολλαπλή επιλογή Ctrl / Shift + Click

                '-------------------------------------------------------------------
                ' Δεν γίνεται Copy του Column Header (Copy χωρίς Column Name)
                '-------------------------------------------------------------------
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                '----------------------------------------------------------------------------------------------------------------------------------
                ' Emaneide Columns kai Band, kai Apaitoymenes rythmiseis orismenonImage (SVG) sto Compatible Theme 
                '----------------------------------------------------------------------------------------------------------------------------------
                Dim Col_1 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Κωδ.",
                        .Visible = True
                }

                ' Each FieldName must match a column alias of the query in Fr_Load_SQL_Query
                ' exactly, and the Columns("...") lookups in the defaults below use the same text.
                ' A mismatch leaves the column empty. A lookup that finds nothing returns Nothing,
                ' so setting its Width throws and the Catch below reports it.
                Dim Col_2 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Κωδ. Αποθήκης",
                        .Visible = True
                }

                Dim Col_3 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Αποθήκη",
                        .Visible = True
                }

                Dim Col_4 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Κωδ. Καταστήματος",
                        .Visible = True
                }

                Dim Col_5 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Κατάστημα",
                        .Visible = True
                }

                Dim Col_6 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Έτος Απογραφής",
                        .Visible = True
                }

                Dim Col_7 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Περιγραφή Απογραφής",
                        .Visible = True
                }

                Dim Col_8 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Σχόλια Απογραφής",
                        .Visible = True
                }

                Dim Col_9 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Κόστος (Αποθήκης)",
                        .Visible = True
                }

                Dim Col_10 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Κόστος (Φυσικής Απογραφής)",
                        .Visible = True
                }

                ' The value bound here is the text '1' or '0' from the query, not a boolean. A
                ' change of type in the query has to be matched in Col_Grid_Image_Checkbox.
                Dim Col_11 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Online Απογραφή",
                        .Visible = True,
                        .ColumnEdit = Col_Grid_Image_Checkbox
                }

                Dim Col_12 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Ολοκληρωμένη",
                        .Visible = True,
                        .ColumnEdit = Col_Grid_Image_Checkbox
                }

                Col_6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Two fixed decimals with thousands grouping, so 1234.5 shows as "1,234.50 €". The
                ' separators follow the current culture.
                Col_9.DisplayFormat.FormatString = "#,0.00 €"
                Col_10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_10.DisplayFormat.FormatString = "#,0.00 €"

                Dim Col_13 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Ημ. Καταχώρησης",
                        .Visible = True
                }

                Dim Col_14 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Χρήστης Καταχώρησης",
                        .Visible = True
                }

                Dim Col_15 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Ημ. Τελευταίας Τροποποίησης",
                        .Visible = True
                }

                Dim Col_16 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Χρήστης Τελευταίας Τροποποίησης",
                        .Visible = True
                }

                Col_13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                ' A 24-hour clock with seconds, so an afternoon entry shows as 14:05:09.
                Col_13.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col_15.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' Name is kept equal to Caption. A saved layout identifies bands by Name, so
                ' renaming one leaves stored layouts without a match for it.
                Dim Band_1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                        .Caption = "Στοιχεία Απογραφής",
                        .Name = "Στοιχεία Απογραφής",
                        .VisibleIndex = 1
                }

                Dim Band_2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                        .Caption = "Στοιχεία Εγγραφής Είδους",
                        .Name = "Στοιχεία Εγγραφής Είδους",
                        .VisibleIndex = 2
                }

                Band_1.ImageOptions.Image = My.Resources.boproduct_16x16
                Band_2.ImageOptions.Image = My.Resources.Record_Info_16x16

                '----------------------------------------------------------------------------------------------------------------------------------
                ' Αντιστοιχεί το View με το  Grid Control
                '----------------------------------------------------------------------------------------------------------------------------------
                Grid_List.ViewCollection.Add(GV_List)

                '-------------------------------------------------------------------------------------------
                ' Προσθέτει τα Columns και Band στο GRID και κάνει τις τελικές αρχικοποιήσεις στο GridView
                ' 1. Συνδέει τα Columns και Band με το GridView
                ' 2. Ανάγνωση αρχείου παραμέτρων εμφάνισης GridView - Layout
                ' 3. Επαναφορά και Μορφοποίηση Αρχικής ή του GridView απο το αρχείο Layout
                '-------------------------------------------------------------------------------------------
                .Bands.AddRange(New GridBand() {Band_1, Band_2})

                Band_1.Columns.Add(Col_1)
                Band_1.Columns.Add(Col_2)
                Band_1.Columns.Add(Col_3)
                Band_1.Columns.Add(Col_4)
                Band_1.Columns.Add(Col_5)
                Band_1.Columns.Add(Col_6)
                Band_1.Columns.Add(Col_7)
                Band_1.Columns.Add(Col_8)
                Band_1.Columns.Add(Col_9)
                Band_1.Columns.Add(Col_10)
                Band_1.Columns.Add(Col_11)
                Band_1.Columns.Add(Col_12)

                ' The audit columns, with entry and last-change date and user, sit in the second
                ' band.
                Band_2.Columns.Add(Col_13)
                Band_2.Columns.Add(Col_14)
                Band_2.Columns.Add(Col_15)
                Band_2.Columns.Add(Col_16)


                '---------------------------------------------------------------------------------------
                ' Φορτώνει τις αποθηκευμένες ρυθμίσεις εμφάνισης του Grid και τις εφαρμόζει
                '---------------------------------------------------------------------------------------
                Dim Grid_Layout As Byte() = LOAD_GRID_LAYOUT(Me.Name, .Name)

                ' A saved layout is keyed by this form's Name and the view name "View_Main" set
                ' above. DELETE_GRID_LAYOUT in Restore Layout uses the same pair. When nothing is
                ' stored the result is Nothing and the defaults in the Else branch apply.
                If Grid_Layout IsNot Nothing Then
                    ' Αν υπάρχουν ρυθμίσεις Layout τότε τις εφαρμόζει αυτόματα στο Grid View
                    Dim ms As New IO.MemoryStream(Grid_Layout)
                    ' The restore comes after the bands and columns exist, so the stored settings
                    ' can attach to them. When a layout is restored, none of the widths, colors or
                    ' summaries below are applied. Changes to those defaults therefore reach a
                    ' user only after Restore Layout.
                    Grid_List.FocusedView.RestoreLayoutFromStream(ms)
                Else
                    '----------------------------------------------------------------------------------------------------------------------------------
                    ' Μορφοποίηση Columns
                    ' Customization του Layout για την εμφάνιση του Control από το Χρήστη. Θέτω τις Default ρυθμίσεις
                    ' (Καθορισμός ρυθμίσεων στην αρχικοποίηση μόνο για το ΠΡΩΤΟ TAB ή το Παράθυρο παρουσίασης)
                    '----------------------------------------------------------------------------------------------------------------------------------
                    '----------------------------------------------------------------------------------------------------------------------------------
                    ' Καθορισμός ρυθμίσεων στην αρχικοποίηση μόνο για το ΠΡΩΤΟ TAB ή το Παράθυρο παρουσίασης
                    '----------------------------------------------------------------------------------------------------------------------------------
                    Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_2.AppearanceHeader.BackColor = Color.SkyBlue

                    ' The band colors are set just above so this loop can copy each band's header
                    ' color onto its column headers. The Bisque headers of the two cost columns
                    ' are set after the loop because the loop would otherwise overwrite them.
                    For A As Integer = 0 To .Bands.Count - 1

                        .Bands(A).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(A).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For B As Integer = 0 To .Bands(A).Columns.Count - 1
                            ' Καθορισμός ΒΑΣΗΣ Columns
                            .Bands(A).Columns(B).AppearanceHeader.BackColor = .Bands(A).AppearanceHeader.BackColor
                            .Bands(A).Columns(B).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next

                    Next

                    ' Πλάτος Columns
                    .Columns("Κωδ.").Width = 80 * (MainForm.X_Ratio)
                    ' Widths scale by MainForm.X_Ratio and the product is stored as an Integer
                    ' width. With a ratio of 1.25, 80 becomes 100 and 190 × 1.25 = 237.5 becomes
                    ' 238.
                    .Columns("Κωδ. Αποθήκης").Width = 80 * (MainForm.X_Ratio)
                    .Columns("Αποθήκη").Width = 190 * (MainForm.X_Ratio)
                    .Columns("Κωδ. Καταστήματος").Width = 80 * (MainForm.X_Ratio)
                    .Columns("Κατάστημα").Width = 270 * (MainForm.X_Ratio)
                    .Columns("Έτος Απογραφής").Width = 70 * (MainForm.X_Ratio)
                    .Columns("Περιγραφή Απογραφής").Width = 250 * (MainForm.X_Ratio)
                    .Columns("Σχόλια Απογραφής").Width = 250 * (MainForm.X_Ratio)
                    .Columns("Κόστος (Αποθήκης)").Width = 130 * (MainForm.X_Ratio)
                    .Columns("Κόστος (Φυσικής Απογραφής)").Width = 130 * (MainForm.X_Ratio)
                    .Columns("Online Απογραφή").Width = 90 * (MainForm.X_Ratio)
                    .Columns("Ολοκληρωμένη").Width = 90 * (MainForm.X_Ratio)

                    ' Μορφοποίση Κελιού (Επίπεδο Column Cell). Δεν αλλάζει την UnBound Column Value.
                    .Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδ. Αποθήκης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδ. Καταστήματος").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Έτος Απογραφής").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Columns("Ημ. Καταχώρησης").Width = 120 * (MainForm.X_Ratio)
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * (MainForm.X_Ratio)
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * (MainForm.X_Ratio)
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * (MainForm.X_Ratio)

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Columns("Κόστος (Αποθήκης)").AppearanceHeader.BackColor = Color.Bisque
                    .Columns("Κόστος (Φυσικής Απογραφής)").AppearanceHeader.BackColor = Color.Bisque

                    '----------------------------------------------------------------------------------------------------------------------------------
                    ' ΟΡΙΣΜΟΣ ΣΥΝΑΡΤΗΣΕΩΝ FOOTER SUMMARY  (Πρώτο είναι στο Cell Footer και το Δεύτερο στο Group Cell Footer
                    '----------------------------------------------------------------------------------------------------------------------------------
                    .Columns("Κωδ.").Summary.Add(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # ")
                    ' For 12 rows the footer count shows "# 12 # ". The sum format "#,0.##" groups
                    ' thousands and drops trailing decimal zeros, so 1234.5 shows as "1,234.5 €".
                    ' The cells use "#,0.00" and show "1,234.50 €". In both cases the separators
                    ' follow the current culture.
                    .Columns("Κόστος (Αποθήκης)").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "Κόστος (Αποθήκης)", "{0:#,0.##} € ") ' Αποτέλεσμα Sum(Column 9)
                    .Columns("Κόστος (Φυσικής Απογραφής)").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "Κόστος (Φυσικής Απογραφής)", "{0:#,0.##} € ") ' Αποτέλεσμα Sum(Column 10)


                    '----------------------------------------------------------------------------------------------------------------------------------
                    ' Κανονικό Group Panel permanent footer Display            
                    '----------------------------------------------------------------------------------------------------------------------------------
                    .GroupSummary.Clear()
                    ' Visible Column
                    .GroupSummary.Add(DevExpress.Data.SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # ")

                    ' Visible Columns
                    .GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "Κόστος (Αποθήκης)", .Columns("Κόστος (Αποθήκης)"), "{0:#,0.##} € ")
                    ' These repeat the footer count and sums for each group. Because of
                    ' GroupFooterShowMode.VisibleIfExpanded, they appear only under expanded
                    ' groups. The Clear above keeps a second run from adding them twice, since
                    ' GroupSummary belongs to the view and is not removed with the columns.
                    .GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "Κόστος (Φυσικής Απογραφής)", .Columns("Κόστος (Φυσικής Απογραφής)"), "{0:#,0.##} € ")

                End If

            End With ' End of Με το View

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '--------------------------------------------------------------------------------------------------------------------------------------------------
    ' BUTTON Refresh
    '--------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        ' The wait form is shown only if none is visible, because BTN_Restore_Layout_ItemClick
        ' calls this handler through PerformClick while its own wait form is open. The Finally
        ' below then closes that wait form too, whoever opened it.
        Try


            ' Έλεγχος αν είναι ορατό το SplashScreen
            If Not SplashScreenManager1.IsSplashFormVisible Then
                ' Εμφάνιση του SplashScreen
                SplashScreenManager1.ShowWaitForm()
            End If

            ' Ενημερώνει το Status Του SplashScreenManager
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            '-----------------------------------------------------------------------------------------------------------------------------
            ' Πρώτο Load (Αρχικοποίηση των δεδομένων που εμφανίζονται)
            ' Το GRID αποτελείται από τα εξής GridView, 
            ' View_Main (Γενικά στοιχεία)
            '-----------------------------------------------------------------------------------------------------------------------------
            Fr_Load_SQL_Query()

        Catch ex As Exception
            ' The wait form is closed before the message box so the box is not hidden behind it.
            ' Finally then finds it already closed.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    '--------------------------------------------------------------------------------------------------------------------------------------------------
    ' Φόρτωση στοιχείων από SQL που αφορούν το GridControl και το View_Main
    '--------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Fr_Load_SQL_Query()
        ' Loads one row per stock-taking session. The LEFT JOIN keeps sessions that have no item
        ' rows. For those, both SUMs see only NULL and IFNULL turns the cost into 0. Each cost is
        ' the sum of kostos times quantity over the session's items, rounded to 2 decimals. For
        ' example, items 2.50 × 4 and 1.20 × 3 give 10.00 + 3.60 = 13.60. The pos_pegasus quantity
        ' feeds the warehouse cost and pos_fysikh feeds the physical-count cost. Each audit stamp
        ' is built from separate date and time columns. If either part is NULL, CONCAT yields NULL
        ' and the cell stays empty.
        Try
            ' Πρώτο Load (Αρχικοποίηση των δεδομένων που εμφανίζονται)
            ' Το GRID αποτελείται από τα εξής GridView
            ' View_Main (Γενικά στοιχεία)
            Query_GV_List = "SET SESSION group_concat_max_len = 1000000; SELECT
                    m0_apografh.nr01                                                                    AS `Κωδ.`,
                    m0_apografh.id_apothikhs                                                            AS `Κωδ. Αποθήκης`,
                    m0_apografh.apothikh                                                                AS `Αποθήκη`,
                    m0_apografh.id_katasthmatos                                                         AS `Κωδ. Καταστήματος`,
                    m0_apografh.katasthma                                                               AS `Κατάστημα`,
                    m0_apografh.etos                                                                    AS `Έτος Απογραφής`,
                    m0_apografh.perigrafh                                                               AS `Περιγραφή Απογραφής`,
                    m0_apografh.sxolia                                                                  AS `Σχόλια Απογραφής`,
                    ROUND(IFNULL( SUM(m0_apografh_eidh.kostos * m0_apografh_eidh.pos_pegasus), 0) , 2)  AS `Κόστος (Αποθήκης)`,
                    ROUND(IFNULL( SUM(m0_apografh_eidh.kostos * m0_apografh_eidh.pos_fysikh), 0), 2)    AS `Κόστος (Φυσικής Απογραφής)`,
                    IF(m0_apografh.online = True, '1', '0')                                             AS `Online Απογραφή`,
                    IF(m0_apografh.finished = True, '1', '0')                                           AS `Ολοκληρωμένη`,
                    
					CAST(CONCAT(m0_apografh.remfdate, ' ', m0_apografh.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
				    m0_apografh.remfuser														AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(m0_apografh.remdate, ' ', m0_apografh.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
		            m0_apografh.remuser															AS `Χρήστης Τελευταίας Τροποποίησης`
 
                FROM [DEM_DB].m0_apografh
                LEFT JOIN [DEM_DB].m0_apografh_eidh ON m0_apografh.nr01 = m0_apografh_eidh.list_id

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

            ' Προσθήκη της παραμέτρου WHERE CLAUSE στο Query
            Dim Where_Clause As String = ""

            ' Προσθήκη της παραμέτρου HAVING CLAUSE στο Query
            Dim Having_Clause As String = ""

            ' Προσθήκη της παραμέτρου GROUP BY στο Query VIEW_MAIN
            Dim Group_By_Clause As String = "GROUP BY m0_apografh.nr01"

            ' Προσθήκη της παραμέτρου ORDER BY στο Query 
            Dim Order_By_Clause As String = "ORDER BY m0_apografh.nr01 DESC"

            ' The GROUP BY on nr01 is what makes the SUMs per session. Without it MySQL collapses
            ' the whole result into a single row.
            Dim Final_Query_GV_List = Query_GV_List

            ' Αντικατάσταση στο Query για το GridView των παραπάνω συνθηκών (Παράμετροι που προημοποιούν π.χ. Group By)
            Final_Query_GV_List = Final_Query_GV_List.Replace("[%%WHERE%%]", Where_Clause)
            ' The WHERE and HAVING clauses are empty, so their placeholders are replaced with
            ' nothing and every session is listed, newest first by nr01.
            Final_Query_GV_List = Final_Query_GV_List.Replace("[%%HAVING%%]", Having_Clause)
            Final_Query_GV_List = Final_Query_GV_List.Replace("[%%GROUP%%]", Group_By_Clause)
            Final_Query_GV_List = Final_Query_GV_List.Replace("[%%ORDER%%]", Order_By_Clause)

            ' Table names in a DataSet must be unique, and adding a second "View_Main" throws, so
            ' the previous table is removed first. The removal happens before the query runs, so
            ' if RETURN_TABLE fails no "View_Main" table is left in TMP_DataSet.
            If TMP_DataSet.Tables.Contains("View_Main") Then
                TMP_DataSet.Tables.Remove("View_Main")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(Final_Query_GV_List, "View_Main"))
            ' Binding here is also what fills the grid again after Fr_Arxikopoihsh_View_Main has
            ' set DataSource to Nothing.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            ' The wait form is closed before the message box so the box does not open behind it.
            ' Errors are handled here and not rethrown, so the Catch in BTN_Refresh_ItemClick
            ' never sees a query failure.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '--------------------------------------------------------------------------------------------------------------------------------------------------
    ' BUTTON Restore Layout
    '--------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        ' Deletes the stored layout of every view, rebuilds GV_List with the default settings and
        ' reloads the data. The delete must come before Fr_Arxikopoihsh_View_Main or the old
        ' layout would be loaded again. The refresh must come last because the rebuild leaves the
        ' grid unbound.
        Try

            ' Έλεγχος αν είναι ορατό το SplashScreen
            If Not SplashScreenManager1.IsSplashFormVisible Then
                ' Εμφάνιση του SplashScreen
                SplashScreenManager1.ShowWaitForm()
            End If

            ' Ενημερώνει το Status Του SplashScreenManager
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' Processes pending messages so the new description can show before the blocking work
            ' below starts.
            Application.DoEvents()

            ' Both toggles are reset along with the layout so they start unchecked.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Αφαίρεση ρυθμίσεων Layout για το αντίστοιχο χρήστη
            For Each GV As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                ' Each view is cast to BandedGridView, so a view of another type in ViewCollection
                ' would throw here. Fr_Arxikopoihsh_View_Main leaves only GV_List in it.
                DELETE_GRID_LAYOUT(Me.Name, GV.Name)
            Next

            Fr_Arxikopoihsh_View_Main()

            ' Κάνει Refresh τα Δεδομένα.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub


End Class
