' Rebuilds the serial-number list grid from scratch as a read-only banded view. It first detaches
' the data source and clears the old view, then sets the view options. Next it defines columns by
' data field name and places them in three bands: serial number details, item details, and a
' record-info band that starts hidden. It then asks Load_Grid_Layout for a layout saved under the
' form name and the view name. If one exists, it is restored as is. If not, defaults are applied:
' header colours, widths scaled by MainForm.X_Ratio, and footer and group summaries. Because
' columns bind only through FieldName, whatever data source is assigned afterwards must expose
' columns with exactly these names.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports Microsoft.Win32


Partial Public Class Serial_Numbers
    Inherits DevExpress.XtraEditors.XtraForm

    '===================================================
    '          Φόρμα Αρχικοποίησης Προβολής Χ Ε Ι Ρ Ι Σ Τ Η
    '                       (Αρχική Προβολή)
    '===================================================
    Private Sub Fr_Arxikopoihsh_View_Main()
        ' Any exception raised during setup is caught at the end and shown in a message box. That
        ' includes a failed column lookup in the default branch. The grid is left in whatever
        ' partly built state it had reached.
        Try
            ' The data source is dropped before columns and bands are removed, so the grid never
            ' binds rows to a half-built view. The caller has to assign the data source again
            ' after this method returns.
            Grid_List.DataSource = Nothing
            ' The view collection is emptied here and GV_List is added back further down, so
            ' repeated calls do not leave duplicate views registered on the grid.
            Grid_List.ViewCollection.Clear()
            With GV_List
                ' This name is the second key passed to Load_Grid_Layout below. Changing it means
                ' any layout already saved under the old name is no longer found.
                .Name = "View_Main"
                ' Columns and bands are cleared so the method can run again to reset the view to
                ' its initial state without duplicates.
                .Columns.Clear()
                .Bands.Clear()
                ' These Store flags control what a saved layout stream holds. With all of them on,
                ' a restore brings back appearance, visual options, sorting, grouping, summaries
                ' and format rules, not only column order and widths.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue    'Επιλέγουμε το χρώμα των γραμμών.
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                ' Editor buttons and in-place images, such as the checkbox image columns, are
                ' drawn in every row rather than only in the focused cell.
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False               'Να μην προσαρμόζεται αυτόματα το πλάτος των στηλών στο πλάτος του πίνακα
                .OptionsView.RowAutoHeight = True                  'Να αυξομειώνεται αυτόματα το ύψος της γραμμής ανάλογα με το μέγεθος του κειμένου
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True        'Δεν επιτρέπεται κυλιόμενο κείμενο στα ονόματα των πεδίων, αλλά περικοπή με αποτελέσμα να φαίνεται ολόκληρο το κείμενο.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False                          'Να μην γίνεται αυτόματη συγχώνευση κελιών, αν έχουν ίδιες τιμές.
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False             'Να ΜΗΝ εμφανίζεται η δυνατότητα άμεσης επιλογής Group Summary
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False   'Να ΜΗΝ εμφανίζεται η δυνατότητα επεξεργασίας του Δονεμένου GroupSummary
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False     'Να ΜΗΝ εμφανίζεται η δυνατότητα Μέσα ή Κάτω από την ομάδα
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False          'Να ΜΗΝ εμφανίζεται η δυνατότητα Μορφοποίησης Κελιών
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed
                ' Editable is off and ReadOnly is on, so the grid serves only as a display list.
                ' The editor show mode matters only if editing is switched back on.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-mode multi-select lets the user select rectangular blocks of cells. With
                ' column headers excluded from the clipboard, a copy holds only the cell values.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

                'Παραμετροποίηση Στηλών.
                Dim BC_Main As New BandedGridColumn With {.FieldName = "ΜΚ", .Visible = True}
                ' Grid_Image_Checkbox draws the boolean value as an image. Columns created with
                ' Visible False still exist in the view: the user can show them through
                ' customization, and a saved layout keeps that choice.
                Dim BC_Visible As New BandedGridColumn With {.FieldName = "Ενεργό Serial Number", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                Dim BC_Registration_Date As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης Serial Number", .Visible = True}
                Dim BC_Serial_Number As New BandedGridColumn With {.FieldName = "Serial Number", .Visible = True}
                Dim BC_Comment As New BandedGridColumn With {.FieldName = "Σχόλια Serial Number", .Visible = True}
                Dim BC_Pieces As New BandedGridColumn With {.FieldName = "Τεμάχια", .Visible = True}
                Dim BC_Depo As New BandedGridColumn With {.FieldName = "Αποθήκη", .Visible = True}
                Dim BC_War_Start As New BandedGridColumn With {.FieldName = "Έναρξη Εγγύησης", .Visible = False}
                Dim BC_War_End As New BandedGridColumn With {.FieldName = "Λήξη Εγγύησης", .Visible = False}
                Dim BC_Customer As New BandedGridColumn With {.FieldName = "Πελάτης Πρώτης Κίνησης", .Visible = False}
                Dim BC_Owner As New BandedGridColumn With {.FieldName = "Ιδιοκτήτης", .Visible = False}
                ' The serial number registration date and the warranty dates show day, month and
                ' four-digit year only, without the time part.
                With BC_Registration_Date
                    .DisplayFormat.FormatType = FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy"
                End With
                With BC_War_Start
                    .DisplayFormat.FormatType = FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy"
                End With
                With BC_War_End
                    .DisplayFormat.FormatType = FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy"
                End With

                ' The item columns below describe the product behind each serial number. Most
                ' price and code columns start hidden so the default view stays narrow.
                Dim BC_Code As New BandedGridColumn With {.FieldName = "Κωδικός", .Visible = True}
                Dim BC_Description As New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
                Dim BC_AddDescription As New BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = False}
                Dim BC_Manufacturer As New BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = True}
                Dim BC_Group As New BandedGridColumn With {.FieldName = "Ομάδα", .Visible = True}
                Dim BC_Subgroup As New BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = True}
                Dim BC_BarCode As New BandedGridColumn With {.FieldName = "Barcode", .Visible = False}
                Dim BC_Code_Factory As New BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Visible = False}
                Dim BC_AccountingType As New BandedGridColumn With {.FieldName = "Τύπος Είδους", .Visible = False}
                Dim BC_Vat As New BandedGridColumn With {.FieldName = "Φ.Π.Α (%)", .Visible = False}
                Dim BC_Cost_Price As New BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = False}
                Dim BC_Purchase_Price As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = False}
                Dim BC_Wholesale_Price_Plus As New BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = False}
                Dim BC_Wholesale_Price As New BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = False}
                Dim BC_Retail_Price As New BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = False}
                Dim BC_HasSer As New BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                Dim BC_HasLot As New BandedGridColumn With {.FieldName = "Παρακολουθεί Παρτίδες", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                Dim BC_ItemEnable As New BandedGridColumn With {.FieldName = "Ενεργό Για Πωλήσεις", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                ' The pattern "#,0.00" groups thousands and always shows two decimals, so 1234.5
                ' displays as 1,234.50, with separators taken from the current culture. The VAT
                ' percentage uses it bare, while the price columns below add a euro sign after the
                ' number.
                With BC_Vat
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00"
                End With
                With BC_Cost_Price
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With
                With BC_Purchase_Price
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With
                With BC_Wholesale_Price_Plus
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With
                With BC_Wholesale_Price
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With
                With BC_Retail_Price
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                ' These four columns go into the record-info band. Their own Visible is True, but
                ' they stay hidden because the band itself starts hidden.
                Dim BC_Registration_Date_Item As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim BC_Registration_User As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim BC_Update_Date_Item As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim BC_Update_User As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                ' The record timestamps include the time down to the second, unlike the date-only
                ' serial number columns above.
                With BC_Registration_Date_Item
                    .DisplayFormat.FormatType = FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With
                With BC_Update_Date_Item
                    .DisplayFormat.FormatType = FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With

                'Οριοθέτηση Τριών Group
                Dim SerItem_Group As New GridBand With {.Caption = "Στοιχεία Serial Number", .Name = "Στοιχεία Serial Number", .VisibleIndex = 0}
                Dim Items_Group As New GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}
                Dim Rec_Group As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 2, .Visible = False}
                SerItem_Group.ImageOptions.Image = My.Resources.tag_16x16
                Items_Group.ImageOptions.Image = My.Resources.boproductgroup_16x16
                Rec_Group.ImageOptions.Image = My.Resources.Record_Info_16x16
                ' GV_List is put back into the collection that was cleared at the start, so the
                ' grid owns the view again before bands and columns are attached.
                Grid_List.ViewCollection.Add(GV_List)
                'Προσθήκη των Band στην προβολή.
                GV_List.Bands.AddRange(New GridBand() {SerItem_Group, Items_Group, Rec_Group})
                ' The order of the Add calls within a band sets the left-to-right order of its
                ' columns.
                SerItem_Group.Columns.Add(BC_Main)
                SerItem_Group.Columns.Add(BC_Visible)
                SerItem_Group.Columns.Add(BC_Registration_Date)
                SerItem_Group.Columns.Add(BC_Serial_Number)
                SerItem_Group.Columns.Add(BC_Comment)
                SerItem_Group.Columns.Add(BC_Pieces)
                SerItem_Group.Columns.Add(BC_Depo)
                SerItem_Group.Columns.Add(BC_War_Start)
                SerItem_Group.Columns.Add(BC_War_End)
                SerItem_Group.Columns.Add(BC_Customer)
                SerItem_Group.Columns.Add(BC_Owner)
                Items_Group.Columns.Add(BC_Code)
                Items_Group.Columns.Add(BC_Description)
                Items_Group.Columns.Add(BC_AddDescription)
                Items_Group.Columns.Add(BC_Manufacturer)
                Items_Group.Columns.Add(BC_Group)
                Items_Group.Columns.Add(BC_Subgroup)
                Items_Group.Columns.Add(BC_BarCode)
                Items_Group.Columns.Add(BC_Code_Factory)
                Items_Group.Columns.Add(BC_AccountingType)
                Items_Group.Columns.Add(BC_Vat)
                Items_Group.Columns.Add(BC_Cost_Price)
                Items_Group.Columns.Add(BC_Purchase_Price)
                Items_Group.Columns.Add(BC_Wholesale_Price_Plus)
                Items_Group.Columns.Add(BC_Wholesale_Price)
                Items_Group.Columns.Add(BC_Retail_Price)
                Items_Group.Columns.Add(BC_HasSer)
                Items_Group.Columns.Add(BC_HasLot)
                Items_Group.Columns.Add(BC_ItemEnable)
                Rec_Group.Columns.Add(BC_Registration_Date_Item)
                Rec_Group.Columns.Add(BC_Registration_User)
                Rec_Group.Columns.Add(BC_Update_Date_Item)
                Rec_Group.Columns.Add(BC_Update_User)

                'Φόρτωση τυχόν αποθηκευμένης διαμόρφωσης της προβολής
                Dim Layout_Grid() As Byte = Load_Grid_Layout(Name, GV_List.Name)
                ' A saved layout replaces everything in the Else branch, because colours, widths
                ' and summaries all come from the stream. Changes to the defaults below therefore
                ' never reach users who already have a stored layout.
                If Not Layout_Grid Is Nothing Then
                    Dim Ms As New IO.MemoryStream(Layout_Grid)
                    GV_List.RestoreLayoutFromStream(Ms)
                Else
                    'ΠΡΟΣΩΡΙΝΗ ΛΥΣΗ "Ασυμβατότητας" BandedGrid ως προς το χρώμα του Header
                    SerItem_Group.AppearanceHeader.BackColor = Color.Aquamarine
                    Items_Group.AppearanceHeader.BackColor = Color.SkyBlue
                    Rec_Group.AppearanceHeader.BackColor = Color.PaleTurquoise
                    ' Every band header is centred and bold. Each column header takes its band's
                    ' back colour and centred text, so a band and its columns read as one coloured
                    ' block.
                    For Index_GV_Band As Integer = 0 To GV_List.Bands.Count - 1
                        GV_List.Bands(Index_GV_Band).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        GV_List.Bands(Index_GV_Band).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For Index_GV_Column As Integer = 0 To GV_List.Bands(Index_GV_Band).Columns.Count - 1
                            GV_List.Bands(Index_GV_Band).Columns(Index_GV_Column).AppearanceHeader.BackColor = GV_List.Bands(Index_GV_Band).AppearanceHeader.BackColor
                            GV_List.Bands(Index_GV_Band).Columns(Index_GV_Column).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next
                    ' Default widths are base pixel values multiplied by MainForm.X_Ratio and
                    ' converted with CInt, which rounds halves to even. For example, 50 × 1.25 =
                    ' 62.5 becomes 62, and 120 × 1.25 gives 150. A name here that does not match a
                    ' FieldName above makes the lookup fail, and the handler at the end skips the
                    ' remaining defaults.
                    GV_List.Columns.Item("ΜΚ").Width = CInt(50 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Ενεργό Serial Number").Width = CInt(60 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Ημ. Καταχώρησης Serial Number").Width = CInt(100 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Serial Number").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Σχόλια Serial Number").Width = CInt(150 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Τεμάχια").Width = CInt(70 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Αποθήκη").Width = CInt(170 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Έναρξη Εγγύησης").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Λήξη Εγγύησης").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Πελάτης Πρώτης Κίνησης").Width = CInt(200 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Ιδιοκτήτης").Width = CInt(200 * MainForm.X_Ratio)
                    ' The three serial-number date columns centre their cell text to match the
                    ' centred headers.
                    GV_List.Columns.Item("Ημ. Καταχώρησης Serial Number").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns.Item("Έναρξη Εγγύησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns.Item("Λήξη Εγγύησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns.Item("Κωδικός").Width = CInt(70 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Περιγραφή").Width = CInt(200 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Δεύτερη Περιγραφή").Width = CInt(200 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Κατασκευαστής").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Ομάδα").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Υποομάδα").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Barcode").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Τύπος Είδους").Width = CInt(100 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Φ.Π.Α (%)").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Τιμή Κόστους").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Τιμή Αγοράς").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Τιμή Υπερχονδρικής").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Τιμή Χονδρικής").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Τιμή Λιανικής").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Παρακολουθεί Serial Number").Width = CInt(90 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Παρακολουθεί Παρτίδες").Width = CInt(90 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Ενεργό Για Πωλήσεις").Width = CInt(90 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Ημ. Καταχώρησης").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns.Item("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)
                    ' Only the two timestamp columns of the record band are centred; the user-name
                    ' columns keep the default alignment.
                    GV_List.Columns.Item("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns.Item("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    'Επιλογή του αθροίσματος στα κελιά που επιθυμούμε όταν ΔΕΝ είναι σε ομάδα.
                    GV_List.Columns.Item("Serial Number").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Serial Number", "# {0} # "))
                    ' A Custom summary has no built-in calculation. Its value is supplied through
                    ' the view's CustomSummaryCalculate event rather than computed by the grid.
                    GV_List.Columns.Item("Σχόλια Serial Number").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Σχόλια Serial Number", "# {0} # "))
                    ' The Τεμάχια footer adds up the pieces column. For example, rows holding 2, 1
                    ' and 5 show "8 Τεμ. ".
                    GV_List.Columns.Item("Τεμάχια").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τεμάχια", "{0} Τεμ. "))

                    'Επιλογή του αθροίσματος στα κελιά που επιθυμούμε όταν είναι σε ομάδα.
                    GV_List.GroupSummary.Clear()
                    ' Passing the column makes each of these three items show in the group footer
                    ' under that column. The group footer appears only while the group is
                    ' expanded, because of the GroupFooterShowMode set earlier.
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Serial Number", BC_Serial_Number, "# {0} # "))
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Σχόλια Serial Number", BC_Comment, "# {0} # "))
                    ' In "0,#.##" the comma between digit placeholders turns on thousands grouping
                    ' and the decimals are optional. So 1234.5 shows as "1,234.5" and 8 shows as
                    ' "8".
                    GV_List.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τεμάχια", BC_Pieces, "{0:0,#.##} Τεμ. "))

                    'Προσθήκη των αθροισμάτων στο Footer Group.
                    Dim M_Group_Summary1 As New GridGroupSummaryItem
                    With M_Group_Summary1
                        .FieldName = "Serial Number"
                        .DisplayFormat = " [Serial Numbers = {0}] "
                        .SummaryType = DevExpress.Data.SummaryItemType.Count
                    End With

                    ' Like the footer item for the same field, this Custom group value comes from
                    ' the view's CustomSummaryCalculate event.
                    Dim M_Group_Summary2 As New GridGroupSummaryItem
                    With M_Group_Summary2
                        .FieldName = "Σχόλια Serial Number"
                        .DisplayFormat = " [Σχόλια Serial Number = {0}] "
                        .SummaryType = DevExpress.Data.SummaryItemType.Custom
                    End With

                    ' This item uses the same sum and number pattern as the column-footer item
                    ' above, but shows it inline as " [Τεμάχια = 8] " for a group whose pieces add
                    ' up to 8.
                    Dim M_Group_Summary3 As New GridGroupSummaryItem
                    With M_Group_Summary3
                        .FieldName = "Τεμάχια"
                        .DisplayFormat = " [Τεμάχια = {0:0,#.##}] "
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                    End With
                    ' AddRange appends after the three column-footer items, so each group ends up
                    ' with six summary items: three under the columns and three in the group row.
                    GV_List.GroupSummary.AddRange(New GridSummaryItem() {M_Group_Summary1, M_Group_Summary2, M_Group_Summary3})
                End If
            End With
        Catch ex As Exception
            ' When there is an inner exception, its full ToString text, stack trace included, is
            ' appended to the message.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
