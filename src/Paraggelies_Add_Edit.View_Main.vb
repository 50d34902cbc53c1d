' Rebuilds the banded grid view GV_List from nothing and binds it to the "View_Main" table of
' TMP_DataSet. The single method detaches the data, clears the old views, columns and bands, sets
' display-only and cell-selection options, and creates four bands holding line, item, price and
' record-audit columns. It then either restores a stored layout returned by Load_Grid_Layout or,
' when none comes back, applies default colours, widths, alignments and footer summaries. The
' table is attached only at the very end, after every column exists, and any exception is shown in
' a dialog instead of being passed to the caller.
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraExport.Helpers
Imports System.IO
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Expects GV_List to be a banded view, since it receives BandedGridColumn objects and GridBand
    ''' objects. It also expects TMP_DataSet, SplashScreenManager1 and MainForm.X_Ratio to be
    ''' reachable when it runs. Because it clears everything first, calling it again rebuilds the
    ''' grid rather than adding duplicate columns or bands.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try

            ' The data source is cleared before the view is torn down and is set again only in the
            ' last step, so the grid never binds the table to a half-built set of columns.
            Grid_List.DataSource = Nothing
            ' Clearing the view collection and re-adding GV_List further down leaves GV_List as
            ' the only view registered with Grid_List.
            Grid_List.ViewCollection.Clear()
            With GV_List
                ' This name is passed to Load_Grid_Layout as the layout key and is identical to
                ' the DataSet table name bound at the end. Renaming the view therefore changes
                ' which stored layout is found, and the table name would not follow.
                .Name = "View_Main"
                ' Columns and bands are removed so that each call starts from an empty view.
                ' Without this step, a second call would append a second copy of every column and
                ' band.
                .Columns.Clear()
                .Bands.Clear()
                ' These Store flags control what a layout stream carries. With all options,
                ' appearance, data settings and format rules included, a restored layout brings
                ' back colours and alignment as well as positions and widths.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                ' Sorting, filtering and grouping are switched off, so rows stay in the order the
                ' table holds them. Column moving stays on, so users can still rearrange columns.
                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer has to be visible, or the column summaries added in the default
                ' branch below would not be displayed.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = False
                .OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False  'Να μην εμφανίζει το αναδυόμενο μενού στο ποσοστό
                .OptionsMenu.ShowConditionalFormattingItem = False
                ' The find panel cannot be opened, so the Behavior, ParserKind and highlight
                ' settings below only matter if AllowFindPanel is turned back on.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
                .OptionsFind.HighlightFindResults = False
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' Editable False together with ReadOnly makes the view display-only. No cell
                ' editor ever opens, so the grid never writes values back into the table itself.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                ' Cell-block selection lets a user mark a rectangle of cells for copying. With
                ' CopyColumnHeaders False, the clipboard receives the values only, without the
                ' header captions.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                'Γραμμές (Table View)
                Dim Col_Table_Row As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Α/Α", .Visible = True}
                ' Every column is bound by FieldName alone, and that name must match a column of
                ' the View_Main table exactly, including Greek text, dots and slashes. Columns
                ' created with Visible False still exist in the view; they are just not shown at
                ' first.
                Dim Col_Item_ID As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Εγγραφής Είδους", .Visible = True}
                Dim Col_Item_SN_ID As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Εγγραφής Serial Number", .Visible = True}
                Dim Col_Code_PK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΜΚ Είδους", .Visible = False}
                Dim Col_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Είδους", .Visible = True}
                Dim Col_Code_Ergostasiou As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Εργοστασίου", .Visible = False}
                Dim Col_Barcode As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Barcode", .Visible = False}
                Dim Col_Descr_1 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
                Dim Col_Descr_2 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = False}
                Dim Col_Movement_warehouse_PK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Αποθήκης Κίνησης", .Visible = False}
                Dim Col_Movement_warehouse As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αποθήκη Κίνησης", .Visible = True}
                Dim Col_SN_PK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΜΚ Serial Number", .Visible = False}
                Dim Col_SN As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Serial Number", .Visible = True}
                Dim Col_Barcode_EOPPY As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Barcode ΕΟΠΥΥ", .Visible = True}
                Dim Col_Item_Category_PK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Υποομάδας", .Visible = False}
                Dim Col_Item_Category As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = False}
                Dim Col_Packing_code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Συσκευασίας", .Visible = False}
                Dim Col_Retail_Price_1 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = False}
                Dim Col_Retail_Price_2 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = False}
                Dim Col_Retail_Price_3 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = False}
                Dim Col_Purchase_Price As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = False}
                ' The '#,0.000 €' format groups thousands and keeps three decimals, taking its
                ' separators from the current culture. For example, 1234.5 is shown as 1,234.500 €
                ' under a culture that uses a comma for thousands.
                Col_Retail_Price_1.DisplayFormat.FormatType = FormatType.Numeric : Col_Retail_Price_1.DisplayFormat.FormatString = "#,0.000 €"
                Col_Retail_Price_2.DisplayFormat.FormatType = FormatType.Numeric : Col_Retail_Price_2.DisplayFormat.FormatString = "#,0.000 €"
                Col_Retail_Price_3.DisplayFormat.FormatType = FormatType.Numeric : Col_Retail_Price_3.DisplayFormat.FormatString = "#,0.000 €"
                Col_Purchase_Price.DisplayFormat.FormatType = FormatType.Numeric : Col_Purchase_Price.DisplayFormat.FormatString = "#,0.000 €"

                'Γραμμές (Item View)
                Dim Col_Qnty As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ποσότητα", .Visible = True}
                ' These price-band columns are placed into Grid_Band_3 further down, next to the
                ' quantity column.
                Dim Col_Price As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή", .Visible = True}
                Dim Col_Difference_Value_Before_Discount As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αρχικό Σύνολο", .Visible = True}
                Dim Col_Discount_Percent As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Έκπτωση (%)", .Visible = True}
                Dim Col_Discount_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Έκπτωση (€)", .Visible = True}
                Dim Col_Subvention_Type As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος Επιδότησης", .Visible = True}
                Dim Col_Subvention_Percent As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Επιδότηση ΕΟΠΥΥ (%)", .Visible = True}
                Dim Col_Subvention_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Επιδότηση ΕΟΠΥΥ (€)", .Visible = True}
                Dim Col_Difference_Value_After_Discount As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Επιπλέον Αξία", .Visible = False}
                Dim Col_Net_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Καθαρό", .Visible = True}
                Dim Col_VAT_PK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Φ.Π.Α", .Visible = False}
                Dim Col_VAT_Percent As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α (%)", .Visible = False}
                Dim Col_VAT_value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α (€)", .Visible = True}
                Dim Col_Total_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Σύνολο", .Visible = True}
                ' Unit price and the initial total keep three decimals like the list prices, while
                ' the discount, subsidy, net, VAT and total amounts show two. The extra-value
                ' column shows five decimals.
                Col_Qnty.DisplayFormat.FormatType = FormatType.Numeric : Col_Qnty.DisplayFormat.FormatString = "#,0.00"
                Col_Price.DisplayFormat.FormatType = FormatType.Numeric : Col_Price.DisplayFormat.FormatString = "#,0.000 €"
                Col_Difference_Value_Before_Discount.DisplayFormat.FormatType = FormatType.Numeric : Col_Difference_Value_Before_Discount.DisplayFormat.FormatString = "#,0.000 €"
                ' 'p3' is the standard percent format, which multiplies the value by 100, so these
                ' columns expect fractions rather than whole percentages. For example, a stored
                ' 0.125 is displayed as 12.500%.
                Col_Discount_Percent.DisplayFormat.FormatType = FormatType.Numeric : Col_Discount_Percent.DisplayFormat.FormatString = "p3"
                Col_Discount_Value.DisplayFormat.FormatType = FormatType.Numeric : Col_Discount_Value.DisplayFormat.FormatString = "#,0.00 €"
                Col_Subvention_Percent.DisplayFormat.FormatType = FormatType.Numeric : Col_Subvention_Percent.DisplayFormat.FormatString = "p3"
                Col_Subvention_Value.DisplayFormat.FormatType = FormatType.Numeric : Col_Subvention_Value.DisplayFormat.FormatString = "#,0.00 €"
                Col_Difference_Value_After_Discount.DisplayFormat.FormatType = FormatType.Numeric : Col_Difference_Value_After_Discount.DisplayFormat.FormatString = "#,0.00000 €"
                Col_Net_Value.DisplayFormat.FormatType = FormatType.Numeric : Col_Net_Value.DisplayFormat.FormatString = "#,0.00 €"
                ' VAT percent uses two decimals with the same rule, so a stored 0.13 appears as
                ' 13.00%.
                Col_VAT_Percent.DisplayFormat.FormatType = FormatType.Numeric : Col_VAT_Percent.DisplayFormat.FormatString = "p2"
                Col_VAT_value.DisplayFormat.FormatType = FormatType.Numeric : Col_VAT_value.DisplayFormat.FormatString = "#,0.00 €"
                Col_Total_Value.DisplayFormat.FormatType = FormatType.Numeric : Col_Total_Value.DisplayFormat.FormatString = "#,0.00 €"

                'Εγγραφή (Record View)
                Dim Col_Cr_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                ' These four audit columns are each marked Visible, but they sit in Grid_Band_4,
                ' which starts hidden. They stay out of sight unless that band is shown.
                Dim Col_Cr_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Upd_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
                Dim Col_Upd_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}

                ' Both dates show the day before the month and use a 24-hour clock, so an
                ' afternoon entry appears with an hour such as 14 and no AM/PM marker.
                Col_Cr_Date.DisplayFormat.FormatType = FormatType.DateTime : Col_Cr_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_Upd_Date.DisplayFormat.FormatType = FormatType.DateTime : Col_Upd_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' VisibleIndex 0 to 3 sets the left-to-right band order. It also matches the order
                ' in which the bands are passed to AddRange below.
                Dim Grid_Band_1 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Πίνακα", .Name = "Στοιχεία Πίνακα", .VisibleIndex = 0} 'Γραμμές
                Dim Grid_Band_2 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1} 'Γραμμές
                Dim Grid_Band_3 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Τιμών", .Name = "Στοιχεία Τιμών", .VisibleIndex = 2} 'Γραμμές
                Dim Grid_Band_4 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = False} 'Εγγραφή

                ' Each band header gets a 16x16 icon from the project resources, drawn next to its
                ' caption.
                Grid_Band_1.ImageOptions.Image = My.Resources.grid_16x16
                Grid_Band_2.ImageOptions.Image = My.Resources.boproduct_16x16
                Grid_Band_3.ImageOptions.Image = My.Resources.currency_16x16
                Grid_Band_4.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view cleared from the collection above is registered again before its bands
                ' and columns are attached.
                Grid_List.ViewCollection.Add(GV_List)
                GV_List.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Grid_Band_1, Grid_Band_2, Grid_Band_3, Grid_Band_4})

                'Στήλες Τίτλων (Table View)
                Grid_Band_1.Columns.Add(Col_Table_Row)
                ' Band 1 holds the row number column and the two record-key columns.
                Grid_Band_1.Columns.Add(Col_Item_ID)
                Grid_Band_1.Columns.Add(Col_Item_SN_ID)

                'Στήλες Τίτλων (Item View)
                Grid_Band_2.Columns.Add(Col_Code_PK)
                ' Within each band, columns appear in the order they are added here, hidden ones
                ' included. When a hidden column is shown, it takes its place in that sequence.
                Grid_Band_2.Columns.Add(Col_Code)
                Grid_Band_2.Columns.Add(Col_Code_Ergostasiou)
                Grid_Band_2.Columns.Add(Col_Barcode)
                Grid_Band_2.Columns.Add(Col_Descr_1)
                Grid_Band_2.Columns.Add(Col_Descr_2)
                Grid_Band_2.Columns.Add(Col_Movement_warehouse_PK)
                Grid_Band_2.Columns.Add(Col_Movement_warehouse)
                Grid_Band_2.Columns.Add(Col_SN_PK)
                Grid_Band_2.Columns.Add(Col_SN)
                Grid_Band_2.Columns.Add(Col_Barcode_EOPPY)
                Grid_Band_2.Columns.Add(Col_Item_Category_PK)
                Grid_Band_2.Columns.Add(Col_Item_Category)
                Grid_Band_2.Columns.Add(Col_Packing_code)
                Grid_Band_2.Columns.Add(Col_Retail_Price_1)
                Grid_Band_2.Columns.Add(Col_Retail_Price_2)
                Grid_Band_2.Columns.Add(Col_Retail_Price_3)
                Grid_Band_2.Columns.Add(Col_Purchase_Price)

                'Στήλες Τίτλων (Record View)
                Grid_Band_3.Columns.Add(Col_Qnty)
                ' Band 3 gathers quantity, price, discount, subsidy, net, VAT and total columns,
                ' even though its heading comment mentions the record view.
                Grid_Band_3.Columns.Add(Col_Price)
                Grid_Band_3.Columns.Add(Col_Difference_Value_Before_Discount)
                Grid_Band_3.Columns.Add(Col_Discount_Percent)
                Grid_Band_3.Columns.Add(Col_Discount_Value)
                Grid_Band_3.Columns.Add(Col_Subvention_Type)
                Grid_Band_3.Columns.Add(Col_Subvention_Percent)
                Grid_Band_3.Columns.Add(Col_Subvention_Value)
                Grid_Band_3.Columns.Add(Col_Difference_Value_After_Discount)
                Grid_Band_3.Columns.Add(Col_Net_Value)
                Grid_Band_3.Columns.Add(Col_VAT_PK)
                Grid_Band_3.Columns.Add(Col_VAT_Percent)
                Grid_Band_3.Columns.Add(Col_VAT_value)
                Grid_Band_3.Columns.Add(Col_Total_Value)

                'Στήλες Τίτλων (Record View)
                Grid_Band_4.Columns.Add(Col_Cr_Date)
                ' Band 4 receives the creation and update audit columns.
                Grid_Band_4.Columns.Add(Col_Cr_User)
                Grid_Band_4.Columns.Add(Col_Upd_Date)
                Grid_Band_4.Columns.Add(Col_Upd_User)

                'Φορτώνει την προκαθορισμένη διάταξη αν υπάρχει.
                Dim layout() As Byte = Load_Grid_Layout(Me.Name, .Name)
                If layout IsNot Nothing Then
                    ' A new MemoryStream starts at position 0, so RestoreLayoutFromStream reads
                    ' the stored bytes from the beginning.
                    Dim layoutStream As New MemoryStream(layout)
                    .RestoreLayoutFromStream(layoutStream)
                Else
                    ' Band colours must be set before the loop below, because that loop copies
                    ' each band's colour into the headers of its columns.
                    Grid_Band_1.AppearanceHeader.BackColor = Color.Yellow   'Στοιχεία Πίνακα - Γραμμές
                    Grid_Band_2.AppearanceHeader.BackColor = Color.Aquamarine   'Στοιχεία Είδους
                    Grid_Band_3.AppearanceHeader.BackColor = Color.SkyBlue   'Στοιχεία Τιμών
                    Grid_Band_4.AppearanceHeader.BackColor = Color.LightBlue    'Στοιχεία Εγγραφής

                    ' Walks every band and every column in it. It centres the header text, adds
                    ' bold to the band captions, and gives each column header its band's colour,
                    ' so each group reads as one coloured block.
                    For Me_Band As Integer = 0 To GV_List.Bands.Count - 1
                        GV_List.Bands(Me_Band).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        GV_List.Bands(Me_Band).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For Me_Col As Integer = 0 To GV_List.Bands(Me_Band).Columns.Count - 1
                            ' Reads the band colour assigned just above. If this loop ran before
                            ' those assignments, the column headers would keep their default
                            ' colour.
                            GV_List.Bands(Me_Band).Columns(Me_Col).AppearanceHeader.BackColor = GV_List.Bands(Me_Band).AppearanceHeader.BackColor
                            GV_List.Bands(Me_Band).Columns(Me_Col).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next
                    Next

                    'Στοιχεία Πίνακα (Table View)
                    GV_List.Columns("Α/Α").Width = 50 * MainForm.X_Ratio
                    ' Widths are base pixel values multiplied by MainForm.X_Ratio, so with a ratio
                    ' of 1.5 the 50-pixel Α/Α column becomes 75 wide. Columns("...") looks a
                    ' column up by FieldName; a misspelled name returns Nothing, and setting Width
                    ' on it throws into the Catch below.
                    GV_List.Columns("Κωδ. Εγγραφής Είδους").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Κωδ. Εγγραφής Serial Number").Width = 80 * MainForm.X_Ratio

                    ' Only cell text is centred here; the header alignment was already set in the
                    ' loop above.
                    GV_List.Columns("Α/Α").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κωδ. Εγγραφής Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κωδ. Εγγραφής Serial Number").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    'Στοιχεία Είδους (Item View)
                    GV_List.Columns("ΜΚ Είδους").Width = 60 * MainForm.X_Ratio
                    ' Hidden item columns also get widths, so they open at a usable size if a user
                    ' shows them later.
                    GV_List.Columns("Κωδ. Είδους").Width = 60 * MainForm.X_Ratio
                    GV_List.Columns("Κωδ. Εργοστασίου").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Barcode").Width = 90 * MainForm.X_Ratio
                    GV_List.Columns("Περιγραφή").Width = 220 * MainForm.X_Ratio
                    GV_List.Columns("Δεύτερη Περιγραφή").Width = 200 * MainForm.X_Ratio
                    GV_List.Columns("Κωδ. Αποθήκης Κίνησης").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Αποθήκη Κίνησης").Width = 190 * MainForm.X_Ratio
                    GV_List.Columns("ΜΚ Serial Number").Width = 60 * MainForm.X_Ratio
                    GV_List.Columns("Serial Number").Width = 90 * MainForm.X_Ratio
                    GV_List.Columns("Barcode ΕΟΠΥΥ").Width = 140 * MainForm.X_Ratio
                    GV_List.Columns("Κωδ. Υποομάδας").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Υποομάδα").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Κωδ. Συσκευασίας").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Τιμή Λιανικής").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Τιμή Χονδρικής").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Τιμή Υπερχονδρικής").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Τιμή Κόστους").Width = 100 * MainForm.X_Ratio

                    GV_List.Columns("ΜΚ Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κωδ. Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Barcode").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κωδ. Αποθήκης Κίνησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Αποθήκη Κίνησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("ΜΚ Serial Number").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Serial Number").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κωδ. Υποομάδας").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Υποομάδα").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Κωδ. Εργοστασίου").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Barcode ΕΟΠΥΥ").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    'Στοιχεία Είδους (Record View)
                    GV_List.Columns("Ποσότητα").Width = 60 * MainForm.X_Ratio
                    ' Price-band widths use the same X_Ratio scaling. Net and Total are the
                    ' widest, at 110, because they hold the final amounts.
                    GV_List.Columns("Τιμή").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Αρχικό Σύνολο").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Έκπτωση (%)").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Έκπτωση (€)").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Τύπος Επιδότησης").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Επιδότηση ΕΟΠΥΥ (%)").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Επιδότηση ΕΟΠΥΥ (€)").Width = 70 * MainForm.X_Ratio
                    GV_List.Columns("Επιπλέον Αξία").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Καθαρό").Width = 110 * MainForm.X_Ratio
                    GV_List.Columns("Κωδ. Φ.Π.Α").Width = 60 * MainForm.X_Ratio
                    GV_List.Columns("Φ.Π.Α (%)").Width = 60 * MainForm.X_Ratio
                    GV_List.Columns("Φ.Π.Α (€)").Width = 90 * MainForm.X_Ratio
                    GV_List.Columns("Σύνολο").Width = 110 * MainForm.X_Ratio

                    ' Among the price columns, only the VAT code is centred. The amount and
                    ' percentage columns keep the grid's default alignment.
                    GV_List.Columns("Κωδ. Φ.Π.Α").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    'Στοιχεία Εγγραφής (Record View)
                    GV_List.Columns("Ημ. Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    ' All four audit columns share a width of 110, which leaves room for the full
                    ' date and time format set above.
                    GV_List.Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    GV_List.Columns("Ημ. Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    GV_List.Columns("Χρήστης Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    ' Only the two date columns are centred; the user-name columns keep the
                    ' default alignment.
                    GV_List.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' The Count summary on Περιγραφή shows how many rows the view holds, formatted
                    ' between hash marks, such as "# 12 # ". Because filtering is disabled, this
                    ' equals the number of rows in the table.
                    GV_List.Columns("Περιγραφή").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Περιγραφή", "# {0} # ")) 'Συνολικό πλήθος εγγραφών του φίλτρου
                    ' Quantity is summed with two decimals and no currency sign, matching the
                    ' column's own format.
                    GV_List.Columns("Ποσότητα").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα", "{0:#,0.00} ")) 'Το συνολο τιμής
                    GV_List.Columns("Καθαρό").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρό", "{0:#,0.00} € ")) 'Το συνολο τιμής
                    GV_List.Columns("Φ.Π.Α (€)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α (€)", "{0:#,0.00} € ")) 'Το συνολο τιμής
                    ' Net, VAT and total amounts are summed with two decimals and a euro sign. For
                    ' example, lines of 10.50 and 4.25 give "14.75 € ".
                    GV_List.Columns("Σύνολο").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο", "{0:#,0.00} € ")) 'Το συνολο τιμής
                End If
            End With
            ' Binding last lets the grid match the table's columns against the FieldNames defined
            ' above. If TMP_DataSet has no "View_Main" table, the lookup returns Nothing and the
            ' grid simply shows no rows.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            ' If the wait form is showing, it is closed first so it is not left open while the
            ' error dialog waits for the user.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            ' The message names this method and appends the inner exception's full ToString,
            ' including its stack trace, when there is one. The exception is not rethrown, so the
            ' caller carries on with whatever part of the grid was built before the failure.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
