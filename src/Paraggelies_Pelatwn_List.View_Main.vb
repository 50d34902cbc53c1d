' Builds the banded grid view that lists customer orders together with their line items, retail
' price and record audit fields, then shows it in Grid_List. The single routine empties the grid,
' reuses the GV_List view object, sets its behaviour options and creates four bands with their
' columns. It then either restores a layout saved under this form's name and the view name
' "View_Main", or applies default colours, widths, alignments and summaries. Columns and bands
' must exist before a saved layout is restored, so that the layout has something to apply to. No
' data is bound here, because the data source is left empty.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Charts
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraLayout
Imports System.IO
Imports DevExpress.XtraCharts
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Paraggelies_Pelatwn_List
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Functions - Subs"

    ''' <summary>
    ''' Rebuilds View_Main from scratch each time it is called, so a second call yields the same
    ''' view, not duplicated columns or bands. Any exception is caught and shown to the user in a
    ''' message box, and the view keeps whatever state it had reached.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        ' Grid_List.DataSource is cleared first, so the view is never rebuilt while rows are bound
        ' to columns that are about to be removed.
        Try

            ' Clear DataSource of GridControl
            Grid_List.DataSource = Nothing

            ' Clear GridControl's Views
            Grid_List.ViewCollection.Clear()

            ' Create TableView
            Dim TableView_1 As BandedGridView = GV_List

            ' Default View Options
            With TableView_1

                ' View's Name
                .Name = "View_Main"

                ' Clear Columns
                .Columns.Clear()
                ' Bands are cleared along with columns, because the bands created below would
                ' otherwise sit beside those from an earlier call.
                .Bands.Clear()

                ' Users Is Permitted to Save View's Layout and Grid Options
                .OptionsLayout.StoreAllOptions = True
                ' These flags make the stored layout carry appearance, sort, group, summary and
                ' format-rule settings, not just column positions. That is why the restore branch
                ' below does not need to add summaries or colours again.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                ' Focused Row
                .Appearance.FocusedRow.ForeColor = System.Drawing.Color.Blue

                ' Options Customization
                .OptionsCustomization.AllowSort = True
                ' Users may sort and group but cannot use the column filter UI.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                ' Options View 
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                ' With auto width off, the fixed widths set later are kept as given and the grid
                ' scrolls horizontally instead of squeezing the columns to fit.
                .OptionsView.ColumnAutoWidth = False
                ' Rows grow in height to fit wrapped text such as long descriptions.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = False
                ' The footer is shown so that the per-column total summaries added below are
                ' visible, and the group panel lets users drag columns in to group by them.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers, which hold the column-aligned group summaries, appear only under
                ' groups that are expanded.
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                ' Merging is switched on at view level, but whether a column merges equal adjacent
                ' cells is decided per column by OptionsColumn.AllowMerge, which the end of this
                ' method sets.
                .OptionsView.AllowCellMerge = True
                .OptionsView.EnableAppearanceEvenRow = True

                ' Options Menu
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                ' Footer and summary context menus are turned off, so users cannot add, remove or
                ' change summaries themselves.
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False

                ' Options Find
                .OptionsFind.ShowFindButton = False
                ' The find panel cannot be opened by the user. The Search behaviour and Mixed
                ' parser apply only if the panel is shown some other way.
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed

                ' Options Behavior
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' Setting both Editable False and ReadOnly True leaves the list view-only, so no
                ' cell editor opens on click.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                ' Multiselect
                .OptionsSelection.MultiSelect = True
                ' CellSelect lets users mark rectangular blocks of cells, not whole rows.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                ' Copied cell blocks go to the clipboard without the header row, so only the
                ' values are pasted.
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

                ' Add Columns
                Dim GridColumn_Order_Code As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                Dim GridColumn_Order_Date As New BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                Dim GridColumn_Order_Seller_Code As New BandedGridColumn With {.FieldName = "Κωδ. Πωλητή", .Visible = False}
                Dim GridColumn_Order_Seller_Data As New BandedGridColumn With {.FieldName = "Στοιχεία Πωλητή", .Visible = True}
                Dim GridColumn_Order_Status_Code As New BandedGridColumn With {.FieldName = "Κωδ. Κατάστασης", .Visible = False}
                Dim GridColumn_Order_Status_Name As New BandedGridColumn With {.FieldName = "Περιγραφή Κατάστασης", .Visible = True}
                Dim GridColumn_Order_Customer_Code As New BandedGridColumn With {.FieldName = "Κωδ. Πελάτη", .Visible = False}
                Dim GridColumn_Order_Customer_Name As New BandedGridColumn With {.FieldName = "Επωνυμία Πελάτη", .Visible = True}
                Dim GridColumn_Order_Legal_Status_Code As New BandedGridColumn With {.FieldName = "Κωδ. Παραστατικού", .Visible = False}
                Dim GridColumn_Order_Legal_Status_Name As New BandedGridColumn With {.FieldName = "Περιγραφή Παραστατικού", .Visible = True}
                Dim GridColumn_Order_Store_Code As New BandedGridColumn With {.FieldName = "Κωδ. Αποθήκης", .Visible = False}
                Dim GridColumn_Order_Store_Name As New BandedGridColumn With {.FieldName = "Περιγραφή Αποθήκης", .Visible = True}
                ' Caption changes only the header text. The column is still found by its FieldName
                ' "Αξία Παραγγελίας" in the width, summary and merge settings below.
                Dim GridColumn_Order_Value As New BandedGridColumn With {.FieldName = "Αξία Παραγγελίας", .Caption = "Αξία", .Visible = True}
                Dim GridColumn_Order_Value_Vat As New BandedGridColumn With {.FieldName = "Φ.Π.Α Παραγγελίας", .Caption = "Φ.Π.Α", .Visible = True}
                Dim GridColumn_Order_Value_Sum As New BandedGridColumn With {.FieldName = "Σύνολο Παραγγελίας", .Caption = "Σύνολο", .Visible = True}

                ' Dates show with seconds, for example 05/03/2024 14:07:09.
                With GridColumn_Order_Date
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With

                ' Money columns use grouping, two decimals and a euro sign, for example 1234.5
                ' shows as 1,234.50 €. The separators follow the current culture.
                With GridColumn_Order_Value
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                With GridColumn_Order_Value_Vat
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                With GridColumn_Order_Value_Sum
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                ' This column's header reads "Κωδ.", the same as the order code, but its FieldName
                ' is "Κωδ. Είδους". A lookup by "Κωδ." therefore resolves to the order code
                ' column.
                Dim GridColumn_Order_LineProduct_Code As New BandedGridColumn With {.FieldName = "Κωδ. Είδους", .Caption = "Κωδ.", .Visible = True}
                Dim GridColumn_Order_LineProduct_Name As New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
                Dim GridColumn_Order_LineProduct_Reason As New BandedGridColumn With {.FieldName = "Αιτιολογία", .Visible = True}
                Dim GridColumn_Order_LineProduct_Quantity As New BandedGridColumn With {.FieldName = "Ποσότητα", .Visible = True}
                Dim GridColumn_Order_LineProduct_Value As New BandedGridColumn With {.FieldName = "Τιμή Μονάδος", .Visible = True}
                Dim GridColumn_Order_LineProduct_Discount1_Perc As New BandedGridColumn With {.FieldName = "Εκπ. 1", .Visible = True}
                Dim GridColumn_Order_LineProduct_Discount2_Perc As New BandedGridColumn With {.FieldName = "Εκπ. 2", .Visible = True}
                Dim GridColumn_Order_LineProduct_Discount_Final_Perc As New BandedGridColumn With {.FieldName = "Εκπ. Παραγγελίας", .Visible = True}
                Dim GridColumn_Order_LineProduct_AfterDisc_Value As New BandedGridColumn With {.FieldName = "Αξία Μετά Εκπτώσεων", .Visible = True}
                Dim GridColumn_Order_LineProduct_AfterDisc_Vat_Value As New BandedGridColumn With {.FieldName = "Φ.Π.Α Μετά Εκπτώσεων", .Visible = True}

                ' Quantity uses two decimals without a currency sign, for example 3 shows as 3.00.
                With GridColumn_Order_LineProduct_Quantity
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00"
                End With

                With GridColumn_Order_LineProduct_Value
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                ' All three discount columns show plain numbers without a percent sign, so 10
                ' appears as 10.00.
                With GridColumn_Order_LineProduct_Discount1_Perc
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00"
                End With

                With GridColumn_Order_LineProduct_Discount2_Perc
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00"
                End With

                With GridColumn_Order_LineProduct_Discount_Final_Perc
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00"
                End With

                ' The after-discount value and its VAT take the same euro format as the order
                ' totals.
                With GridColumn_Order_LineProduct_AfterDisc_Value
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                With GridColumn_Order_LineProduct_AfterDisc_Vat_Value
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                ' The retail price is the only column of the third band.
                Dim GridColumn_Order_LineProduct_Original_Value As New BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = True}

                With GridColumn_Order_LineProduct_Original_Value
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With

                ' The audit columns go into the fourth band, which starts hidden.
                Dim GridColumn_Date_Created As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim GridColumn_User_Created As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim GridColumn_Date_Updated As New BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
                Dim GridColumn_User_Updated As New BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}

                ' Created and updated timestamps share the date format of the order date.
                With GridColumn_Date_Created
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With

                With GridColumn_Date_Updated
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With

                ' VisibleIndex fixes the band order from left to right: order data, order items,
                ' store items, then record info.
                Dim TableView_1_Band_1 As New GridBand With {.Caption = "Στοιχεία Παραγγελίας", .Name = "Στοιχεία Παραγγελίας", .VisibleIndex = 0}
                Dim TableView_1_Band_2 As New GridBand With {.Caption = "Στοιχεία Ειδών Παραγγελίας", .Name = "Στοιχεία Ειδών Παραγγελίας", .VisibleIndex = 1}
                Dim TableView_1_Band_3 As New GridBand With {.Caption = "Στοιχεία Ειδών Αποθήκης", .Name = "Στοιχεία Ειδών Αποθήκης", .VisibleIndex = 2}
                ' The record-info band is created hidden. A restored layout may still show it, if
                ' the user made it visible before saving.
                Dim TableView_1_Band_4 As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = False}

                ' Each band header gets an icon from the project resources. The second and third
                ' bands share the product icon.
                TableView_1_Band_1.ImageOptions.Image = My.Resources.boorder_16x16
                TableView_1_Band_2.ImageOptions.Image = My.Resources.boproduct_16x16
                TableView_1_Band_3.ImageOptions.Image = My.Resources.boproduct_16x16
                TableView_1_Band_4.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The reused view is put back into the collection that was cleared at the start,
                ' so the grid owns it again.
                Grid_List.ViewCollection.Add(TableView_1)

                ' Bands are added to the view before columns are assigned to them. The order of
                ' the Add calls below is the left-to-right order of the columns inside each band.
                TableView_1.Bands.AddRange({TableView_1_Band_1, TableView_1_Band_2, TableView_1_Band_3, TableView_1_Band_4})
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Code)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Date)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Seller_Code)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Seller_Data)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Status_Code)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Status_Name)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Customer_Code)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Customer_Name)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Legal_Status_Code)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Legal_Status_Name)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Store_Code)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Store_Name)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Value)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Value_Vat)
                TableView_1_Band_1.Columns.Add(GridColumn_Order_Value_Sum)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_Code)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_Name)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_Reason)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_Quantity)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_Value)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_Discount1_Perc)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_Discount2_Perc)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_Discount_Final_Perc)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_AfterDisc_Value)
                TableView_1_Band_2.Columns.Add(GridColumn_Order_LineProduct_AfterDisc_Vat_Value)
                TableView_1_Band_3.Columns.Add(GridColumn_Order_LineProduct_Original_Value)
                TableView_1_Band_4.Columns.Add(GridColumn_Date_Created)
                TableView_1_Band_4.Columns.Add(GridColumn_User_Created)
                TableView_1_Band_4.Columns.Add(GridColumn_Date_Updated)
                TableView_1_Band_4.Columns.Add(GridColumn_User_Updated)

                ' Load Layout of View - If Layout Exists
                Dim stream_of_byte() As Byte = Load_Grid_Layout(Me.Name, .Name)
                ' When a layout exists, it supplies the colours, widths, alignments and summaries,
                ' and none of the defaults in the Else branch are applied. A layout saved before a
                ' column was added here will not contain that column's settings.
                If stream_of_byte IsNot Nothing Then
                    ' The byte array is wrapped in a MemoryStream, because the view restores only
                    ' from a stream.
                    Dim stream As New System.IO.MemoryStream(stream_of_byte)
                    .RestoreLayoutFromStream(stream)
                Else

                    ' Set Default Band's Colors
                    TableView_1_Band_1.AppearanceHeader.BackColor = System.Drawing.Color.Aquamarine
                    TableView_1_Band_2.AppearanceHeader.BackColor = System.Drawing.Color.SkyBlue
                    TableView_1_Band_3.AppearanceHeader.BackColor = System.Drawing.Color.Yellow
                    TableView_1_Band_4.AppearanceHeader.BackColor = System.Drawing.Color.PaleTurquoise

                    ' Set Default Optimal Column Widths
                    For i As Int32 = 0 To .Bands.Count - 1

                        ' Every band header is centred and bold, and then each child column header
                        ' takes the band's background. This gives, for example, aquamarine headers
                        ' across the whole order band.
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold

                        ' Horizontal Alignment to Column's Header
                        ' Change Band's Header Backgrounds to Child Columns's Backgrounds
                        For j As Int32 = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next

                    Next

                    ' Each width is a base pixel value multiplied by MainForm.X_Ratio. With a
                    ' ratio of 1.5, the 80 here becomes 120.
                    .Columns("Κωδ.").Width = 80 * MainForm.X_Ratio
                    .Columns("Ημερομηνία").Width = 110 * MainForm.X_Ratio
                    .Columns("Κωδ. Πωλητή").Width = 90 * MainForm.X_Ratio
                    .Columns("Στοιχεία Πωλητή").Width = 150 * MainForm.X_Ratio
                    .Columns("Κωδ. Κατάστασης").Width = 70 * MainForm.X_Ratio
                    .Columns("Περιγραφή Κατάστασης").Width = 120 * MainForm.X_Ratio
                    .Columns("Κωδ. Πελάτη").Width = 70 * MainForm.X_Ratio
                    .Columns("Επωνυμία Πελάτη").Width = 200 * MainForm.X_Ratio
                    .Columns("Κωδ. Παραστατικού").Width = 80 * MainForm.X_Ratio
                    .Columns("Περιγραφή Παραστατικού").Width = 250 * MainForm.X_Ratio
                    .Columns("Κωδ. Αποθήκης").Width = 70 * MainForm.X_Ratio
                    .Columns("Περιγραφή Αποθήκης").Width = 160 * MainForm.X_Ratio
                    .Columns("Αξία Παραγγελίας").Width = 120 * MainForm.X_Ratio
                    .Columns("Φ.Π.Α Παραγγελίας").Width = 120 * MainForm.X_Ratio
                    .Columns("Σύνολο Παραγγελίας").Width = 120 * MainForm.X_Ratio

                    ' Short code columns are centred. Most of them start hidden but keep this
                    ' alignment if a user shows them.
                    .Columns("Κωδ. Πωλητή").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδ. Κατάστασης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδ. Πελάτη").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδ. Παραστατικού").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδ. Αποθήκης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' The line-item band gets its widths here, and its product code is centred
                    ' like the order codes.
                    .Columns("Κωδ. Είδους").Width = 70 * MainForm.X_Ratio
                    .Columns("Περιγραφή").Width = 230 * MainForm.X_Ratio
                    .Columns("Αιτιολογία").Width = 230 * MainForm.X_Ratio
                    .Columns("Ποσότητα").Width = 90 * MainForm.X_Ratio
                    .Columns("Τιμή Μονάδος").Width = 70 * MainForm.X_Ratio
                    .Columns("Εκπ. 1").Width = 70 * MainForm.X_Ratio
                    .Columns("Εκπ. 2").Width = 70 * MainForm.X_Ratio
                    .Columns("Εκπ. Παραγγελίας").Width = 70 * MainForm.X_Ratio
                    .Columns("Αξία Μετά Εκπτώσεων").Width = 120 * MainForm.X_Ratio
                    .Columns("Φ.Π.Α Μετά Εκπτώσεων").Width = 120 * MainForm.X_Ratio

                    .Columns("Κωδ. Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' The retail price and the four audit columns share fixed widths, and the two
                    ' timestamp columns are centred.
                    .Columns("Τιμή Λιανικής").Width = 120 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' Summaries 
                    .Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Κωδ.", "# {0} # "))

                    ' Custom summaries take their value from the view's CustomSummaryCalculate
                    ' event rather than from a built-in aggregate. The format "{0:0,#.00}" renders
                    ' 1234.5 as "1,234.50".
                    .Columns("Αξία Παραγγελίας").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Custom, "Αξία Παραγγελίας", "{0:0,#.00} € "))
                    .Columns("Φ.Π.Α Παραγγελίας").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Custom, "Φ.Π.Α Παραγγελίας", "{0:0,#.00} € "))
                    .Columns("Σύνολο Παραγγελίας").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Custom, "Σύνολο Παραγγελίας", "{0:0,#.00} € "))

                    ' Quantity and the after-discount amounts use built-in sums. With "0,#.##", a
                    ' total of 12.5 shows as "12.5 Τεμ." and a total of 12 shows as "12 Τεμ.".
                    .Columns("Ποσότητα").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ποσότητα", "{0:0,#.##} Τεμ. "))
                    .Columns("Αξία Μετά Εκπτώσεων").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Αξία Μετά Εκπτώσεων", "{0:0,#.00} € "))
                    .Columns("Φ.Π.Α Μετά Εκπτώσεων").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Φ.Π.Α Μετά Εκπτώσεων", "{0:0,#.00} € "))

                    ' Είναι Απαραίτητο για να μην Αποθηκεύει Τα Group Summaries με Λάθος Format 
                    ' Στην Επόμενη Φόρτωση του Πίνακα της Εφαρμογής - Δεν Επηρεάζει το Ερώτημα 
                    .GroupSummary.Clear()

                    ' Each of these group summaries is tied to a column, so it appears in the
                    ' group footer under that column. Their types and formats match the total
                    ' summaries above.
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))

                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Custom, "Αξία Παραγγελίας", .Columns("Αξία Παραγγελίας"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Custom, "Φ.Π.Α Παραγγελίας", .Columns("Φ.Π.Α Παραγγελίας"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Custom, "Σύνολο Παραγγελίας", .Columns("Σύνολο Παραγγελίας"), "{0:0,#.00} € "))

                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Ποσότητα", .Columns("Ποσότητα"), "{0:0,#.##} Τεμ. "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Αξία Μετά Εκπτώσεων", .Columns("Αξία Μετά Εκπτώσεων"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Φ.Π.Α Μετά Εκπτώσεων", .Columns("Φ.Π.Α Μετά Εκπτώσεων"), "{0:0,#.00} € "))

                    ' Default - View
                    ' Only Show Specific Group Summaries If Grid View is Grouped
                    Dim gridSumary_Order_Value As New GridGroupSummaryItem
                    ' These three items name no footer column, so they appear in the text of the
                    ' group row itself. An example is " [Αξία = 1,234.50 €] " beside the group
                    ' caption. They use the Custom type, so the same CustomSummaryCalculate event
                    ' supplies their values.
                    With gridSumary_Order_Value
                        .FieldName = "Αξία Παραγγελίας"
                        .DisplayFormat = " [Αξία = {0:0,#.00} €] "
                        .SummaryType = SummaryItemType.Custom
                    End With

                    Dim gridSumary_Order_Value_Vat As New GridGroupSummaryItem
                    With gridSumary_Order_Value_Vat
                        .FieldName = "Φ.Π.Α Παραγγελίας"
                        .DisplayFormat = " [Φ.Π.Α = {0:0,#.00} €] "
                        .SummaryType = SummaryItemType.Custom
                    End With

                    Dim gridSumary_Order_Value_Sum As New GridGroupSummaryItem
                    With gridSumary_Order_Value_Sum
                        .FieldName = "Σύνολο Παραγγελίας"
                        .DisplayFormat = " [Σύνολο = {0:0,#.00} €] "
                        .SummaryType = SummaryItemType.Custom
                    End With

                    ' The group-row items are added after the footer items, so both kinds exist
                    ' for the three order value fields.
                    .GroupSummary.AddRange({gridSumary_Order_Value,
                                            gridSumary_Order_Value_Vat,
                                            gridSumary_Order_Value_Sum
                                            })


                End If

            End With

            ' Merge Columns
            For i As Int32 = 0 To TableView_1.Columns.Count - 1

                ' This runs whether or not a layout was restored, so any stored merge setting is
                ' replaced. DefaultBoolean.False turns merging off for each column, which means no
                ' cells merge at this point.
                TableView_1.Columns(i).OptionsColumn.AllowMerge = DefaultBoolean.False

            Next

            ' The order-level columns are set once more, by field name, to the same value as the
            ' loop above.
            TableView_1.Columns("Κωδ.").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Ημερομηνία").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Κωδ. Πωλητή").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Στοιχεία Πωλητή").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Κωδ. Κατάστασης").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Περιγραφή Κατάστασης").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Κωδ. Πελάτη").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Επωνυμία Πελάτη").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Κωδ. Παραστατικού").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Περιγραφή Παραστατικού").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Κωδ. Αποθήκης").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Περιγραφή Αποθήκης").OptionsColumn.AllowMerge = False

            ' The three order value columns are set the same way, so equal totals on consecutive
            ' item rows are not joined into one cell.
            TableView_1.Columns("Αξία Παραγγελίας").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Φ.Π.Α Παραγγελίας").OptionsColumn.AllowMerge = False
            TableView_1.Columns("Σύνολο Παραγγελίας").OptionsColumn.AllowMerge = False

        Catch ex As Exception
            ' The message names this routine and adds the full text of the inner exception when
            ' there is one. Execution then returns normally to the caller.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Class
