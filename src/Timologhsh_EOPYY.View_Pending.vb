' Rebuilds the form's banded grid view GV_List from scratch to list sale lines. It first detaches
' data and clears the old view. It then recreates the columns under six captioned bands and
' attaches them to the grid. Next it either restores a layout saved for the current RDG_Katastash
' value or applies default colours, widths and footer summaries. Whatever layout is applied, only
' the selection check box and the EOPYY total stay editable. The grid is left with no data source,
' so data must be bound after the call, and any failure closes the wait form and is reported in a
' message box.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views
Imports DevExpress.data
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Universal
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Office.Utils
Imports Util = DevExpress.Utils

Partial Public Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The whole setup runs inside one Try, so an error at any step stops the setup where it is and
    ''' goes to the message in the Catch. Examples are a field name in a lookup below that matches
    ''' no column, or an RDG_Katastash with no value.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main_RDG_1()
        Try
            With Grid_List
                ' Data is unbound so the view can be rebuilt with no rows. Nothing here binds it
                ' again, so the caller must set DataSource after this call.
                .DataSource = Nothing
                ' Clearing the collection also drops GV_List, which is added back further down
                ' before its bands are filled.
                .ViewCollection.Clear()
            End With
            With GV_List
                ' The view name is part of the key under which its layout is saved and loaded, so
                ' changing it loses access to layouts already stored.
                .Name = "View_Main"
                ' Columns and bands are cleared so a repeat call rebuilds the view instead of
                ' adding duplicate columns and bands.
                .Columns.Clear() : .Bands.Clear()
                ' With every Store option on, a saved layout carries appearance, data settings
                ' such as summaries, and format rules. A restored layout therefore replaces
                ' everything the Else branch below would set.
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
                ' Filtering and grouping are disabled and the group panel is hidden, while sorting
                ' and column moving stay available to the user.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                ' The in-place editor buttons show in every row, not only in the focused cell.
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' Auto width is off, so the widths set below are kept as given and the grid
                ' scrolls sideways instead of squeezing columns.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer holds the summaries added in the Else branch or brought back by a
                ' saved layout.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                ' The footer and summary menu items are hidden, so users cannot add, change or
                ' format summaries at run time.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsView.EnableAppearanceEvenRow = True
                ' The find panel is turned off and cannot be opened, so the Behavior and
                ' ParserKind settings only matter if it is enabled again.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed
                ' The editor opens on mouse down, so a single click acts on the selection check
                ' box instead of first focusing the cell.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDown
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = False
                .OptionsSelection.MultiSelect = True
                ' Cell selection lets users mark a block of cells, e.g. to copy values, and column
                ' headers are left out of what is copied.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                ' Pasted values update existing rows rather than adding new ones.
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
                ' Each FieldName must match a column name of the data bound later, and the same
                ' strings are used below to look columns up, so a rename has to be made
                ' everywhere. Hidden columns stay bound and keep their values.
                Dim Col_Code As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = False}
                Dim Col_AFM As New BandedGridColumn With {.FieldName = "Α.Φ.Μ", .Visible = False}
                Dim Col_Name As New BandedGridColumn With {.FieldName = "Επωνυμία", .Visible = True}
                Dim Col_Amka As New BandedGridColumn With {.FieldName = "ΑΜΚΑ", .Visible = True}
                Dim Col_Doc_Code As New BandedGridColumn With {.FieldName = "Κωδ. Παραστατικού", .Visible = False}
                Dim Col_Doc_MK As New BandedGridColumn With {.FieldName = "ΜΚ Παραστατικού", .Visible = False}
                Dim Col_Doc_Desc As New BandedGridColumn With {.FieldName = "Περιγραφή Παραστατικού", .Visible = True}
                Dim Col_Doc_Series As New BandedGridColumn With {.FieldName = "Σειρά", .Visible = True}
                Dim Col_Doc_Num As New BandedGridColumn With {.FieldName = "Αριθμός", .Visible = True}
                Dim Col_Doc_Date As New BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                Dim Col_Doc_Store_Code As New BandedGridColumn With {.FieldName = "Κωδ. Καταστήματος Πώλησης", .Visible = False}
                Dim Col_Doc_Store As New BandedGridColumn With {.FieldName = "Κατάστημα Πώλησης", .Visible = False}
                Dim Col_Doc_WhF_Code As New BandedGridColumn With {.FieldName = "Κωδ. Αποθήκης Εξαγωγής", .Visible = False}
                Dim Col_Doc_WhF As New BandedGridColumn With {.FieldName = "Αποθήκη Εξαγωγής", .Visible = True}
                Dim Col_Doc_Trn_MK As New BandedGridColumn With {.FieldName = "ΜΚ Κίνησης Είδους", .Visible = False}
                ' Dates show as two-digit day, two-digit month and four-digit year separated by
                ' slashes, whatever the current culture's date order.
                Col_Doc_Date.DisplayFormat.FormatType = Util.FormatType.DateTime
                Col_Doc_Date.DisplayFormat.FormatString = "dd/MM/yyyy"
                Dim Col_I_Code As New BandedGridColumn With {.FieldName = "Κωδικός Είδους", .Visible = True}
                Dim Col_I_Desc As New BandedGridColumn With {.FieldName = "Περιγραφή Είδους", .Visible = True}
                Dim Col_I_Exe_Code As New BandedGridColumn With {.FieldName = "Κωδικός Εργοστασίου", .Visible = False}
                Dim Col_I_EKAPTY_Code As New BandedGridColumn With {.FieldName = "Κωδικός ΕΚΑΠΤΥ", .Visible = False}
                Dim Col_I_Barcode As New BandedGridColumn With {.FieldName = "Barcode", .Visible = False}
                Dim Col_I_GTIN As New BandedGridColumn With {.FieldName = "GTIN", .Visible = False}
                Dim Col_I_Cat_Code As New BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = True}
                Dim Col_I_Pac_Code As New BandedGridColumn With {.FieldName = "Κωδ. Συσκευασίας Είδους", .Visible = False}
                Dim Col_VAT_Cat_Code As New BandedGridColumn With {.FieldName = "Κωδ. Φ.Π.Α", .Visible = False}
                Dim Col_VAT_Cat_Percentage As New BandedGridColumn With {.FieldName = "Φ.Π.Α (%)", .Visible = False}
                Dim Col_Cost_Price As New BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = False}
                Dim Col_Super_WH_MTRL_Price As New BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = False}
                Dim Col_WH_MTRL_Price As New BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = False}
                Dim Col_Retail_MTRL_Price As New BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = False}
                ' The VAT code gets the numeric type but no format string, so it shows with
                ' default numeric formatting.
                Col_VAT_Cat_Code.DisplayFormat.FormatType = Util.FormatType.Numeric
                ' The VAT rate uses two decimals, e.g. 24 shows as 24.00. The stock prices use two
                ' decimals with a euro sign, e.g. 1234.5 shows as 1,234.50 €.
                Col_VAT_Cat_Percentage.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_VAT_Cat_Percentage.DisplayFormat.FormatString = "#,0.00"
                Col_Cost_Price.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Cost_Price.DisplayFormat.FormatString = "#,0.00 €"
                Col_Super_WH_MTRL_Price.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Super_WH_MTRL_Price.DisplayFormat.FormatString = "#,0.00 €"
                Col_WH_MTRL_Price.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_WH_MTRL_Price.DisplayFormat.FormatString = "#,0.00 €"
                Col_Retail_MTRL_Price.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Retail_MTRL_Price.DisplayFormat.FormatString = "#,0.00 €"
                Dim Col_S_N_Trn_MK As New BandedGridColumn With {.FieldName = "ΜΚ Κίνησης SN", .Visible = False}
                Dim Col_S_N_MK As New BandedGridColumn With {.FieldName = "ΜΚ Serial Number", .Visible = False}
                Dim Col_S_N As New BandedGridColumn With {.FieldName = "Serial Number", .Visible = True}
                Dim Col_EOPYY_S_N As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ Serial Number", .Visible = True}
                ' The participation type uses the form's TextEdit_Enhlikas repository item as its
                ' in-place editor, but the loop at the end still makes the column read-only.
                Dim Col_Particip_Type As New BandedGridColumn With {.FieldName = "Τύπος Συμμετοχής", .Visible = True, .ColumnEdit = TextEdit_Enhlikas}
                Dim Col_Trn_Quantity As New BandedGridColumn With {.FieldName = "Ποσότητα", .Visible = False}
                Dim Col_Trn_Price As New BandedGridColumn With {.FieldName = "Τιμή Μονάδος", .Visible = False}
                Dim Col_Trn_ALL_Val As New BandedGridColumn With {.FieldName = "Αρχικό Σύνολο", .Visible = True}
                Dim Col_Trn_Discount_Percentage As New BandedGridColumn With {.FieldName = "Έκπτωση (%)", .Visible = False}
                Dim Col_Trn_Discount_Val As New BandedGridColumn With {.FieldName = "Έκπτωση (€)", .Visible = True}
                Dim Col_Trn_EOPYY_Dis_Percentage As New BandedGridColumn With {.FieldName = "Επιδότηση ΕΟΠΥΥ (%)", .Visible = False}
                Dim Col_Trn_EOPYY_Dis_Val As New BandedGridColumn With {.FieldName = "Επιδότηση ΕΟΠΥΥ (€)", .Visible = True}
                Dim Col_Trn_Final_Val As New BandedGridColumn With {.FieldName = "Τελική Τιμή (Καθαρά)", .Visible = True}
                Dim Col_Trn_VAT_Final_Val As New BandedGridColumn With {.FieldName = "Τελική Τιμή (Φ.Π.Α)", .Visible = True}
                Dim Col_Trn_Final_ALL_Val As New BandedGridColumn With {.FieldName = "Τελική Τιμή (Σύνολο)", .Visible = True}
                ' Quantity shows two decimals, while unit price and original total show three,
                ' e.g. 12.5 shows as 12.500 €. The two percentage columns also show three
                ' decimals, without a sign.
                Col_Trn_Quantity.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_Quantity.DisplayFormat.FormatString = "#,0.00"
                Col_Trn_Price.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_Price.DisplayFormat.FormatString = "#,0.000 €"
                Col_Trn_ALL_Val.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_ALL_Val.DisplayFormat.FormatString = "#,0.000 €"
                Col_Trn_Discount_Val.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_Discount_Val.DisplayFormat.FormatString = "#,0.00 €"
                Col_Trn_Discount_Percentage.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_Discount_Percentage.DisplayFormat.FormatString = "#,0.000"
                Col_Trn_EOPYY_Dis_Val.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_EOPYY_Dis_Val.DisplayFormat.FormatString = "#,0.00 €"
                Col_Trn_EOPYY_Dis_Percentage.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_EOPYY_Dis_Percentage.DisplayFormat.FormatString = "#,0.000"
                Col_Trn_Final_Val.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_Final_Val.DisplayFormat.FormatString = "#,0.00 €"
                Col_Trn_VAT_Final_Val.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_VAT_Final_Val.DisplayFormat.FormatString = "#,0.00 €"
                Col_Trn_Final_ALL_Val.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_Trn_Final_ALL_Val.DisplayFormat.FormatString = "#,0.00 €"
                ' The selection column uses the Grid_Checkbox repository item and is one of the
                ' two columns left editable at the end.
                Dim Col_Chk As New BandedGridColumn With {.FieldName = "Επιλογή", .Visible = True, .ColumnEdit = Grid_Checkbox}
                Dim Col_EOPYY_Trn_Final_Val As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ (Καθαρά)", .Visible = True}
                Dim Col_EOPYY_Trn_VAT_Final_Val As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ (Φ.Π.Α)", .Visible = True}
                ' The EOPYY total uses TextEdit_EOPYY_Synolo and stays editable, so the amount
                ' charged can be changed per row.
                Dim Col_EOPYY_Trn_Final_ALL_Val As New BandedGridColumn With {.FieldName = "ΕΟΠΥΥ (Σύνολο)", .Visible = True, .ColumnEdit = TextEdit_EOPYY_Synolo}
                ' The EOPYY net and VAT amounts show four decimals, e.g. 10.12346 shows as 10.1235
                ' €, while the EOPYY total just below shows two.
                Col_EOPYY_Trn_Final_Val.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_EOPYY_Trn_Final_Val.DisplayFormat.FormatString = "#,0.0000 €"
                Col_EOPYY_Trn_VAT_Final_Val.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_EOPYY_Trn_VAT_Final_Val.DisplayFormat.FormatString = "#,0.0000 €"
                Col_EOPYY_Trn_Final_ALL_Val.DisplayFormat.FormatType = Util.FormatType.Numeric : Col_EOPYY_Trn_Final_ALL_Val.DisplayFormat.FormatString = "#,0.00 €"
                '──────────────────────────── Defining Bands ───────────────────────────────'
                Dim Band_Cus As New GridBand With {.Caption = "Στοιχεία Πελάτη", .Name = "Στοιχεία Πελάτη", .VisibleIndex = 0}
                ' Together with Band_Cus above, VisibleIndex 0 to 5 sets the left-to-right band
                ' order, which a restored layout can still change. The Name values are what a
                ' saved layout uses to match its bands back.
                Dim Band_DOC As New GridBand With {.Caption = "Στοιχεία Παραστατικού", .Name = "Στοιχεία Παραστατικού", .VisibleIndex = 1}
                Dim Band_I As New GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 2}
                Dim Band_S_N As New GridBand With {.Caption = "Στοιχεία Serial Number", .Name = "Στοιχεία Serial Number", .VisibleIndex = 3}
                Dim Band_DOC_Trn As New GridBand With {.Caption = "Στοιχεία Πώλησης", .Name = "Στοιχεία Πώλησης", .VisibleIndex = 4}
                Dim Band_EOPYY As New GridBand With {.Caption = "Χρεωση Προς ΕΟΠΥΥ", .Name = "Χρέωση Προς ΕΟΠΥΥ", .VisibleIndex = 5}
                ' The band header icons come from the project resources.
                Band_Cus.ImageOptions.Image = My.Resources.customer_16x16
                Band_DOC.ImageOptions.Image = My.Resources.groupheader_16x16
                Band_I.ImageOptions.Image = My.Resources.boproductgroup_16x16
                Band_S_N.ImageOptions.Image = My.Resources.tag_16x16
                Band_DOC_Trn.ImageOptions.Image = My.Resources.bosale_16x16
                Band_EOPYY.ImageOptions.Image = My.Resources.replace_16x16
                '──────────────────────────── Adding Columns in Bands ───────────────────────────────'
                Grid_List.ViewCollection.Add(GV_List)
                ' Bands are attached after the view rejoins the grid and before columns are put
                ' into them. Each column added to a band therefore becomes part of
                ' GV_List.Columns, which the lookups by field name below rely on.
                .Bands.AddRange(New GridBand() {Band_Cus, Band_DOC, Band_I, Band_S_N, Band_DOC_Trn, Band_EOPYY})
                ' The order of these Add calls sets each column's position inside its band
                ' whenever no saved layout overrides it.
                Band_Cus.Columns.Add(Col_Code)
                Band_Cus.Columns.Add(Col_AFM)
                Band_Cus.Columns.Add(Col_Name)
                Band_Cus.Columns.Add(Col_Amka)
                Band_DOC.Columns.Add(Col_Doc_Code)
                Band_DOC.Columns.Add(Col_Doc_MK)
                Band_DOC.Columns.Add(Col_Doc_Desc)
                Band_DOC.Columns.Add(Col_Doc_Series)
                Band_DOC.Columns.Add(Col_Doc_Num)
                Band_DOC.Columns.Add(Col_Doc_Date)
                Band_DOC.Columns.Add(Col_Doc_Store_Code)
                Band_DOC.Columns.Add(Col_Doc_Store)
                Band_DOC.Columns.Add(Col_Doc_WhF_Code)
                Band_DOC.Columns.Add(Col_Doc_WhF)
                Band_DOC.Columns.Add(Col_Doc_Trn_MK)
                Band_I.Columns.Add(Col_I_Code)
                Band_I.Columns.Add(Col_I_Desc)
                Band_I.Columns.Add(Col_I_Exe_Code)
                Band_I.Columns.Add(Col_I_EKAPTY_Code)
                Band_I.Columns.Add(Col_I_Barcode)
                Band_I.Columns.Add(Col_I_GTIN)
                Band_I.Columns.Add(Col_I_Cat_Code)
                Band_I.Columns.Add(Col_I_Pac_Code)
                Band_I.Columns.Add(Col_VAT_Cat_Code)
                Band_I.Columns.Add(Col_VAT_Cat_Percentage)
                Band_I.Columns.Add(Col_Cost_Price)
                Band_I.Columns.Add(Col_Super_WH_MTRL_Price)
                Band_I.Columns.Add(Col_WH_MTRL_Price)
                Band_I.Columns.Add(Col_Retail_MTRL_Price)
                Band_S_N.Columns.Add(Col_S_N_Trn_MK)
                Band_S_N.Columns.Add(Col_S_N_MK)
                Band_S_N.Columns.Add(Col_S_N)
                Band_S_N.Columns.Add(Col_EOPYY_S_N)
                Band_DOC_Trn.Columns.Add(Col_Particip_Type)
                Band_DOC_Trn.Columns.Add(Col_Trn_Quantity)
                Band_DOC_Trn.Columns.Add(Col_Trn_Price)
                Band_DOC_Trn.Columns.Add(Col_Trn_ALL_Val)
                Band_DOC_Trn.Columns.Add(Col_Trn_Discount_Percentage)
                Band_DOC_Trn.Columns.Add(Col_Trn_Discount_Val)
                Band_DOC_Trn.Columns.Add(Col_Trn_EOPYY_Dis_Percentage)
                Band_DOC_Trn.Columns.Add(Col_Trn_EOPYY_Dis_Val)
                Band_DOC_Trn.Columns.Add(Col_Trn_Final_Val)
                Band_DOC_Trn.Columns.Add(Col_Trn_VAT_Final_Val)
                Band_DOC_Trn.Columns.Add(Col_Trn_Final_ALL_Val)
                ' The check box column comes first in the EOPYY band, ahead of the three amounts.
                Band_EOPYY.Columns.Add(Col_Chk)
                Band_EOPYY.Columns.Add(Col_EOPYY_Trn_Final_Val)
                Band_EOPYY.Columns.Add(Col_EOPYY_Trn_VAT_Final_Val)
                Band_EOPYY.Columns.Add(Col_EOPYY_Trn_Final_ALL_Val)
                ' The key joins the view name and the current RDG_Katastash value, e.g.
                ' View_Main_1 when the value is 1, so each state keeps its own layout. A Nothing
                ' result takes the default path below.
                Dim Layoutview_Main As Byte() = Load_Grid_Layout(Me.Name, .Name & "_" & RDG_Katastash.EditValue.ToString)
                If Not Layoutview_Main Is Nothing Then
                    ' Restoring applies the stored widths, colours, visibility, order and
                    ' summaries from the bytes, so none of the Else defaults are applied when a
                    ' layout exists.
                    Dim MemoStream_Main As New MemoryStream(Layoutview_Main)
                    GV_List.RestoreLayoutFromStream(MemoStream_Main)
                Else
                    ' These colours must be set before the loop below, because the loop copies
                    ' each band's colour to the headers of its columns.
                    Band_Cus.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_DOC.AppearanceHeader.BackColor = Color.SkyBlue
                    Band_I.AppearanceHeader.BackColor = Color.PaleTurquoise
                    Band_S_N.AppearanceHeader.BackColor = Color.LightBlue
                    Band_DOC_Trn.AppearanceHeader.BackColor = Color.Yellow
                    Band_EOPYY.AppearanceHeader.BackColor = Color.LemonChiffon
                    ' Every band header is centred and bold, and each column header takes its
                    ' band's colour and centring, so each band reads as one coloured block.
                    For Z = 0 To .Bands.Count - 1
                        .Bands(Z).AppearanceHeader.TextOptions.HAlignment = Util.HorzAlignment.Center
                        .Bands(Z).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For i = 0 To .Bands(Z).Columns.Count - 1
                            .Bands(Z).Columns(i).AppearanceHeader.BackColor = .Bands(Z).AppearanceHeader.BackColor
                            .Bands(Z).Columns(i).AppearanceHeader.TextOptions.HAlignment = Util.HorzAlignment.Center
                        Next
                    Next
                    '──────────────────────────── Setting Columns Width ------------------------'
                    With .Columns
                        ' Default widths are base values scaled by MainForm.X_Ratio, e.g. a ratio
                        ' of 1.5 turns the 40 of Κωδ. into 60. Each name must match a FieldName
                        ' above, or the lookup returns nothing and the Catch reports the error.
                        .Item("Κωδ.").Width = 40 * MainForm.X_Ratio
                        .Item("Α.Φ.Μ").Width = 65 * MainForm.X_Ratio
                        .Item("Επωνυμία").Width = 220 * MainForm.X_Ratio
                        .Item("ΑΜΚΑ").Width = 85 * MainForm.X_Ratio
                        .Item("Κωδ. Παραστατικού").Width = 80 * MainForm.X_Ratio
                        .Item("ΜΚ Παραστατικού").Width = 80 * MainForm.X_Ratio
                        .Item("Περιγραφή Παραστατικού").Width = 210 * MainForm.X_Ratio
                        .Item("Σειρά").Width = 40 * MainForm.X_Ratio
                        .Item("Αριθμός").Width = 65 * MainForm.X_Ratio
                        .Item("Ημερομηνία").Width = 80 * MainForm.X_Ratio
                        .Item("Κωδ. Καταστήματος Πώλησης").Width = 80 * MainForm.X_Ratio
                        .Item("Κατάστημα Πώλησης").Width = 120 * MainForm.X_Ratio
                        .Item("Κωδ. Αποθήκης Εξαγωγής").Width = 90 * MainForm.X_Ratio
                        .Item("Αποθήκη Εξαγωγής").Width = 150 * MainForm.X_Ratio
                        .Item("ΜΚ Κίνησης Είδους").Width = 65 * MainForm.X_Ratio
                        ' The document code, series, number, date and store and warehouse columns
                        ' are centred in their cells, while other columns keep the default
                        ' alignment.
                        .Item("Κωδ. Παραστατικού").AppearanceCell.TextOptions.HAlignment = Util.HorzAlignment.Center
                        .Item("ΜΚ Παραστατικού").AppearanceCell.TextOptions.HAlignment = Util.HorzAlignment.Center
                        .Item("Σειρά").AppearanceCell.TextOptions.HAlignment = Util.HorzAlignment.Center
                        .Item("Αριθμός").AppearanceCell.TextOptions.HAlignment = Util.HorzAlignment.Center
                        .Item("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = Util.HorzAlignment.Center
                        .Item("Κωδ. Καταστήματος Πώλησης").AppearanceCell.TextOptions.HAlignment = Util.HorzAlignment.Center
                        .Item("Κατάστημα Πώλησης").AppearanceCell.TextOptions.HAlignment = Util.HorzAlignment.Center
                        .Item("Κωδ. Αποθήκης Εξαγωγής").AppearanceCell.TextOptions.HAlignment = Util.HorzAlignment.Center
                        .Item("Αποθήκη Εξαγωγής").AppearanceCell.TextOptions.HAlignment = Util.HorzAlignment.Center
                        ' Hidden columns get default widths too, so they have a sensible size when
                        ' a user or a later layout shows them.
                        .Item("Περιγραφή Είδους").Width = 180 * MainForm.X_Ratio
                        .Item("Κωδικός Είδους").Width = 80 * MainForm.X_Ratio
                        .Item("Κωδικός Εργοστασίου").Width = 100 * MainForm.X_Ratio
                        .Item("Κωδικός ΕΚΑΠΤΥ").Width = 95 * MainForm.X_Ratio
                        .Item("Barcode").Width = 95 * MainForm.X_Ratio
                        .Item("GTIN").Width = 95 * MainForm.X_Ratio
                        .Item("Υποομάδα").Width = 80 * MainForm.X_Ratio
                        .Item("Κωδ. Φ.Π.Α").Width = 50 * MainForm.X_Ratio
                        .Item("Φ.Π.Α (%)").Width = 45 * MainForm.X_Ratio
                        .Item("Τιμή Κόστους").Width = 85 * MainForm.X_Ratio
                        .Item("Τιμή Υπερχονδρικής").Width = 85 * MainForm.X_Ratio
                        .Item("Τιμή Χονδρικής").Width = 85 * MainForm.X_Ratio
                        .Item("Τιμή Λιανικής").Width = 85 * MainForm.X_Ratio
                        .Item("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                        .Item("ΜΚ Κίνησης SN").Width = 65 * MainForm.X_Ratio
                        .Item("ΜΚ Serial Number").Width = 65 * MainForm.X_Ratio
                        .Item("Serial Number").Width = 80 * MainForm.X_Ratio
                        .Item("ΕΟΠΥΥ Serial Number").Width = 140 * MainForm.X_Ratio
                        .Item("Τύπος Συμμετοχής").Width = 80 * MainForm.X_Ratio
                        .Item("Ποσότητα").Width = 60 * MainForm.X_Ratio
                        .Item("Τιμή Μονάδος").Width = 80 * MainForm.X_Ratio
                        .Item("Αρχικό Σύνολο").Width = 100 * MainForm.X_Ratio
                        .Item("Έκπτωση (%)").Width = 70 * MainForm.X_Ratio
                        .Item("Έκπτωση (€)").Width = 70 * MainForm.X_Ratio
                        .Item("Επιδότηση ΕΟΠΥΥ (%)").Width = 70 * MainForm.X_Ratio
                        .Item("Επιδότηση ΕΟΠΥΥ (€)").Width = 70 * MainForm.X_Ratio
                        .Item("Τελική Τιμή (Καθαρά)").Width = 100 * MainForm.X_Ratio
                        .Item("Τελική Τιμή (Φ.Π.Α)").Width = 100 * MainForm.X_Ratio
                        .Item("Τελική Τιμή (Σύνολο)").Width = 100 * MainForm.X_Ratio
                        .Item("Τύπος Συμμετοχής").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                        .Item("Επιλογή").Width = 60 * MainForm.X_Ratio
                        .Item("ΕΟΠΥΥ (Καθαρά)").Width = 110 * MainForm.X_Ratio
                        .Item("ΕΟΠΥΥ (Φ.Π.Α)").Width = 110 * MainForm.X_Ratio
                        .Item("ΕΟΠΥΥ (Σύνολο)").Width = 110 * MainForm.X_Ratio
                        ' The composite format keeps the hash signs as literal text, so a count of
                        ' 12 rows shows as '# 12 # ' under the name column.
                        .Item("Επωνυμία").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Επωνυμία", "# {0} # "))
                        ' "#,0.00" shows 5 as "5.00". The sum appears only if the user makes the
                        ' hidden quantity column visible.
                        .Item("Ποσότητα").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ποσότητα", "{0:#,0.00 }"))
                        ' "#,0" shows at least one integer digit and groups thousands, so 1234.5
                        ' shows as "1,234.500 €". The group and decimal signs follow the current
                        ' culture.
                        .Item("Αρχικό Σύνολο").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Αρχικό Σύνολο", "{0:#,0.000} € "))
                        ' The three final price sums use two decimals with the euro sign, e.g.
                        ' rows of 10.25 and 2.5 sum to 12.75 and show as 12.75 €.
                        .Item("Τελική Τιμή (Καθαρά)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Τελική Τιμή (Καθαρά)", "{0:#,0.00} € "))
                        .Item("Τελική Τιμή (Φ.Π.Α)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Τελική Τιμή (Φ.Π.Α)", "{0:#,0.00} € "))
                        .Item("Τελική Τιμή (Σύνολο)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Τελική Τιμή (Σύνολο)", "{0:#,0.00} € "))
                        ' A Custom summary has no built-in calculation, so its value comes from
                        ' the view's CustomSummaryCalculate event. It is shown between the same
                        ' literal hash signs as the row count.
                        .Item("Επιλογή").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Custom, "Επιλογή", "# {0} # "))
                        ' The EOPYY net and VAT sums keep four decimals like their cells, while
                        ' the EOPYY total sum below shows two.
                        .Item("ΕΟΠΥΥ (Καθαρά)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "ΕΟΠΥΥ (Καθαρά)", "{0:#,0.0000} € "))
                        .Item("ΕΟΠΥΥ (Φ.Π.Α)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "ΕΟΠΥΥ (Φ.Π.Α)", "{0:#,0.0000} € "))
                        .Item("ΕΟΠΥΥ (Σύνολο)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "ΕΟΠΥΥ (Σύνολο)", "{0:#,0.00} € "))
                    End With
                End If
                ' This loop runs after either branch, so it overrides any editing setting that
                ' came back with a saved layout. It first makes every column read-only.
                For j_MAIN = 0 To GV_List.Columns.Count - 1
                    GV_List.Columns(j_MAIN).OptionsColumn.AllowEdit = False
                Next
                ' Only the selection check box and the EOPYY total are then re-enabled. These
                ' names must match the FieldNames above, since a missing one throws here.
                GV_List.Columns("Επιλογή").OptionsColumn.AllowEdit = True
                GV_List.Columns("ΕΟΠΥΥ (Σύνολο)").OptionsColumn.AllowEdit = True
            End With
        Catch ex As Exception
            ' The wait form is closed first if it is showing, so the error message does not sit
            ' behind it. The view stays as far as the setup got before the failure.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' The message shows the exception text and, when there is one, the full inner
            ' exception text including its stack trace.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
