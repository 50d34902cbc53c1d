' Builds the main record list of the inventory-count form as a read-only banded grid with three
' bands: item and count data, posting status, and record audit fields. Fr_Arxikopoihsh_View_Main
' empties Grid_List, configures GV_List, creates every column with its field name, visibility and
' format, and attaches the columns to their bands. It then asks Mod_SQL_Functions.Load_Grid_Layout
' for a layout stored under this form's name and the view's name. If one exists it is restored
' over the fresh columns; otherwise default colours, widths, alignments and footer and group
' summaries are applied. Any exception is reported in a message box and not rethrown.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraDialogs.Native
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraDataLayout
Imports DevExpress.XtraGrid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.GridSpreadSheet
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.XtraExport
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports SelteVel_ERP_Manager.Mod_SQL_Functions

Partial Public Class Apografh_Apothikhs_Start_Online
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Φόρτωμα 'Εγγραφών' View"

    ''' <summary>
    ''' Safe to call more than once, because the data source, view collection, columns and bands are
    ''' cleared first, so a repeat call rebuilds the grid instead of stacking duplicate columns.
    ''' DataSource is left Nothing here, so data must be bound after this method returns, and the
    ''' bound data must expose columns named exactly as the FieldName values below.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            Me.Grid_List.DataSource = Nothing
            ' The view is removed here and added back only after the view options are set.
            ' Grid_List therefore ends up holding GV_List exactly once, whether this is the first
            ' call or a repeat.
            Me.Grid_List.ViewCollection.Clear()
            With Me.GV_List
                ' The view name is half of the key passed to Load_Grid_Layout further down,
                ' together with the form name. Changing this string makes layouts already stored
                ' under the old name unreachable, and the defaults are applied again.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()
                ' These Store flags decide which settings a layout carries when it is saved or
                ' restored. With all of them on, a restored layout brings back appearance, data
                ' settings such as sorting and grouping, and format rules. The hand-set defaults
                ' later on therefore only matter when no stored layout is found.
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
                ' Filtering, the find panel and the footer summary menus are switched off, while
                ' sorting, grouping and column moving stay open to the user.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' With auto width off, each column keeps the width set below or restored from the
                ' layout, and the grid scrolls sideways instead of squeezing every column to fit.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' The group summaries defined at the end of the default branch appear in a group
                ' footer only while that group is expanded.
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = FindPanelParserKind.Mixed
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' Editing is disabled through both Editable and ReadOnly, so the grid only
                ' displays data. The checkbox editor columns show their values but cannot be
                ' toggled.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.EnableAppearanceFocusedRow = True
                .OptionsSelection.EnableAppearanceFocusedCell = False
                ' Cell-based multi-selection lets a user mark a rectangular block of cells.
                ' Copying that block leaves out the column headers because of the clipboard
                ' setting below.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
            End With
            ' Each FieldName here doubles as the key for the GV_List.Columns lookups in the
            ' default branch. A rename must be made in both places. Otherwise the lookup finds no
            ' column, the property access throws, and the Catch block reports the error.
            Dim XX_Col_MK_Eggrafhs As New BandedGridColumn With {.FieldName = "ΜΚ Εγγραφής", .Visible = True}
            ' Columns created with Visible False still become part of the view and still receive
            ' widths below. They are only hidden from display.
            Dim XX_Col_MK_ItemID As New BandedGridColumn With {.FieldName = "ΜΚ Είδους", .Visible = False}
            Dim XX_Col_Kodikos As New BandedGridColumn With {.FieldName = "Κωδικός Είδους", .Visible = True}
            Dim XX_Col_Ant_Eisagger As New BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Visible = False}
            Dim XX_Col_Perigrafh As New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
            Dim XX_Col_Perigrafh2 As New BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = False}
            Dim XX_Col_BarCode As New BandedGridColumn With {.FieldName = "Barcode", .Visible = True}
            ' Uses the same Col_Grid_Image_Checkbox repository item as the posted-status column in
            ' the second band, so both flags render the same way.
            Dim XX_Col_Check As New BandedGridColumn With {.FieldName = "Έγινε Απογραφή Είδους", .Visible = True, .ColumnEdit = Me.Col_Grid_Image_Checkbox}
            Dim XX_Col_Posothta_Apothikis As New BandedGridColumn With {.FieldName = "Ποσότητα (Αποθήκης)", .Visible = True}
            Dim XX_Col_Posothta_FizikisApografis As New BandedGridColumn With {.FieldName = "Ποσότητα (Φυσικής Απογραφής)", .Visible = True}
            Dim XX_Col_Posothta_Diafora As New BandedGridColumn With {.FieldName = "Ποσότητα (Διαφορά)", .Visible = True}
            Dim XX_Col_Kostos_Teamaxiou As New BandedGridColumn With {.FieldName = "Κόστος Τεμαχίου", .Visible = True}
            Dim XX_Col_Kostos_Synoliko_Apothikis As New BandedGridColumn With {.FieldName = "Κόστος Συνόλου (Αποθήκης)", .Visible = True}
            Dim XX_Col_Kostos_Synoliko_FizikisApografis As New BandedGridColumn With {.FieldName = "Κόστος Συνόλου (Φυσικής Απογραφής)", .Visible = True}
            Dim XX_Col_Sxolio_Apographis As New BandedGridColumn With {.FieldName = "Σχόλιο Τελευταίας Κίνησης", .Visible = True}
            Dim XX_Col_Promitheftis As New BandedGridColumn With {.FieldName = "Προμηθευτής", .Visible = False}
            Dim XX_Col_Monada_Metrisis As New BandedGridColumn With {.FieldName = "Μονάδα Μέτρησης", .Visible = False}
            Dim XX_Col_Eidos As New BandedGridColumn With {.FieldName = "Τύπος Είδους", .Visible = False}
            Dim XX_Col_Kataskeuastis As New BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = False}
            Dim XX_Col_Omada As New BandedGridColumn With {.FieldName = "Ομάδα", .Visible = False}
            Dim XX_Col_YpoOmada As New BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = False}
            Dim XX_Col_Oikogeneia As New BandedGridColumn With {.FieldName = "Οικογένεια", .Visible = False}
            Dim XX_Col_YpoOikogeneia As New BandedGridColumn With {.FieldName = "Υποοικογένεια", .Visible = False}
            Dim XX_Col_Timi_Agoras_NOFPA As New BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = False}
            Dim XX_Col_Timi_Agoras_FPA As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = False}
            'Custom Format

            XX_Col_Posothta_Apothikis.DisplayFormat.FormatType = FormatType.Numeric : XX_Col_Posothta_Apothikis.DisplayFormat.FormatString = "#,0.00"
            ' Quantities always show two decimals. For example, 12.5 displays as 12.50 and 1234 as
            ' 1,234.00, with group and decimal separators taken from the current culture.
            XX_Col_Posothta_FizikisApografis.DisplayFormat.FormatType = FormatType.Numeric : XX_Col_Posothta_FizikisApografis.DisplayFormat.FormatString = "#,0.00"
            XX_Col_Posothta_Diafora.DisplayFormat.FormatType = FormatType.Numeric : XX_Col_Posothta_Diafora.DisplayFormat.FormatString = "#,0.00"
            ' Cost and price columns use the same pattern with a euro sign appended. For example,
            ' 3.456 rounds to 3.46 € for display only; the underlying value is unchanged.
            XX_Col_Kostos_Teamaxiou.DisplayFormat.FormatType = FormatType.Numeric : XX_Col_Kostos_Teamaxiou.DisplayFormat.FormatString = "#,0.00 €"
            XX_Col_Kostos_Synoliko_Apothikis.DisplayFormat.FormatType = FormatType.Numeric : XX_Col_Kostos_Synoliko_Apothikis.DisplayFormat.FormatString = "#,0.00 €"
            XX_Col_Kostos_Synoliko_FizikisApografis.DisplayFormat.FormatType = FormatType.Numeric : XX_Col_Kostos_Synoliko_FizikisApografis.DisplayFormat.FormatString = "#,0.00 €"
            XX_Col_Timi_Agoras_NOFPA.DisplayFormat.FormatType = FormatType.Numeric : XX_Col_Timi_Agoras_NOFPA.DisplayFormat.FormatString = "#,0.00 €"
            XX_Col_Timi_Agoras_FPA.DisplayFormat.FormatType = FormatType.Numeric : XX_Col_Timi_Agoras_FPA.DisplayFormat.FormatString = "#,0.00 €"

            ' This column and the ΜΚ i01 column make up the second band. They show whether the
            ' count line was posted and the ΜΚ i01 value tied to it.
            Dim XX_Col_Kataxwrimeno As New BandedGridColumn With {.FieldName = "Καταχωρημένο στις Κινήσεις", .Visible = True, .ColumnEdit = Me.Col_Grid_Image_Checkbox}
            Dim XX_Col_MK_Parastatiko_Eggrafis As New BandedGridColumn With {.FieldName = "ΜΚ i01", .Visible = True}
            ' Only the format type is set here. With no format string, the numeric value appears
            ' in its default form, without thousand separators or fixed decimals.
            XX_Col_MK_Parastatiko_Eggrafis.DisplayFormat.FormatType = FormatType.Numeric
            Dim XX_Col_Hmer_Kataxwrisis As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
            Dim XX_Col_Xrhsths_Kataxwrhshs As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
            Dim XX_Col_Hmer_Neas_Epexergasias As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
            Dim XX_Col_Xrhsths_Teleytaias_Metavolis As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
            ' Both timestamp columns show day, month and four-digit year, followed by 24-hour time
            ' including seconds.
            XX_Col_Hmer_Kataxwrisis.DisplayFormat.FormatType = FormatType.DateTime : XX_Col_Hmer_Kataxwrisis.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            XX_Col_Hmer_Neas_Epexergasias.DisplayFormat.FormatType = FormatType.DateTime : XX_Col_Hmer_Neas_Epexergasias.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            '___________________________________________________________________________________________________________________
            Dim XX_Band_Item As New GridBand With {.Caption = "Στοιχεία Απογραφής", .Name = "Στοιχεία Απογραφής", .VisibleIndex = 0}
            ' VisibleIndex fixes the left-to-right order of the three bands: item data first,
            ' posting status second, audit fields last.
            Dim XX_Band_Etoimo_Item As New GridBand With {.Caption = "Ολοκληρωμένες Καταχωρήσεις", .Name = "Ολοκληρωμένες Καταχωρήσεις", .VisibleIndex = 1}
            Dim XX_Band_Kinisi_Item As New GridBand With {.Caption = "Στοιχεία Εγγραφής Είδους", .Name = "Στοιχεία Εγγραφής Είδους", .VisibleIndex = 2}

            XX_Band_Item.ImageOptions.Image = My.Resources.boproduct_16x16
            XX_Band_Etoimo_Item.ImageOptions.Image = My.Resources.export_16x16
            XX_Band_Kinisi_Item.ImageOptions.Image = My.Resources.Record_Info_16x16
            ' The view goes back into the collection before its bands are attached. The field-name
            ' lookups afterwards reach the columns through GV_List.Columns, which is filled as
            ' columns are added to bands that already belong to the view.
            Me.Grid_List.ViewCollection.Add(Me.GV_List)
            Me.GV_List.Bands.AddRange(New GridBand() {XX_Band_Item, XX_Band_Etoimo_Item, XX_Band_Kinisi_Item})
            ' Within each band, columns appear in the order of these Add calls unless a restored
            ' layout or the user reorders them.
            XX_Band_Item.Columns.Add(XX_Col_MK_Eggrafhs)
            XX_Band_Item.Columns.Add(XX_Col_MK_ItemID)
            XX_Band_Item.Columns.Add(XX_Col_Kodikos)
            XX_Band_Item.Columns.Add(XX_Col_Ant_Eisagger)
            XX_Band_Item.Columns.Add(XX_Col_Perigrafh)
            XX_Band_Item.Columns.Add(XX_Col_Perigrafh2)
            XX_Band_Item.Columns.Add(XX_Col_BarCode)
            XX_Band_Item.Columns.Add(XX_Col_Check)
            XX_Band_Item.Columns.Add(XX_Col_Posothta_Apothikis)
            XX_Band_Item.Columns.Add(XX_Col_Posothta_FizikisApografis)
            XX_Band_Item.Columns.Add(XX_Col_Posothta_Diafora)
            XX_Band_Item.Columns.Add(XX_Col_Kostos_Teamaxiou)
            XX_Band_Item.Columns.Add(XX_Col_Kostos_Synoliko_Apothikis)
            XX_Band_Item.Columns.Add(XX_Col_Kostos_Synoliko_FizikisApografis)
            XX_Band_Item.Columns.Add(XX_Col_Sxolio_Apographis)
            XX_Band_Item.Columns.Add(XX_Col_Promitheftis)
            XX_Band_Item.Columns.Add(XX_Col_Monada_Metrisis)
            XX_Band_Item.Columns.Add(XX_Col_Eidos)
            XX_Band_Item.Columns.Add(XX_Col_Kataskeuastis)
            XX_Band_Item.Columns.Add(XX_Col_Omada)
            XX_Band_Item.Columns.Add(XX_Col_YpoOmada)
            XX_Band_Item.Columns.Add(XX_Col_Oikogeneia)
            XX_Band_Item.Columns.Add(XX_Col_YpoOikogeneia)
            XX_Band_Item.Columns.Add(XX_Col_Timi_Agoras_NOFPA)
            XX_Band_Item.Columns.Add(XX_Col_Timi_Agoras_FPA)
            XX_Band_Etoimo_Item.Columns.Add(XX_Col_Kataxwrimeno)
            XX_Band_Etoimo_Item.Columns.Add(XX_Col_MK_Parastatiko_Eggrafis)
            XX_Band_Kinisi_Item.Columns.Add(XX_Col_Hmer_Kataxwrisis)
            XX_Band_Kinisi_Item.Columns.Add(XX_Col_Xrhsths_Kataxwrhshs)
            XX_Band_Kinisi_Item.Columns.Add(XX_Col_Hmer_Neas_Epexergasias)
            XX_Band_Kinisi_Item.Columns.Add(XX_Col_Xrhsths_Teleytaias_Metavolis)

            ' The code treats Nothing as meaning no stored layout for this form and view. It then
            ' falls through to the default appearance branch.
            Dim XX_Layout As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, Me.GV_List.Name)
            If XX_Layout IsNot Nothing Then
                Dim X_XX_Layout As Stream = New MemoryStream(XX_Layout)
                ' The restore runs after all columns exist, so saved widths, visibility, order and
                ' appearance are applied to real columns. Everything the Store flags cover comes
                ' from the saved bytes, not from the defaults below.
                Me.Grid_List.FocusedView.RestoreLayoutFromStream(X_XX_Layout)
            Else
                ' Runs only when no layout is stored, typically before the user has ever saved one
                ' for this view.
                Dim XX_Band_Kinisi_Color As Color = Color.Aquamarine
                Dim XX_Band_Etoimo_Color As Color = Color.AliceBlue
                Dim XX_Band_Item_Color As Color = Color.SkyBlue

                XX_Band_Item.AppearanceHeader.BackColor = XX_Band_Kinisi_Color
                XX_Band_Etoimo_Item.AppearanceHeader.BackColor = XX_Band_Etoimo_Color
                XX_Band_Kinisi_Item.AppearanceHeader.BackColor = XX_Band_Item_Color

                ' Each column header copies its band's header back colour, so a band and its
                ' columns share a colour. Later per-column assignments override this because they
                ' run after the loop.
                For XX_Ba = 0 To Me.GV_List.Bands.Count - 1
                    Me.GV_List.Bands(XX_Ba).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Me.GV_List.Bands(XX_Ba).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For XX_Co = 0 To Me.GV_List.Bands(XX_Ba).Columns.Count - 1
                        Me.GV_List.Bands(XX_Ba).Columns(XX_Co).AppearanceHeader.BackColor = Me.GV_List.Bands(XX_Ba).AppearanceHeader.BackColor
                        Me.GV_List.Bands(XX_Ba).Columns(XX_Co).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next
                Next

                ' Widths are base pixel values multiplied by MainForm.X_Ratio. For example, with a
                ' ratio of 1.5 this 80-wide column becomes 120, and the result is converted to the
                ' integer Width property.
                Me.GV_List.Columns("ΜΚ Εγγραφής").Width = 80 * MainForm.X_Ratio
                Me.GV_List.Columns("ΜΚ Είδους").Width = 70 * MainForm.X_Ratio
                Me.GV_List.Columns("Κωδικός Είδους").Width = 70 * MainForm.X_Ratio
                Me.GV_List.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = 120 * MainForm.X_Ratio
                Me.GV_List.Columns("Περιγραφή").Width = 210 * MainForm.X_Ratio
                Me.GV_List.Columns("Δεύτερη Περιγραφή").Width = 200 * MainForm.X_Ratio
                Me.GV_List.Columns("Barcode").Width = 100 * MainForm.X_Ratio
                Me.GV_List.Columns("Έγινε Απογραφή Είδους").Width = 60 * MainForm.X_Ratio
                Me.GV_List.Columns("Ποσότητα (Αποθήκης)").Width = 110 * MainForm.X_Ratio
                Me.GV_List.Columns("Ποσότητα (Φυσικής Απογραφής)").Width = 110 * MainForm.X_Ratio
                Me.GV_List.Columns("Ποσότητα (Διαφορά)").Width = 110 * MainForm.X_Ratio
                Me.GV_List.Columns("Κόστος Τεμαχίου").Width = 110 * MainForm.X_Ratio
                Me.GV_List.Columns("Κόστος Συνόλου (Αποθήκης)").Width = 110 * MainForm.X_Ratio
                Me.GV_List.Columns("Κόστος Συνόλου (Φυσικής Απογραφής)").Width = 110 * MainForm.X_Ratio
                Me.GV_List.Columns("Σχόλιο Τελευταίας Κίνησης").Width = 300 * MainForm.X_Ratio
                Me.GV_List.Columns("Προμηθευτής").Width = 230 * MainForm.X_Ratio
                Me.GV_List.Columns("Μονάδα Μέτρησης").Width = 120 * MainForm.X_Ratio
                Me.GV_List.Columns("Κατασκευαστής").Width = 180 * MainForm.X_Ratio
                Me.GV_List.Columns("Ομάδα").Width = 140 * MainForm.X_Ratio
                Me.GV_List.Columns("Υποομάδα").Width = 140 * MainForm.X_Ratio
                Me.GV_List.Columns("Οικογένεια").Width = 140 * MainForm.X_Ratio
                Me.GV_List.Columns("Υποοικογένεια").Width = 140 * MainForm.X_Ratio
                Me.GV_List.Columns("Τιμή Κόστους").Width = 80 * MainForm.X_Ratio
                Me.GV_List.Columns("Τιμή Αγοράς").Width = 80 * MainForm.X_Ratio

                ' Identifier and code cells are centred. Other columns keep the default alignment
                ' of their data type.
                Me.GV_List.Columns("ΜΚ Εγγραφής").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Me.GV_List.Columns("ΜΚ Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Me.GV_List.Columns("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                ' Count-related headers turn light yellow, cost headers bisque and the comment
                ' header light salmon. These replace the band colour copied in the loop above for
                ' those columns only.
                Me.GV_List.Columns("Έγινε Απογραφή Είδους").AppearanceHeader.BackColor = Color.LightYellow
                Me.GV_List.Columns("Ποσότητα (Αποθήκης)").AppearanceHeader.BackColor = Color.LightYellow
                Me.GV_List.Columns("Ποσότητα (Φυσικής Απογραφής)").AppearanceHeader.BackColor = Color.LightYellow
                Me.GV_List.Columns("Ποσότητα (Διαφορά)").AppearanceHeader.BackColor = Color.LightYellow
                Me.GV_List.Columns("Κόστος Τεμαχίου").AppearanceHeader.BackColor = Color.Bisque
                Me.GV_List.Columns("Κόστος Συνόλου (Αποθήκης)").AppearanceHeader.BackColor = Color.Bisque
                Me.GV_List.Columns("Κόστος Συνόλου (Φυσικής Απογραφής)").AppearanceHeader.BackColor = Color.Bisque
                Me.GV_List.Columns("Σχόλιο Τελευταίας Κίνησης").AppearanceHeader.BackColor = Color.LightSalmon

                ' Widths for the posting and audit bands, scaled by the same MainForm.X_Ratio
                ' factor as the item columns.
                Me.GV_List.Columns("Καταχωρημένο στις Κινήσεις").Width = 100 * MainForm.X_Ratio
                Me.GV_List.Columns("ΜΚ i01").Width = 60 * MainForm.X_Ratio
                Me.GV_List.Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                Me.GV_List.Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                Me.GV_List.Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                Me.GV_List.Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio
                Me.GV_List.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Me.GV_List.Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                ' The footer counts rows and wraps the number in hash marks. For example, 42
                ' visible rows display as "# 42 # ".
                Me.GV_List.Columns("ΜΚ Εγγραφής").Summary.Add(New GridColumnSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Count, .FieldName = "ΜΚ Εγγραφής", .DisplayFormat = "# {0} # "})
                ' "#,0.##" drops trailing decimal zeros, e.g. 1234.5 shows as "1,234.5 Τεμ." and 0
                ' shows as "0 Τεμ.".
                Me.GV_List.Columns("Ποσότητα (Αποθήκης)").Summary.Add(New GridColumnSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα (Αποθήκης)", .DisplayFormat = "{0:#,0.##} Τεμ. "})
                Me.GV_List.Columns("Ποσότητα (Φυσικής Απογραφής)").Summary.Add(New GridColumnSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα (Φυσικής Απογραφής)", .DisplayFormat = "{0:#,0.##} Τεμ. "})
                Me.GV_List.Columns("Ποσότητα (Διαφορά)").Summary.Add(New GridColumnSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα (Διαφορά)", .DisplayFormat = "{0:#,0.##} Τεμ. "})
                ' Cost totals keep exactly two decimals. For example, a sum of 1234.5 displays as
                ' "1,234.50 € ", unlike the quantity totals, which drop trailing zeros.
                Me.GV_List.Columns("Κόστος Συνόλου (Αποθήκης)").Summary.Add(New GridColumnSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Κόστος Συνόλου (Αποθήκης)", .DisplayFormat = "{0:#,0.00} € "})
                Me.GV_List.Columns("Κόστος Συνόλου (Φυσικής Απογραφής)").Summary.Add(New GridColumnSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Κόστος Συνόλου (Φυσικής Απογραφής)", .DisplayFormat = "{0:#,0.00} € "})

                ' Cleared first so the six group summaries are added only once. Each is tied to
                ' its column through ShowInGroupColumnFooter and uses the same format as that
                ' column's footer total.
                Me.GV_List.GroupSummary.Clear()
                Me.GV_List.GroupSummary.Add(New GridGroupSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Count, .FieldName = "ΜΚ Εγγραφής", .ShowInGroupColumnFooter = Me.GV_List.Columns("ΜΚ Εγγραφής"), .DisplayFormat = "# {0} # "})
                Me.GV_List.GroupSummary.Add(New GridGroupSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα (Αποθήκης)", .ShowInGroupColumnFooter = Me.GV_List.Columns("Ποσότητα (Αποθήκης)"), .DisplayFormat = "{0:#,0.##} Τεμ. "})
                Me.GV_List.GroupSummary.Add(New GridGroupSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα (Φυσικής Απογραφής)", .ShowInGroupColumnFooter = Me.GV_List.Columns("Ποσότητα (Φυσικής Απογραφής)"), .DisplayFormat = "{0:#,0.##} Τεμ. "})
                Me.GV_List.GroupSummary.Add(New GridGroupSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα (Διαφορά)", .ShowInGroupColumnFooter = Me.GV_List.Columns("Ποσότητα (Διαφορά)"), .DisplayFormat = "{0:#,0.##} Τεμ. "})
                Me.GV_List.GroupSummary.Add(New GridGroupSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Κόστος Συνόλου (Αποθήκης)", .ShowInGroupColumnFooter = Me.GV_List.Columns("Κόστος Συνόλου (Αποθήκης)"), .DisplayFormat = "{0:#,0.00} € "})
                Me.GV_List.GroupSummary.Add(New GridGroupSummaryItem() With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Κόστος Συνόλου (Φυσικής Απογραφής)", .ShowInGroupColumnFooter = Me.GV_List.Columns("Κόστος Συνόλου (Φυσικής Απογραφής)"), .DisplayFormat = "{0:#,0.00} € "})

            End If

        Catch ex As Exception
            ' The error is only shown to the user. The method then returns normally, so the grid
            ' can be left partly configured and the caller is not told that building it failed.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
