' Builds the banded grid view that lists stock-count rows on this form, comparing warehouse
' quantities and costs with physically counted ones. The single routine empties the grid, resets
' the view's options, creates every column and places it in one of three bands. It then either
' restores a layout stored under this form's name and the view name, or applies default colours,
' widths, alignment and footer and group totals. The column field names double as captions and as
' the keys used by the later lookups, so the data source must supply columns with exactly these
' names.
#Region "Imports"

Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports Microsoft.Win32.TaskScheduler

#End Region

Partial Public Class Apografh_Apothikhs_start
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Custom Methods"

    ''' <summary>
    ''' Rebuilds the view from scratch, so it can run again without duplicating columns, bands or
    ''' summaries. Errors are caught and shown to the user and never rethrown, so a caller keeps
    ''' running with whatever part of the grid was built before the failure.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try

            'Αδειασμα του Grid.
            Grid_List.DataSource = Nothing
            ' Clearing the view collection detaches GV_List from the grid, so it has to be added
            ' back further down before any layout can be restored into it.
            Grid_List.ViewCollection.Clear()

            'ΣΗΜΕΙΩΣΗ: Την πρώτη φορά που θα εμφανιστεί το View κατά την εκκίνηση, θα εφαρμόσει το LoadLayout των authorization
            '          και των visuals του Grid για το συγκεκριμένο View. Αρα θα ρυθμίσει από εκεί και πέρα, αν πρέπει να είναι
            '          ορατές ή όχι οι δυνατότητες group only, customization, filter και grouping στο Grid, ανάλογα με
            '          τα δικαιώματα του χρήστη.
            '          Αν δεν υπάρχει authorization load θα φορτώσει τις προκαθορισμένες default παραμέτρους του grid.


            With GV_List

                'Αρχικοί ορισμοί του View.
                .Name = "View_Main"

                ' Columns and bands are emptied first because every column below is created new on
                ' each call, and old ones would otherwise remain beside them.
                .Columns.Clear()
                .Bands.Clear()

                ' These flags decide what goes into a saved layout and what comes back from one,
                ' including appearance, data settings such as summaries, and format rules. A
                ' restored layout can therefore replace all the defaults set in the Else branch
                ' below.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True

                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Column filtering is turned off while sorting, grouping and column moving stay
                ' on.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True ' se periptwsh pou thelei o pelaths na boume group me 1 click.
                ' Group footers, which show the group totals defined at the end, appear only while
                ' their group is expanded.
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                ' The find panel is hidden. Its Or parser means that a search of several words
                ' matches rows containing any one of them, not all of them.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Or
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' The grid is view-only: not editable and read-only.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.EnableAppearanceFocusedRow = True
                .OptionsSelection.EnableAppearanceFocusedCell = False
                ' Multi-select in CellSelect mode lets the user mark blocks of cells. Copying them
                ' leaves out the column headers, as set two lines below.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                'Στήλες του Grid.
                'Στοιχεία Απογραφής
                Dim IncCol_ID As New BandedGridColumn With {.FieldName = "ΜΚ Εγγραφής", .Visible = True}
                Dim IncCol_Item_ID As New BandedGridColumn With {.FieldName = "ΜΚ Είδους", .Visible = False}
                Dim IncCol_Item_Code As New BandedGridColumn With {.FieldName = "Κωδικός Είδους", .Visible = True}
                Dim IncCol_Item_Code_Factory As New BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Visible = False}
                Dim IncCol_Item_Descr As New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
                Dim IncCol_Item_Descr2 As New BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = False}
                Dim IncCol_Item_BarCode As New BandedGridColumn With {.FieldName = "Barcode", .Visible = True}
                ' This column and "Καταχωρημένο στις Κινήσεις" both use the form's
                ' Col_Grid_Image_Checkbox editor to draw their cells.
                Dim IncCol_Item_Has_SerialN As New BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}

                Dim IncCol_SerialN As New BandedGridColumn With {.FieldName = "Serial Number", .Visible = True}
                Dim IncCol_Qty_Wh As New BandedGridColumn With {.FieldName = "Ποσότητα (Αποθήκης)", .Visible = True}
                Dim IncCol_Qty_Ah As New BandedGridColumn With {.FieldName = "Ποσότητα (Φυσικής Απογραφής)", .Visible = True}
                Dim IncCol_Qty_Diff As New BandedGridColumn With {.FieldName = "Ποσότητα (Διαφορά)", .Visible = True}
                Dim IncCol_Item_Uprice As New BandedGridColumn With {.FieldName = "Κόστος Τεμαχίου", .Visible = True}
                Dim IncCol_Sum_Cost_Wh As New BandedGridColumn With {.FieldName = "Κόστος Συνόλου (Αποθήκης)", .Visible = True}
                Dim IncCol_Sum_Cost_Ah As New BandedGridColumn With {.FieldName = "Κόστος Συνόλου (Φυσικής Απογραφής)", .Visible = True}
                Dim IncCol_Comments As New BandedGridColumn With {.FieldName = "Σχόλιο Τελευταίας Κίνησης", .Visible = True}

                ' These extra item attributes start hidden. Users can bring them back through
                ' column customization, and a stored layout can keep them visible.
                Dim IncCol_Supplier_Descr As New BandedGridColumn With {.FieldName = "Προμηθευτής", .Visible = False}
                Dim IncCol_Item_UM_Descr As New BandedGridColumn With {.FieldName = "Μονάδα Μέτρησης", .Visible = False}
                Dim IncCol_Item_Item_Type_Descr As New BandedGridColumn With {.FieldName = "Τύπος Είδους", .Visible = False}
                Dim IncCol_Item_CreatorCompany As New BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = False}
                Dim IncCol_Item_Category_Descr1 As New BandedGridColumn With {.FieldName = "Ομάδα", .Visible = False}
                Dim IncCol_Item_Category_Descr2 As New BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = False}
                Dim IncCol_Item_Category_Descr3 As New BandedGridColumn With {.FieldName = "Οικογένεια", .Visible = False}
                Dim IncCol_Item_Category_Descr4 As New BandedGridColumn With {.FieldName = "Υποοικογένεια", .Visible = False}
                Dim IncCol_Item_Uprice3 As New BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = False}
                Dim IncCol_Item_Uprice1 As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = False}

                ' The quantity pattern "#,0.00" groups thousands and always shows two decimals, so
                ' 1234.5 displays as 1,234.50.
                IncCol_Qty_Wh.DisplayFormat.FormatType = FormatType.Numeric
                IncCol_Qty_Wh.DisplayFormat.FormatString = "#,0.00"

                IncCol_Qty_Ah.DisplayFormat.FormatType = FormatType.Numeric
                IncCol_Qty_Ah.DisplayFormat.FormatString = "#,0.00"

                IncCol_Qty_Diff.DisplayFormat.FormatType = FormatType.Numeric
                IncCol_Qty_Diff.DisplayFormat.FormatString = "#,0.00"

                ' The cost columns use the same pattern with a euro sign appended, so 12.5
                ' displays as 12.50 €.
                IncCol_Item_Uprice.DisplayFormat.FormatType = FormatType.Numeric
                IncCol_Item_Uprice.DisplayFormat.FormatString = "#,0.00 €"

                IncCol_Sum_Cost_Wh.DisplayFormat.FormatType = FormatType.Numeric
                IncCol_Sum_Cost_Wh.DisplayFormat.FormatString = "#,0.00 €"

                IncCol_Sum_Cost_Ah.DisplayFormat.FormatType = FormatType.Numeric
                IncCol_Sum_Cost_Ah.DisplayFormat.FormatString = "#,0.00 €"

                IncCol_Item_Uprice3.DisplayFormat.FormatType = FormatType.Numeric
                IncCol_Item_Uprice3.DisplayFormat.FormatString = "#,0.00 €"

                IncCol_Item_Uprice1.DisplayFormat.FormatType = FormatType.Numeric
                IncCol_Item_Uprice1.DisplayFormat.FormatString = "#,0.00 €"

                'Στοιχεία Ολοκληρωμένων Καταχωρήσεων
                Dim IncCol_Is_Registered_In_Movements As New BandedGridColumn With {.FieldName = "Καταχωρημένο στις Κινήσεις", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim IncCol_Whr_ID As New BandedGridColumn With {.FieldName = "ΜΚ i01", .Visible = True}
                Dim IncCol_Trn_ID As New BandedGridColumn With {.FieldName = "ΜΚ i32", .Visible = True}

                ' These two key columns get a numeric format type with no pattern, so the default
                ' numeric formatting applies.
                IncCol_Whr_ID.DisplayFormat.FormatType = FormatType.Numeric
                IncCol_Trn_ID.DisplayFormat.FormatType = FormatType.Numeric

                'Στοιχεία Εγγραφής Είδους
                Dim IncCol_rec_dt_ins As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim IncCol_rec_User_Name_Ins As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim IncCol_rec_dt_upd As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim IncCol_rec_User_Name_Upd As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}

                ' The timestamps show day/month/year with a 24-hour time that includes seconds.
                IncCol_rec_dt_ins.DisplayFormat.FormatType = FormatType.DateTime
                IncCol_rec_dt_ins.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                IncCol_rec_dt_upd.DisplayFormat.FormatType = FormatType.DateTime
                IncCol_rec_dt_upd.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                'Επεξεργασία Bands Grid.
                Dim Band_Apografh As New GridBand With {.Caption = "Στοιχεία Απογραφής", .Name = "Στοιχεία Απογραφής", .VisibleIndex = 0}
                Dim Band_Obarhmena As New GridBand With {.Caption = "Ολοκληρωμένες Καταχωρήσεις", .Name = "Ολοκληρωμένες Καταχωρήσεις", .VisibleIndex = 1}
                Dim Band_Record_Info As New GridBand With {.Caption = "Στοιχεία Εγγραφής Είδους", .Name = "Στοιχεία Εγγραφής Είδους", .VisibleIndex = 2}

                Band_Apografh.ImageOptions.Image = My.Resources.boproduct_16x16
                Band_Obarhmena.ImageOptions.Image = My.Resources.export_16x16
                Band_Record_Info.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' Puts GV_List back into the collection cleared at the top, before the layout
                ' restore that goes through Grid_List.FocusedView.
                Grid_List.ViewCollection.Add(GV_List)

                ' The bands must belong to the view before columns are added to them. No column is
                ' added to .Columns directly, so the .Columns(...) lookups below depend on the
                ' columns reaching the view through their bands.
                .Bands.AddRange(New GridBand() {Band_Apografh, Band_Obarhmena, Band_Record_Info})

                ' Inside a band, columns appear in the order they are added here.
                Band_Apografh.Columns.Add(IncCol_ID)
                Band_Apografh.Columns.Add(IncCol_Item_ID)
                Band_Apografh.Columns.Add(IncCol_Item_Code)
                Band_Apografh.Columns.Add(IncCol_Item_Code_Factory)
                Band_Apografh.Columns.Add(IncCol_Item_Descr)
                Band_Apografh.Columns.Add(IncCol_Item_Descr2)
                Band_Apografh.Columns.Add(IncCol_Item_BarCode)
                Band_Apografh.Columns.Add(IncCol_Item_Has_SerialN)
                Band_Apografh.Columns.Add(IncCol_SerialN)
                Band_Apografh.Columns.Add(IncCol_Qty_Wh)
                Band_Apografh.Columns.Add(IncCol_Qty_Ah)
                Band_Apografh.Columns.Add(IncCol_Qty_Diff)
                Band_Apografh.Columns.Add(IncCol_Item_Uprice)
                Band_Apografh.Columns.Add(IncCol_Sum_Cost_Wh)
                Band_Apografh.Columns.Add(IncCol_Sum_Cost_Ah)
                Band_Apografh.Columns.Add(IncCol_Comments)
                Band_Apografh.Columns.Add(IncCol_Supplier_Descr)
                Band_Apografh.Columns.Add(IncCol_Item_UM_Descr)
                Band_Apografh.Columns.Add(IncCol_Item_Item_Type_Descr)
                Band_Apografh.Columns.Add(IncCol_Item_CreatorCompany)
                Band_Apografh.Columns.Add(IncCol_Item_Category_Descr1)
                Band_Apografh.Columns.Add(IncCol_Item_Category_Descr2)
                Band_Apografh.Columns.Add(IncCol_Item_Category_Descr3)
                Band_Apografh.Columns.Add(IncCol_Item_Category_Descr4)
                Band_Apografh.Columns.Add(IncCol_Item_Uprice3)
                Band_Apografh.Columns.Add(IncCol_Item_Uprice1)

                Band_Obarhmena.Columns.Add(IncCol_Is_Registered_In_Movements)
                Band_Obarhmena.Columns.Add(IncCol_Whr_ID)
                Band_Obarhmena.Columns.Add(IncCol_Trn_ID)

                Band_Record_Info.Columns.Add(IncCol_rec_dt_ins)
                Band_Record_Info.Columns.Add(IncCol_rec_User_Name_Ins)
                Band_Record_Info.Columns.Add(IncCol_rec_dt_upd)
                Band_Record_Info.Columns.Add(IncCol_rec_User_Name_Upd)

                'Εαν υπαρχει αποθηκευμενο Layout, τοτε το κανει load.
                Dim StoredBuffer As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Name, .Name)

                If StoredBuffer IsNot Nothing Then

                    Dim mem As New MemoryStream(StoredBuffer)
                    ' A restored layout replaces the defaults, so none of the colours, widths or
                    ' summaries in the Else branch are applied when one exists.
                    Grid_List.FocusedView.RestoreLayoutFromStream(mem)

                Else

                    ' Each band has its own header colour, which the loop below also copies to the
                    ' headers of that band's columns.
                    Band_Apografh.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_Obarhmena.AppearanceHeader.BackColor = Color.AliceBlue
                    Band_Record_Info.AppearanceHeader.BackColor = Color.SkyBlue

                    ' This loop has to run before the per-column header colours further down.
                    ' Those later assignments then replace the copied band colour on the quantity,
                    ' cost and comment columns.
                    For i As Integer = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For ii As Integer = 0 To .Bands(i).Columns.Count - 1

                            ' A column header takes its band's colour only if the band colour was
                            ' set earlier in this branch. That holds for all three bands here.
                            .Bands(i).Columns(ii).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(ii).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                        Next

                    Next

                    'Ορισμός Widths των Columns κάθε Band.
                    'Στοιχεία Απογρφής Band.
                    .Columns("ΜΚ Εγγραφής").Width = 80 * MainForm.X_Ratio
                    .Columns("ΜΚ Είδους").Width = 70 * MainForm.X_Ratio
                    .Columns("Κωδικός Είδους").Width = 70 * MainForm.X_Ratio
                    .Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = 120 * MainForm.X_Ratio
                    .Columns("Περιγραφή").Width = 210 * MainForm.X_Ratio
                    .Columns("Δεύτερη Περιγραφή").Width = 200 * MainForm.X_Ratio
                    .Columns("Barcode").Width = 100 * MainForm.X_Ratio
                    .Columns("Παρακολουθεί Serial Number").Width = 90 * MainForm.X_Ratio
                    .Columns("Serial Number").Width = 80 * MainForm.X_Ratio
                    .Columns("Ποσότητα (Αποθήκης)").Width = 110 * MainForm.X_Ratio
                    .Columns("Ποσότητα (Φυσικής Απογραφής)").Width = 110 * MainForm.X_Ratio
                    .Columns("Ποσότητα (Διαφορά)").Width = 110 * MainForm.X_Ratio
                    .Columns("Κόστος Τεμαχίου").Width = 110 * MainForm.X_Ratio
                    .Columns("Κόστος Συνόλου (Αποθήκης)").Width = 110 * MainForm.X_Ratio
                    .Columns("Κόστος Συνόλου (Φυσικής Απογραφής)").Width = 110 * MainForm.X_Ratio
                    .Columns("Σχόλιο Τελευταίας Κίνησης").Width = 300 * MainForm.X_Ratio
                    .Columns("Προμηθευτής").Width = 230 * MainForm.X_Ratio
                    .Columns("Μονάδα Μέτρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Κατασκευαστής").Width = 180 * MainForm.X_Ratio
                    .Columns("Ομάδα").Width = 140 * MainForm.X_Ratio
                    .Columns("Υποομάδα").Width = 140 * MainForm.X_Ratio
                    .Columns("Οικογένεια").Width = 140 * MainForm.X_Ratio
                    .Columns("Υποοικογένεια").Width = 140 * MainForm.X_Ratio
                    .Columns("Τιμή Κόστους").Width = 80 * MainForm.X_Ratio
                    .Columns("Τιμή Αγοράς").Width = 80 * MainForm.X_Ratio

                    'Ορισμός Στοίχισης των Columns που αφορούν primary keys ή ποσοτικες δηλώσεις τιμών (quantities).
                    .Columns("ΜΚ Εγγραφής").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("ΜΚ Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    'Αλλαγή των backcolor στο header text του απεικονιζομενου Υποτιτλου.
                    .Columns("Ποσότητα (Αποθήκης)").AppearanceHeader.BackColor = Color.LightYellow
                    .Columns("Ποσότητα (Φυσικής Απογραφής)").AppearanceHeader.BackColor = Color.LightYellow
                    .Columns("Ποσότητα (Διαφορά)").AppearanceHeader.BackColor = Color.LightYellow
                    .Columns("Κόστος Τεμαχίου").AppearanceHeader.BackColor = Color.Bisque
                    .Columns("Κόστος Συνόλου (Αποθήκης)").AppearanceHeader.BackColor = Color.Bisque
                    .Columns("Κόστος Συνόλου (Φυσικής Απογραφής)").AppearanceHeader.BackColor = Color.Bisque
                    .Columns("Σχόλιο Τελευταίας Κίνησης").AppearanceHeader.BackColor = Color.LightSalmon

                    'Στοιχεία Ολοκληρωμένων Καταχωρήσεων Band.
                    .Columns("Καταχωρημένο στις Κινήσεις").Width = 100 * MainForm.X_Ratio
                    .Columns("ΜΚ i01").Width = 60 * MainForm.X_Ratio
                    .Columns("ΜΚ i32").Width = 60 * MainForm.X_Ratio

                    'Στοιχεία Εγγραφής Είδους Band.
                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    'Ορισμός Στοίχισης των Columns που αφορούν τυποποιημένα ημερολογιακά στοιχεία
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    'Προσθήκη των Summary Footers.
                    .Columns("ΜΚ Εγγραφής").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ Εγγραφής", "# {0} # "))
                    ' Footer totals exist only when no layout was stored. In "{0:#,0.##}" the
                    ' comma groups thousands, and "0.##" shows up to two decimals. For example,
                    ' 1234.5 shows as 1,234.5 Τεμ. and 0 shows as 0 Τεμ. The count on "ΜΚ
                    ' Εγγραφής" shows the number of rows, for example # 42 #.
                    .Columns("Ποσότητα (Αποθήκης)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αποθήκης)", "{0:#,0.##} Τεμ. "))
                    ' The difference total is a plain sum, so positive and negative row
                    ' differences cancel out. For example, rows of +3 and -3 give 0 Τεμ.
                    .Columns("Ποσότητα (Φυσικής Απογραφής)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Φυσικής Απογραφής)", "{0:#,0.##} Τεμ. "))
                    .Columns("Ποσότητα (Διαφορά)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Διαφορά)", "{0:#,0.##} Τεμ. "))
                    ' The cost totals always show two decimals, unlike the quantity totals. For
                    ' example, 1234.5 shows as 1,234.50 €.
                    .Columns("Κόστος Συνόλου (Αποθήκης)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κόστος Συνόλου (Αποθήκης)", "{0:#,0.00} € "))
                    .Columns("Κόστος Συνόλου (Φυσικής Απογραφής)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κόστος Συνόλου (Φυσικής Απογραφής)", "{0:#,0.00} € "))

                    'Καθαρισμοσ GroupSummary.
                    .GroupSummary.Clear()

                    'Προσθηκη GroupSummary.
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ Εγγραφής", .Columns("ΜΚ Εγγραφής"), "# {0} # "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αποθήκης)", .Columns("Ποσότητα (Αποθήκης)"), "{0:#,0.##} Τεμ. "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Φυσικής Απογραφής)", .Columns("Ποσότητα (Φυσικής Απογραφής)"), "{0:#,0.##} Τεμ. "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Διαφορά)", .Columns("Ποσότητα (Διαφορά)"), "{0:#,0.##} Τεμ. "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κόστος Συνόλου (Αποθήκης)", .Columns("Κόστος Συνόλου (Αποθήκης)"), "{0:#,0.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κόστος Συνόλου (Φυσικής Απογραφής)", .Columns("Κόστος Συνόλου (Φυσικής Απογραφής)"), "{0:#,0.00} € "))

                End If

            End With


        Catch ex As Exception
            ' The message adds the full text of the inner exception when one exists, so the
            ' underlying cause appears in the dialog.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region


End Class
