' Builds the read-only banded grid view that lists item movements, one row per document line, with
' supplier, document, item and audit fields, and attaches it to Grid_List.
' Fr_Arxikopoihsh_View_Main first detaches the data source and empties the view's columns and
' bands. It then sets fixed behaviour options, creates each column by field name, places the
' columns under three bands and registers the view with the grid again. Next it asks
' Mod_SQL_Functions.Load_Grid_Layout for a layout saved under the form name and the view name. A
' saved layout is restored as it is; otherwise default colours, screen-scaled widths, alignment
' and sum summaries are applied.
Imports SelteVel_ERP_Manager
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Menu
Imports MySql.Data.MySqlClient
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.DataAccess.Native.Data
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraBars.Docking2010.Views.Tabbed



Partial Public Class Kinhseis_Eidwn_Agores
    Inherits XtraForm

#Region "Αρχικοποίηση Όψης Κύριο Grid (GV_List View)"

    ''' <summary>
    ''' Can run more than once. Each collection it fills (view collection, columns, bands, group
    ''' summaries) is emptied first, so a second call rebuilds the view instead of stacking
    ''' duplicates. It leaves DataSource empty, so the caller must bind data afterwards to see rows.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            ' The grid is left unbound here; rows reappear only when data is bound again after
            ' this method returns.
            Grid_List.DataSource = Nothing
            ' Removing GV_List from the view collection means it has to be added back further
            ' down, or the grid would no longer hold this view.
            Grid_List.ViewCollection.Clear()


            With GV_List
                ' This name and the form name form the key passed to Load_Grid_Layout. Renaming
                ' the view makes any previously saved layout unreachable, so the default branch
                ' would run again.
                .Name = "View_Main"
                ' New column objects are created on every call, so the old columns and bands are
                ' removed first rather than left alongside the new ones.
                .Columns.Clear()
                .Bands.Clear()
                ' These Store flags decide what a saved layout carries. With data settings,
                ' appearance and format rules all stored, a restored layout brings back the user's
                ' own widths, visibility, sorting, grouping and summaries, which is why the
                ' defaults below are applied only when no layout exists.
                .OptionsLayout.StoreAllOptions = True 'Αποθηκεύει όλες τις εναλλακτικές επιλογές.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True


                .Appearance.FocusedRow.ForeColor = Color.Blue
                'Ρυθμίσεις Εκτυπώσεων.
                .OptionsPrint.PrintDetails = True

                'Ρυθμίσεις Επιλογών Customization.
                .OptionsCustomization.AllowColumnMoving = True     'Να επιτρέπεται να μετακινήσω ή να αλλάξω την θέση των columns;
                .OptionsCustomization.AllowSort = True            'Να επιτρέπεται η ταξινόμηση με Click στο column header;
                ' Column filtering is off here and the find panel is off below, so the view is for
                ' browsing, sorting, grouping and copying only.
                .OptionsCustomization.AllowFilter = False          'Να επιτρέπεται να βάλω φίλτρο σε columns;
                .OptionsCustomization.AllowGroup = True            'Να επιτρέπεται τη δυνατότητα ομαδοποιήσης;

                'Ρυθμίσεις Επιλογών View.
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways          'Να εμφανίζονται πάντα τα Buttons;
                .OptionsView.ColumnAutoWidth = False                'Να αυτοπροσαρμόζεται αυτόματα το μέγεθος του column ανάλογα με την πληροφορία που περιέχει;
                .OptionsView.RowAutoHeight = True                  'Να αυτοπροσαρμόζεται αυτόματα το μέγεθος της γραμμής;
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True                    'Να εμφανίζονται Footer Rows;
                ' The group panel combined with AllowGroup lets users drag headers to group rows,
                ' and that grouping is what the group summaries at the end of the method act on.
                .OptionsView.ShowGroupPanel = True                 'Να εμφανίζεται η περιοχή ομαδοποιήσης;
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded     'Πως θα εμφανίζονται τα Footer Groups
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True        'Να εμαφανίζονται οι ζεβρέ

                'Ρυθμίσεις Επιλογών Menu.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False

                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False


                'Ρυθμίσεις Επιλογών Εύρεσης. 
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = FindPanelParserKind.Mixed

                'Ρυθμίσεις Επιλογών Συμπεριφοράς.
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' No cell can be edited, so the editors assigned to columns (Col_Grid_Memo and
                ' Grid_Image_Checkbox) serve only for display.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                'Ρυθμίσεις Επιλογών Επιλέξιμων Γραμμών.
                .OptionsSelection.MultiSelect = True
                ' Cell selection lets the user select any block of cells. With CopyColumnHeaders
                ' off, copying puts only the cell values on the clipboard.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

            End With

            '---------------------------------------------------------------------------------------

            With GV_List

                ' Each FieldName must match a column name in the bound data exactly, including the
                ' Greek text, spaces and punctuation. A column whose name has no match just stays
                ' empty. The Visible flag sets only the default set of shown columns.
                Dim GV_Col_Supplier_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Προμηθευτή", .Visible = False}
                Dim GV_Col_Supplier_Title As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Επωνυμία Προμηθευτή", .Visible = True}
                Dim GV_Col_Supplier_Vat_Num As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Α.Φ.Μ. Προμηθευτή", .Visible = False}
                Dim GV_Col_Supplier_Phone_01 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τηλέφωνο 1 Προμηθευτή", .Visible = False}
                Dim GV_Col_Supplier_Phone_02 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τηλέφωνο 2 Προμηθευτή", .Visible = False}
                Dim GV_Col_Supplier_Email As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Email Προμηθευτή", .Visible = False}


                ' The first band holds the movement itself: supplier, date, document, the item as
                ' recorded on the line, quantities and amounts.
                Dim GV_Col_Transaction_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Κίνησης", .Visible = True}

                Dim GV_Col_Transaction_Commercial_Document_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΜΚ Παραστατικού Κίνησης", .Visible = False}
                Dim GV_Col_Transaction_Commercial_Document_Type As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος Παραστατικού Κίνησης", .Visible = True}
                Dim GV_Col_Transaction_Commercial_Document_Number As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αριθμός Παραστατικού Κίνησης", .Visible = True}
                Dim GV_Col_Transaction_Commercial_Document_Store_Code_xFK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κατάστημα Κίνησης", .Visible = True}  'Κατάστημα
                Dim GV_Col_Transaction_Commercial_Document_Warehouse_Code_xFK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αποθήκη Κίνησης", .Visible = False}  'Αποθήκη

                Dim GV_Col_Item_Transaction_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδικός Είδους Κίνησης", .Visible = True}
                Dim GV_Col_Item_Transaction_Description_01 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή Είδους Κίνησης", .Visible = True}
                ' The memo editor, together with RowAutoHeight, lets a long multi-line reason show
                ' in full by making the row taller.
                Dim GV_Col_Item_Transaction_Description_Reason As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αιτιολογία Είδους Κίνησης", .Visible = False, .ColumnEdit = Col_Grid_Memo}

                ' Two quantity fields per movement; both get the same number format and the same
                ' sums below.
                Dim GV_Col_Item_Transaction_Quantity_01 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ποσότητα Κίνησης (Τεμαχιακή)", .Visible = True}
                Dim GV_Col_Item_Transaction_Quantity_02 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ποσότητα Κίνησης (Αξιακή)", .Visible = True}

                Dim GV_Col_Item_Transaction_Amount_01 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αξία Κίνησης (Με Φόρους)", .Visible = True}
                Dim GV_Col_Item_Transaction_FPA_Amount As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α Κίνησης", .Visible = True}
                Dim GV_Col_Item_Transaction_Amount_02 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τελική Αξία Κίνησης", .Visible = True}

                'Ρύθμιση Μορφοποίησης Εμφανίωσης Στηλών.
                GV_Col_Transaction_Date.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime                    'Ημ. Κίνησης
                ' Shows two-digit day and month with a four-digit year and drops any time part.
                GV_Col_Transaction_Date.DisplayFormat.FormatString = "dd/MM/yyyy"
                GV_Col_Item_Transaction_Quantity_01.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric         'Ποσότητα Κίνησης (Τεμαχιακή)
                ' "#,0.##" keeps at most two decimals and drops trailing zeros. For example,
                ' 1234.5 shows as 1,234.5 and 12 shows as 12, with the group and decimal
                ' separators of the current culture.
                GV_Col_Item_Transaction_Quantity_01.DisplayFormat.FormatString = "#,0.##"
                GV_Col_Item_Transaction_Quantity_02.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric         'Ποσότητα Κίνησης (Αξιακή)
                GV_Col_Item_Transaction_Quantity_02.DisplayFormat.FormatString = "#,0.##"
                GV_Col_Item_Transaction_Amount_01.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric           'Αξία Κίνησης (Με Φόρους)
                ' "#,0.00 €" always shows two decimals and appends the euro sign, so 1234.5 shows
                ' as 1,234.50 €.
                GV_Col_Item_Transaction_Amount_01.DisplayFormat.FormatString = "#,0.00 €"
                GV_Col_Item_Transaction_FPA_Amount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric          'Φ.Π.Α Κίνησης
                GV_Col_Item_Transaction_FPA_Amount.DisplayFormat.FormatString = "#,0.00 €"
                GV_Col_Item_Transaction_Amount_02.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric          'Τελική Αξία Κίνησης
                GV_Col_Item_Transaction_Amount_02.DisplayFormat.FormatString = "#,0.00 €"

                '//////////////////////////////////////////

                Dim GV_Col_Item_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδικός", .Visible = False}
                ' The second band holds the item's own data, separate from the code and
                ' description recorded on the movement line. Most of these columns start hidden.
                Dim GV_Col_Item_Description_01 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = False}
                Dim GV_Col_Item_Description_02 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = False}

                Dim GV_Col_Img_Name_Xrwmatismou_xFK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = False}
                Dim GV_Col_Group_Code_xFK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ομάδα", .Visible = True}
                Dim GV_Col_Sub_Group_Code_xFK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Υποομάδα", .Visible = True}
                Dim GV_Col_Barcode As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Barcode", .Visible = False}
                Dim GV_Col_Item_Factory_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδικός Εργοστασίου", .Visible = False}
                Dim GV_Col_Item_Cat_Type_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος", .Visible = False}
                Dim GV_Col_VAT_Perc As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α (%)", .Visible = True}
                Dim GV_Col_Item_Cost_Price As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = True}
                Dim GV_Col_Item_Purchase_Price As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Dim GV_Col_Item_Over_Wholesale_Price As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = False}
                Dim GV_Col_Item_Wholesale_Price As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = False}
                Dim GV_Col_Item_Retail_Price As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = False}
                ' All three flag columns share the Grid_Image_Checkbox editor for display.
                Dim GV_Col_Item_Is_Final_Category As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim GV_Col_Item_Has_Batches As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Παρτίδες", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim GV_Col_Item_IsActive_For_Sales As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ενεργό Για Πωλήσεις", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}

                'Ρύθμιση Μορφοποίησης Εμφανίωσης Στηλών.
                GV_Col_VAT_Perc.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric                  'Φ.Π.Α (%)
                ' The VAT rate is a plain number with two decimals and no percent sign, so 24
                ' shows as 24.00.
                GV_Col_VAT_Perc.DisplayFormat.FormatString = "#,0.00"
                GV_Col_Item_Cost_Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric           'Τιμή Κόστους
                GV_Col_Item_Cost_Price.DisplayFormat.FormatString = "#,0.00 €"
                GV_Col_Item_Purchase_Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric           'Τιμή Αγοράς
                GV_Col_Item_Purchase_Price.DisplayFormat.FormatString = "#,0.00 €"
                GV_Col_Item_Over_Wholesale_Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric           'Τιμή Υπερχονδρικής
                GV_Col_Item_Over_Wholesale_Price.DisplayFormat.FormatString = "#,0.00 €"
                GV_Col_Item_Wholesale_Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric           'Τιμή Χονδρικής
                GV_Col_Item_Wholesale_Price.DisplayFormat.FormatString = "#,0.00 €"
                GV_Col_Item_Retail_Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric           'Τιμή Λιανικής
                GV_Col_Item_Retail_Price.DisplayFormat.FormatString = "#,0.00 €"
                '//////////////////////////////////////////

                Dim GV_Col_SLE_Datetime As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim GV_Col_SLE_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim GV_Col_SLE_LastUpdate_DateTime As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim GV_Col_SLE_LastUpdate_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}

                'Ρύθμιση Μορφοποίησης Εμφανίωσης Στηλών.
                GV_Col_SLE_Datetime.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime          'Ημ. Καταχώρησης
                ' Full timestamps down to the second, on a 24-hour clock.
                GV_Col_SLE_Datetime.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                GV_Col_SLE_LastUpdate_DateTime.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime          'Ημ. Τελευταίας Τροποποίησης
                GV_Col_SLE_LastUpdate_DateTime.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"


                ' VisibleIndex fixes the default left-to-right order of the bands: movement, then
                ' item, then audit.
                Dim BandedC0 As New GridBand With {.Caption = "Στοιχεία Κίνησης", .Name = "Στοιχεία Κίνησης", .VisibleIndex = 0}
                Dim BandedC1 As New GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}
                ' The audit band is created hidden. Its four columns, though each is marked
                ' Visible, show nothing until a user makes the band visible.
                Dim BandedC2 As New GridBand With {.Caption = "Στοιχεία Εγγραφής Είδους Αποθήκης", .Name = "Στοιχεία Εγγραφής Είδους Αποθήκης", .Visible = False, .VisibleIndex = 2}


                BandedC0.ImageOptions.Image = My.Resources.boorder_16x16
                BandedC1.ImageOptions.Image = My.Resources.boproduct_16x16
                BandedC2.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view rejoins the grid's collection here, undoing the Clear at the start,
                ' before its bands and columns are attached.
                Grid_List.ViewCollection.Add(GV_List)

                'Προσθήκη Bands.
                .Bands.AddRange(New GridBand() {BandedC0, BandedC1, BandedC2})

                'Προσθήκη Columns στο Band.
                BandedC0.Columns.Add(GV_Col_Supplier_Code)
                ' Within a band, columns appear in the order of these Add calls. That is the
                ' default order when no saved layout exists.
                BandedC0.Columns.Add(GV_Col_Supplier_Title)
                BandedC0.Columns.Add(GV_Col_Supplier_Vat_Num)
                BandedC0.Columns.Add(GV_Col_Supplier_Phone_01)
                BandedC0.Columns.Add(GV_Col_Supplier_Phone_02)
                BandedC0.Columns.Add(GV_Col_Supplier_Email)


                BandedC0.Columns.Add(GV_Col_Transaction_Date)
                BandedC0.Columns.Add(GV_Col_Transaction_Commercial_Document_Code)
                BandedC0.Columns.Add(GV_Col_Transaction_Commercial_Document_Type)
                BandedC0.Columns.Add(GV_Col_Transaction_Commercial_Document_Number)
                BandedC0.Columns.Add(GV_Col_Transaction_Commercial_Document_Store_Code_xFK)
                BandedC0.Columns.Add(GV_Col_Transaction_Commercial_Document_Warehouse_Code_xFK)

                BandedC0.Columns.Add(GV_Col_Item_Transaction_Code)
                BandedC0.Columns.Add(GV_Col_Item_Transaction_Description_01)
                BandedC0.Columns.Add(GV_Col_Item_Cat_Type_Code)
                BandedC0.Columns.Add(GV_Col_Item_Transaction_Description_Reason)
                BandedC0.Columns.Add(GV_Col_Item_Transaction_Quantity_01)
                BandedC0.Columns.Add(GV_Col_Item_Transaction_Quantity_02)
                BandedC0.Columns.Add(GV_Col_Item_Transaction_Amount_01)
                BandedC0.Columns.Add(GV_Col_Item_Transaction_FPA_Amount)
                BandedC0.Columns.Add(GV_Col_Item_Transaction_Amount_02)

                ' Item master data columns go into the second band.
                BandedC1.Columns.Add(GV_Col_Item_Code)
                BandedC1.Columns.Add(GV_Col_Item_Description_01)
                BandedC1.Columns.Add(GV_Col_Item_Description_02)

                BandedC1.Columns.Add(GV_Col_Img_Name_Xrwmatismou_xFK)
                BandedC1.Columns.Add(GV_Col_Group_Code_xFK)
                BandedC1.Columns.Add(GV_Col_Sub_Group_Code_xFK)
                BandedC1.Columns.Add(GV_Col_Barcode)
                BandedC1.Columns.Add(GV_Col_Item_Factory_Code)
                BandedC1.Columns.Add(GV_Col_Item_Cat_Type_Code)
                BandedC1.Columns.Add(GV_Col_VAT_Perc)
                BandedC1.Columns.Add(GV_Col_Item_Cost_Price)
                BandedC1.Columns.Add(GV_Col_Item_Purchase_Price)
                BandedC1.Columns.Add(GV_Col_Item_Over_Wholesale_Price)
                BandedC1.Columns.Add(GV_Col_Item_Wholesale_Price)
                BandedC1.Columns.Add(GV_Col_Item_Retail_Price)
                BandedC1.Columns.Add(GV_Col_Item_Is_Final_Category)
                BandedC1.Columns.Add(GV_Col_Item_Has_Batches)
                BandedC1.Columns.Add(GV_Col_Item_IsActive_For_Sales)

                ' The four audit columns go into the hidden third band.
                BandedC2.Columns.Add(GV_Col_SLE_Datetime)
                BandedC2.Columns.Add(GV_Col_SLE_User)
                BandedC2.Columns.Add(GV_Col_SLE_LastUpdate_DateTime)
                BandedC2.Columns.Add(GV_Col_SLE_LastUpdate_User)

                'Ανάκτηση του GridLayout.
                Dim Grid_Layout As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, GV_List.Name)

                ' Nothing means no layout is stored for this form and view, so the defaults in the
                ' Else branch run. Any byte array is read as a serialized layout and restored over
                ' the columns just built, and the whole Else branch, summaries included, is
                ' skipped.
                If Grid_Layout IsNot Nothing Then
                    Dim Memory_Stream As New MemoryStream(Grid_Layout)
                    GV_List.RestoreLayoutFromStream(Memory_Stream)
                Else
                    'Εφόσον δεν υπάρχει GridLayout τότε προσαρμόζουμε τα Columns με βάση το Χ Ratio του Screen του χρήστη.
                    '--------------------------------------------------------------------------------------------------------

                    BandedC0.AppearanceHeader.BackColor = Color.Aquamarine
                    BandedC1.AppearanceHeader.BackColor = Color.SkyBlue
                    BandedC2.AppearanceHeader.BackColor = Color.PaleTurquoise

                    'Ρύθμιση Κεντραρίσματος για όλα τα προς εμφάνισιΌ ολα τα Headers των Bands.
                    '--------------------------------------------------------------------------
                    For i = 0 To .Bands.Count - 1

                        ' Every band, the hidden audit band included, gets centred bold header
                        ' text.
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For ii = 0 To .Bands(i).Columns.Count - 1
                            ' Column headers take their band's colour. For example, every header
                            ' under "Στοιχεία Κίνησης" becomes Aquamarine, so the bands stay
                            ' visually grouped.
                            .Bands(i).Columns(ii).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(ii).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next ii

                    Next i

                    ' Widths are design pixels scaled by MainForm.X_Ratio; with a ratio of 1.5,
                    ' the supplier title width of 230 becomes 345. ColumnAutoWidth is off, so
                    ' these widths are kept and the grid scrolls sideways instead of squeezing the
                    ' columns.
                    GV_Col_Supplier_Code.Width = (50 * MainForm.X_Ratio)
                    GV_Col_Supplier_Title.Width = (230 * MainForm.X_Ratio)
                    GV_Col_Supplier_Vat_Num.Width = (70 * MainForm.X_Ratio)
                    GV_Col_Supplier_Phone_01.Width = (80 * MainForm.X_Ratio)
                    GV_Col_Supplier_Phone_02.Width = (80 * MainForm.X_Ratio)
                    GV_Col_Supplier_Email.Width = (200 * MainForm.X_Ratio)


                    ' Hidden columns get widths too, so they open at a usable size if a user shows
                    ' them.
                    GV_Col_Transaction_Date.Width = (80 * MainForm.X_Ratio)
                    GV_Col_Transaction_Commercial_Document_Code.Width = (80 * MainForm.X_Ratio)
                    GV_Col_Transaction_Commercial_Document_Type.Width = (200 * MainForm.X_Ratio)
                    GV_Col_Transaction_Commercial_Document_Number.Width = (80 * MainForm.X_Ratio)
                    GV_Col_Transaction_Commercial_Document_Store_Code_xFK.Width = (120 * MainForm.X_Ratio)
                    GV_Col_Transaction_Commercial_Document_Warehouse_Code_xFK.Width = (200 * MainForm.X_Ratio)
                    GV_Col_Item_Transaction_Code.Width = (70 * MainForm.X_Ratio)
                    GV_Col_Item_Transaction_Description_01.Width = (200 * MainForm.X_Ratio)
                    GV_Col_Item_Transaction_Description_Reason.Width = (230 * MainForm.X_Ratio)
                    GV_Col_Item_Transaction_Quantity_01.Width = (110 * MainForm.X_Ratio)
                    GV_Col_Item_Transaction_Quantity_02.Width = (110 * MainForm.X_Ratio)
                    GV_Col_Item_Transaction_Amount_01.Width = (120 * MainForm.X_Ratio)
                    GV_Col_Item_Transaction_FPA_Amount.Width = (120 * MainForm.X_Ratio)
                    GV_Col_Item_Transaction_Amount_02.Width = (120 * MainForm.X_Ratio)

                    'Ρύθμιση Κεντραρίσματος για Συγκεκριμένα Columns.
                    GV_Col_Supplier_Code.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'Κωδ. Προμηθευτή.
                    ' Only codes, dates and document numbers are centred; text and amount cells
                    ' keep the default alignment.
                    GV_Col_Transaction_Date.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center                   'Ημ. Κίνησης.
                    GV_Col_Transaction_Commercial_Document_Number.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center                   'Αριθμός Παραστατικού Κίνησης.
                    GV_Col_Item_Transaction_Code.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center                       'Κωδικός Είδους Κίνησης.

                    ' Widths for the item band use the same X_Ratio scaling as the band above.
                    GV_Col_Item_Code.Width = (70 * MainForm.X_Ratio)
                    GV_Col_Item_Description_01.Width = (200 * MainForm.X_Ratio)
                    GV_Col_Item_Description_02.Width = (200 * MainForm.X_Ratio)
                    GV_Col_Img_Name_Xrwmatismou_xFK.Width = (120 * MainForm.X_Ratio)
                    GV_Col_Group_Code_xFK.Width = (120 * MainForm.X_Ratio)
                    GV_Col_Sub_Group_Code_xFK.Width = (120 * MainForm.X_Ratio)
                    GV_Col_Barcode.Width = (120 * MainForm.X_Ratio)
                    GV_Col_Item_Factory_Code.Width = (120 * MainForm.X_Ratio)
                    GV_Col_Item_Cat_Type_Code.Width = (100 * MainForm.X_Ratio)
                    GV_Col_VAT_Perc.Width = (70 * MainForm.X_Ratio)
                    GV_Col_Item_Cost_Price.Width = (70 * MainForm.X_Ratio)
                    GV_Col_Item_Purchase_Price.Width = (70 * MainForm.X_Ratio)
                    GV_Col_Item_Over_Wholesale_Price.Width = (80 * MainForm.X_Ratio)
                    GV_Col_Item_Wholesale_Price.Width = (80 * MainForm.X_Ratio)
                    GV_Col_Item_Retail_Price.Width = (80 * MainForm.X_Ratio)
                    GV_Col_Item_Is_Final_Category.Width = (90 * MainForm.X_Ratio)
                    GV_Col_Item_Has_Batches.Width = (90 * MainForm.X_Ratio)
                    GV_Col_Item_IsActive_For_Sales.Width = (90 * MainForm.X_Ratio)

                    ' Widths for the audit band use the same X_Ratio scaling.
                    GV_Col_SLE_Datetime.Width = (120 * MainForm.X_Ratio)
                    GV_Col_SLE_User.Width = (110 * MainForm.X_Ratio)
                    GV_Col_SLE_LastUpdate_DateTime.Width = (120 * MainForm.X_Ratio)
                    GV_Col_SLE_LastUpdate_User.Width = (110 * MainForm.X_Ratio)

                    'Ρύθμιση Κεντραρίσματος για Συγκεκριμένα Columns.
                    GV_Col_SLE_Datetime.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center           'Ημ. Καταχώρησης.
                    ' The two timestamp columns are the only audit columns whose cells are
                    ' centred.
                    GV_Col_SLE_LastUpdate_DateTime.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center           'Ημ. Τελευταίας Τροποποίησης.

                    'Eμφάνιση SUM Ανα Φύλλο.
                    GV_Col_Item_Transaction_Quantity_01.Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα Κίνησης (Τεμαχιακή)", .DisplayFormat = "{0:0,#.##} Τεμ. "})
                    ' Footer totals over all shown rows, one sum for each of the five numeric
                    ' columns; the footer is visible because ShowFooter is on. The pattern
                    ' "{0:0,#.##}" groups thousands, so a quantity total of 1500.25 reads 1,500.25
                    ' Τεμ. These summaries exist only when no layout was restored.
                    GV_Col_Item_Transaction_Quantity_02.Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα Κίνησης (Αξιακή)", .DisplayFormat = "{0:0,#.##} Τεμ. "})
                    GV_Col_Item_Transaction_Amount_01.Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Αξία Κίνησης (Με Φόρους)", .DisplayFormat = "{0:0,#.00} € "})
                    GV_Col_Item_Transaction_FPA_Amount.Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Φ.Π.Α Κίνησης", .DisplayFormat = "{0:0,#.00} € "})
                    GV_Col_Item_Transaction_Amount_02.Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Τελική Αξία Κίνησης", .DisplayFormat = "{0:0,#.00} € "})

                    ' Group summaries belong to the view, not to the newly created columns.
                    ' Without this Clear, a second run would add another copy of each item.
                    GV_List.GroupSummary.Clear()

                    'Για την ομαδοποίηση αποτύπωματος ανά group των Columns που θέλουμε χωρίς αυτή την ομαδποίηση η λειτουργία δεν εφαρμόζεται.
                    '------------------------------------------------------------------------------------------------------------------------
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", GV_Col_Item_Transaction_Quantity_01, "{0:0,#.##} Τεμ. "))
                    ' The third argument ties each group total to its column, so the sum appears
                    ' in that column's cell of the group footer. With VisibleIfExpanded, those
                    ' footers appear only under expanded groups.
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", GV_Col_Item_Transaction_Quantity_02, "{0:0,#.##} Τεμ. "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Κίνησης (Με Φόρους)", GV_Col_Item_Transaction_Amount_01, "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Κίνησης", GV_Col_Item_Transaction_FPA_Amount, "{0:0,#.00} € "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία Κίνησης", GV_Col_Item_Transaction_Amount_02, "{0:0,#.00} € "))

                    ' Summary1 and Summary2 have no footer column, so they are drawn in the group
                    ' row text, for example " [Τελική Αξία Κίνησης = 1,234.50 € ] ". This way a
                    ' collapsed group still shows its two amounts.
                    Dim Summary1 As DevExpress.XtraGrid.GridGroupSummaryItem = New GridGroupSummaryItem With {.FieldName = "Αξία Κίνησης (Με Φόρους)", .DisplayFormat = " [Αξία Κίνησης (Με Φόρους) = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    Dim Summary2 As DevExpress.XtraGrid.GridGroupSummaryItem = New GridGroupSummaryItem With {.FieldName = "Τελική Αξία Κίνησης", .DisplayFormat = " [Τελική Αξία Κίνησης = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    ' Both items sum fields that already have footer items above. For an expanded
                    ' group, those two totals therefore show twice: in the group row and in the
                    ' footer.
                    GV_List.GroupSummary.AddRange(New GridGroupSummaryItem() {Summary1, Summary2})

                End If

            End With

        Catch ex As Exception

            ' Any failure during setup is reported with the method name, the message and any inner
            ' exception, and then the method returns normally. The view stays in whatever state it
            ' had reached, for example with columns built but no layout applied.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)


        End Try

    End Sub

#End Region


End Class
