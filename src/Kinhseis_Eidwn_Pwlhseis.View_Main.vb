' Builds the banded layout of GV_List, the view shown in Grid_List. It detaches the grid from its
' data, resets the view options and creates one column for each expected data field. It groups
' those columns under four header bands, then either restores the user's saved layout or applies
' default widths, colors, alignments and totals. The saved layout is fetched by form name and view
' name through Mod_SQL_Functions.Load_Grid_Layout, so the view name set here is part of its lookup
' key. The grid ends with no data source, so data has to be bound again after this runs. Any
' exception is reported in a message box, and the view is left as far as it got.
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.Office
Imports DevExpress.Office.Utils
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports SelteVel_ERP_Manager.DataSet1

Partial Public Class Kinhseis_Eidwn_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each collection this method fills (columns, bands, group summaries) is cleared first, so
    ''' calling it a second time rebuilds the view from scratch instead of stacking duplicate
    ''' columns, bands or totals.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' The grid is unbound before columns and bands are torn down and recreated, so no rows
            ' are displayed against a half-built view.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()
            With GV_List
                ' This name is the second key passed to Load_Grid_Layout below. Renaming it makes
                ' layouts saved under the old name unreachable, and every user falls back to the
                ' defaults in the Else branch.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()
                ' With all option groups stored, a saved layout carries appearance, format rules
                ' and data settings such as summaries, grouping and sorting. That is why the
                ' defaults further down are applied only when no saved layout exists.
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
                ' Filtering and the find panel are switched off, while sorting, grouping and
                ' column moving stay available. Together with Editable False and ReadOnly True,
                ' users can browse, group and copy but cannot change or filter rows.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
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
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
                ' EditorShowMode matters only if editing is turned back on, since Editable is
                ' False just below.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-level multi-selection lets a user select a rectangular block of cells and
                ' copy it. With CopyColumnHeaders off, the clipboard receives the values only.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

                ' Each FieldName must match a column name in the bound data exactly, including
                ' accents, dots and spaces. The same strings are reused by the .Columns(...)
                ' lookups and the summaries below, so a rename has to be made in every place.
                ' Visible only sets the default shown set; hidden columns remain part of the view
                ' and of any saved layout.
                Dim Col_Kwd_Pelath As New BandedGridColumn() With {.FieldName = "Κωδ. Πελάτη", .Visible = False}
                Dim Col_Eponymia_Pelath As New BandedGridColumn() With {.FieldName = "Επωνυμία Πελάτη", .Visible = True}
                Dim Col_AFM_Pelath As New BandedGridColumn() With {.FieldName = "Α.Φ.Μ. Πελάτη", .Visible = False}
                Dim Col_Thlefwno1_Pelath As New BandedGridColumn() With {.FieldName = "Τηλέφωνο 1 Πελάτη", .Visible = False}
                Dim Col_Thlefwno2_Pelath As New BandedGridColumn() With {.FieldName = "Τηλέφωνο 2 Πελάτη", .Visible = False}
                Dim Col_Email_Pelath As New BandedGridColumn() With {.FieldName = "Email Πελάτη", .Visible = False}
                Dim Col_Hm_Kinhshs As New BandedGridColumn() With {.FieldName = "Ημ. Κίνησης", .Visible = True}
                Dim Col_MK_Parastatikou As New BandedGridColumn() With {.FieldName = "ΜΚ Παραστατικού Κίνησης", .Visible = False}
                Dim Col_Typos_Parastatikou As New BandedGridColumn() With {.FieldName = "Τύπος Παραστατικού Κίνησης", .Visible = True}
                Dim Col_Arithmos_Parastatikou As New BandedGridColumn() With {.FieldName = "Αριθμός Παραστατικού Κίνησης", .Visible = True}
                Dim Col_Katasthma As New BandedGridColumn() With {.FieldName = "Κατάστημα Κίνησης", .Visible = True}
                Dim Col_Apothikh As New BandedGridColumn() With {.FieldName = "Αποθήκη Κίνησης", .Visible = False}
                Dim Col_Kwdikos_Eidous As New BandedGridColumn() With {.FieldName = "Κωδικός Είδους Κίνησης", .Visible = True}
                Dim Col_Perigrafh_Eidous As New BandedGridColumn() With {.FieldName = "Περιγραφή Είδους Κίνησης", .Visible = True}
                ' Uses the Col_Grid_Memo repository editor. Because RowAutoHeight is on, a row can
                ' grow to the height this cell's content needs.
                Dim Col_Aitiologia As New BandedGridColumn() With {.FieldName = "Αιτιολογία Είδους Κίνησης", .Visible = False, .ColumnEdit = Col_Grid_Memo}
                Dim Col_Posothta_Temaxiakh As New BandedGridColumn() With {.FieldName = "Ποσότητα Κίνησης (Τεμαχιακή)", .Visible = True}
                Dim Col_Posothta_Axiakh As New BandedGridColumn() With {.FieldName = "Ποσότητα Κίνησης (Αξιακή)", .Visible = True}
                Dim Col_Axia_Me_Forous As New BandedGridColumn() With {.FieldName = "Αξία Κίνησης (Με Φόρους)", .Visible = True}
                Dim Col_FPA_Kinhshs As New BandedGridColumn() With {.FieldName = "Φ.Π.Α Κίνησης", .Visible = True}
                Dim Col_Telikh_Axia As New BandedGridColumn() With {.FieldName = "Τελική Αξία Κίνησης", .Visible = True}
                ' Display formats change only how values look, not the values themselves. "#,0.##"
                ' shows 1234.5 as 1,234.5 and 3 as 3, dropping trailing zeros. The group and
                ' decimal characters come from the current culture.
                Col_Hm_Kinhshs.DisplayFormat.FormatType = FormatType.DateTime
                Col_Hm_Kinhshs.DisplayFormat.FormatString = "dd/MM/yyyy"
                Col_Posothta_Temaxiakh.DisplayFormat.FormatType = FormatType.Numeric
                Col_Posothta_Temaxiakh.DisplayFormat.FormatString = "#,0.##"
                Col_Posothta_Axiakh.DisplayFormat.FormatType = FormatType.Numeric
                Col_Posothta_Axiakh.DisplayFormat.FormatString = "#,0.##"
                Col_Axia_Me_Forous.DisplayFormat.FormatType = FormatType.Numeric
                ' "#,0.000 €" always shows three decimals, so 1234.5 reads 1,234.500 €.
                Col_Axia_Me_Forous.DisplayFormat.FormatString = "#,0.000 €"
                Col_FPA_Kinhshs.DisplayFormat.FormatType = FormatType.Numeric
                Col_FPA_Kinhshs.DisplayFormat.FormatString = "#,0.000 €"
                Col_Telikh_Axia.DisplayFormat.FormatType = FormatType.Numeric
                ' The final value gets two decimals, unlike the two money columns above, so
                ' 12.3456 shows 12.35 € here but 12.346 € there.
                Col_Telikh_Axia.DisplayFormat.FormatString = "#,0.00 €"

                Dim Col_Kwdikos As New BandedGridColumn() With {.FieldName = "Κωδικός", .Visible = False}
                Dim Col_Perigrafh As New BandedGridColumn() With {.FieldName = "Περιγραφή", .Visible = False}
                Dim Col_Deuterh_Perigrafh As New BandedGridColumn() With {.FieldName = "Δεύτερη Περιγραφή", .Visible = False}
                Dim Col_Kataskeuasths As New BandedGridColumn() With {.FieldName = "Κατασκευαστής", .Visible = False}
                Dim Col_Omada As New BandedGridColumn() With {.FieldName = "Ομάδα", .Visible = True}
                Dim Col_Ypoomada As New BandedGridColumn() With {.FieldName = "Υποομάδα", .Visible = True}
                Dim Col_Barcode As New BandedGridColumn() With {.FieldName = "Barcode", .Visible = False}
                Dim Col_Kwdikos_Ergostasiou As New BandedGridColumn() With {.FieldName = "Κωδικός Εργοστασίου", .Visible = False}
                Dim Col_Typos As New BandedGridColumn() With {.FieldName = "Τύπος", .Visible = False}
                ' Plain number with two decimals and no percent sign appended, so a stored 24
                ' shows as 24.00.
                Dim Col_FPA_Pososto As New BandedGridColumn() With {.FieldName = "Φ.Π.Α (%)", .Visible = True}
                Dim Col_Timh_Kostous As New BandedGridColumn() With {.FieldName = "Τιμή Κόστους", .Visible = True}
                Dim Col_Timh_Agoras As New BandedGridColumn() With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Dim Col_Timh_Yperxondrikhs As New BandedGridColumn() With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = False}
                Dim Col_Timh_Xondrikhs As New BandedGridColumn() With {.FieldName = "Τιμή Χονδρικής", .Visible = False}
                Dim Col_Timh_Lianikhs As New BandedGridColumn() With {.FieldName = "Τιμή Λιανικής", .Visible = False}
                ' These three flag columns share the Grid_Image_Checkbox editor, so a flag is
                ' drawn as an image check rather than as text.
                Dim Col_Serial_Number As New BandedGridColumn() With {.FieldName = "Παρακολουθεί Serial Number", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim Col_Partides As New BandedGridColumn() With {.FieldName = "Παρακολουθεί Παρτίδες", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim Col_Energo_Pwlhseis As New BandedGridColumn() With {.FieldName = "Ενεργό Για Πωλήσεις", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Col_FPA_Pososto.DisplayFormat.FormatType = FormatType.Numeric
                Col_FPA_Pososto.DisplayFormat.FormatString = "#,0.00"
                Col_Timh_Kostous.DisplayFormat.FormatType = FormatType.Numeric
                ' Cost and purchase prices show three decimals, while the three selling prices
                ' below show two.
                Col_Timh_Kostous.DisplayFormat.FormatString = "#,0.000 €"
                Col_Timh_Agoras.DisplayFormat.FormatType = FormatType.Numeric
                Col_Timh_Agoras.DisplayFormat.FormatString = "#,0.000 €"
                Col_Timh_Yperxondrikhs.DisplayFormat.FormatType = FormatType.Numeric
                Col_Timh_Yperxondrikhs.DisplayFormat.FormatString = "#,0.00 €"
                Col_Timh_Xondrikhs.DisplayFormat.FormatType = FormatType.Numeric
                Col_Timh_Xondrikhs.DisplayFormat.FormatString = "#,0.00 €"
                Col_Timh_Lianikhs.DisplayFormat.FormatType = FormatType.Numeric
                Col_Timh_Lianikhs.DisplayFormat.FormatString = "#,0.00 €"

                ' This column is bound like the others, not computed. The grid does not multiply
                ' the quantity and price columns; it shows whatever the data source supplies under
                ' this exact name.
                Dim Col_Axiakh_Epi_Timh_Agoras As New BandedGridColumn() With {.FieldName = "Αξιακή Ποσότητα * Τιμή Αγοράς", .Visible = True}
                Col_Axiakh_Epi_Timh_Agoras.DisplayFormat.FormatType = FormatType.Numeric
                Col_Axiakh_Epi_Timh_Agoras.DisplayFormat.FormatString = "#,0.000 €"

                ' These audit columns are marked visible, but their band starts hidden. As a
                ' result, all four appear together once that band is shown.
                Dim Col_Hm_Kataxwrhshs As New BandedGridColumn() With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col_Xrhsths_Kataxwrhshs As New BandedGridColumn() With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Hm_Tropopoihshs As New BandedGridColumn() With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Col_Xrhsths_Tropopoihshs As New BandedGridColumn() With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                Col_Hm_Kataxwrhshs.DisplayFormat.FormatType = FormatType.DateTime
                ' HH is the 24-hour clock, so a quarter past three in the afternoon reads 15:15:00
                ' after the date.
                Col_Hm_Kataxwrhshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_Hm_Tropopoihshs.DisplayFormat.FormatType = FormatType.DateTime
                Col_Hm_Tropopoihshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' VisibleIndex fixes the left-to-right order of the bands: 0 to 2 for the shown
                ' bands and 3 for the hidden record band.
                Dim Band_Kinhsh As New GridBand() With {.Caption = "Στοιχεία Κίνησης", .Name = "Στοιχεία Κίνησης", .VisibleIndex = 0}
                Dim Band_Ypologismoi As New GridBand() With {.Caption = "Υπολογισμοί", .Name = "Υπολογισμοί", .VisibleIndex = 1}
                Dim Band_Eidos As New GridBand() With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 2}
                Dim Band_Eggrafh As New GridBand() With {.Caption = "Στοιχεία Εγγραφής Είδους Αποθήκης", .Name = "Στοιχεία Εγγραφής Είδους Αποθήκης", .Visible = False, .VisibleIndex = 3}
                ' Band icons come from the project resources; a resource renamed there breaks
                ' compilation here.
                Band_Kinhsh.ImageOptions.Image = My.Resources.boorder_16x16
                Band_Ypologismoi.ImageOptions.Image = My.Resources.calculatenow_16x16
                Band_Eidos.ImageOptions.Image = My.Resources.boproduct_16x16
                Band_Eggrafh.ImageOptions.Image = My.Resources.Record_Info_16x16
                ' Bands are attached to the view before columns are placed in them, so each column
                ' ends up belonging to both a band and this view.
                .Bands.AddRange(New GridBand() {Band_Kinhsh, Band_Ypologismoi, Band_Eidos, Band_Eggrafh})

                ' Within a band, columns appear in the order of these Add calls. This is the
                ' default order until a saved layout or the user reorders them.
                Band_Kinhsh.Columns.Add(Col_Kwd_Pelath)
                Band_Kinhsh.Columns.Add(Col_Eponymia_Pelath)
                Band_Kinhsh.Columns.Add(Col_AFM_Pelath)
                Band_Kinhsh.Columns.Add(Col_Thlefwno1_Pelath)
                Band_Kinhsh.Columns.Add(Col_Thlefwno2_Pelath)
                Band_Kinhsh.Columns.Add(Col_Email_Pelath)
                Band_Kinhsh.Columns.Add(Col_Hm_Kinhshs)
                Band_Kinhsh.Columns.Add(Col_MK_Parastatikou)
                Band_Kinhsh.Columns.Add(Col_Typos_Parastatikou)
                Band_Kinhsh.Columns.Add(Col_Arithmos_Parastatikou)
                Band_Kinhsh.Columns.Add(Col_Katasthma)
                Band_Kinhsh.Columns.Add(Col_Apothikh)
                Band_Kinhsh.Columns.Add(Col_Kwdikos_Eidous)
                Band_Kinhsh.Columns.Add(Col_Perigrafh_Eidous)
                Band_Kinhsh.Columns.Add(Col_Typos)
                Band_Kinhsh.Columns.Add(Col_Aitiologia)
                Band_Kinhsh.Columns.Add(Col_Posothta_Temaxiakh)
                Band_Kinhsh.Columns.Add(Col_Posothta_Axiakh)
                Band_Kinhsh.Columns.Add(Col_Axia_Me_Forous)
                Band_Kinhsh.Columns.Add(Col_FPA_Kinhshs)
                Band_Kinhsh.Columns.Add(Col_Telikh_Axia)
                Band_Ypologismoi.Columns.Add(Col_Axiakh_Epi_Timh_Agoras)
                Band_Eidos.Columns.Add(Col_Kwdikos)
                Band_Eidos.Columns.Add(Col_Perigrafh)
                Band_Eidos.Columns.Add(Col_Deuterh_Perigrafh)
                Band_Eidos.Columns.Add(Col_Kataskeuasths)
                Band_Eidos.Columns.Add(Col_Omada)
                Band_Eidos.Columns.Add(Col_Ypoomada)
                Band_Eidos.Columns.Add(Col_Barcode)
                Band_Eidos.Columns.Add(Col_Kwdikos_Ergostasiou)
                Band_Eidos.Columns.Add(Col_Typos)
                Band_Eidos.Columns.Add(Col_FPA_Pososto)
                Band_Eidos.Columns.Add(Col_Timh_Kostous)
                Band_Eidos.Columns.Add(Col_Timh_Agoras)
                Band_Eidos.Columns.Add(Col_Timh_Yperxondrikhs)
                Band_Eidos.Columns.Add(Col_Timh_Xondrikhs)
                Band_Eidos.Columns.Add(Col_Timh_Lianikhs)
                Band_Eidos.Columns.Add(Col_Serial_Number)
                Band_Eidos.Columns.Add(Col_Partides)
                Band_Eidos.Columns.Add(Col_Energo_Pwlhseis)
                Band_Eggrafh.Columns.Add(Col_Hm_Kataxwrhshs)
                Band_Eggrafh.Columns.Add(Col_Xrhsths_Kataxwrhshs)
                Band_Eggrafh.Columns.Add(Col_Hm_Tropopoihshs)
                Band_Eggrafh.Columns.Add(Col_Xrhsths_Tropopoihshs)

                ' Load_Grid_Layout returns Nothing when nothing is stored for this form and view,
                ' and the Else branch then applies the defaults. When bytes exist, they supply
                ' widths, colors, alignments and summaries instead. Edits to the defaults below
                ' therefore reach only users without a saved layout.
                Dim Layout_Bytes As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)
                If Layout_Bytes IsNot Nothing Then
                    ' The stream only wraps the loaded bytes in memory, so RestoreLayoutFromStream
                    ' can read them as a layout file.
                    Dim Layout_Stream As New System.IO.MemoryStream(Layout_Bytes)
                    .RestoreLayoutFromStream(Layout_Stream)
                Else
                    ' Band colors must be set before the loop below, which copies each band's
                    ' header color onto the headers of its own columns.
                    Band_Kinhsh.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_Ypologismoi.AppearanceHeader.BackColor = Color.MediumAquamarine
                    Band_Eidos.AppearanceHeader.BackColor = Color.SkyBlue
                    Band_Eggrafh.AppearanceHeader.BackColor = Color.PaleTurquoise

                    Dim Sum_Axia, Sum_Telikh, Sum_Axiakh As GridGroupSummaryItem
                    ' Runs over every band, including the hidden record band, so its headers are
                    ' already styled when it is shown. Each column header takes its band's color,
                    ' and both kinds of header get centered text.
                    For Band_Index As Integer = 0 To .Bands.Count - 1
                        .Bands(Band_Index).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(Band_Index).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For Col_Index As Integer = 0 To .Bands(Band_Index).Columns.Count - 1
                            .Bands(Band_Index).Columns(Col_Index).AppearanceHeader.BackColor = .Bands(Band_Index).AppearanceHeader.BackColor
                            .Bands(Band_Index).Columns(Col_Index).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    ' Widths are base pixel values scaled by the main form's X_Ratio and converted
                    ' with CInt, which rounds halves to even. For example, 230 with a ratio of
                    ' 1.25 gives 287.5, which becomes 288. A name here that matches no FieldName
                    ' makes the chain fail, and control jumps to the Catch, skipping the rest of
                    ' the defaults.
                    .Columns("Κωδ. Πελάτη").Width = CInt(50 * My.Forms.MainForm.X_Ratio)
                    .Columns("Επωνυμία Πελάτη").Width = CInt(230 * My.Forms.MainForm.X_Ratio)
                    .Columns("Α.Φ.Μ. Πελάτη").Width = CInt(70 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τηλέφωνο 1 Πελάτη").Width = CInt(80 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τηλέφωνο 2 Πελάτη").Width = CInt(80 * My.Forms.MainForm.X_Ratio)
                    .Columns("Email Πελάτη").Width = CInt(200 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ημ. Κίνησης").Width = CInt(80 * My.Forms.MainForm.X_Ratio)
                    .Columns("ΜΚ Παραστατικού Κίνησης").Width = CInt(80 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τύπος Παραστατικού Κίνησης").Width = CInt(200 * My.Forms.MainForm.X_Ratio)
                    .Columns("Αριθμός Παραστατικού Κίνησης").Width = CInt(80 * My.Forms.MainForm.X_Ratio)
                    .Columns("Κατάστημα Κίνησης").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Αποθήκη Κίνησης").Width = CInt(200 * My.Forms.MainForm.X_Ratio)
                    .Columns("Κωδικός Είδους Κίνησης").Width = CInt(70 * My.Forms.MainForm.X_Ratio)
                    .Columns("Περιγραφή Είδους Κίνησης").Width = CInt(200 * My.Forms.MainForm.X_Ratio)
                    .Columns("Αιτιολογία Είδους Κίνησης").Width = CInt(230 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ποσότητα Κίνησης (Τεμαχιακή)").Width = CInt(110 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ποσότητα Κίνησης (Αξιακή)").Width = CInt(110 * My.Forms.MainForm.X_Ratio)
                    .Columns("Αξία Κίνησης (Με Φόρους)").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Φ.Π.Α Κίνησης").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τελική Αξία Κίνησης").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    ' Codes, dates and document numbers are centered in their cells; all other
                    ' cells keep the default alignment.
                    .Columns("Κωδ. Πελάτη").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Αριθμός Παραστατικού Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδικός Είδους Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Αξιακή Ποσότητα * Τιμή Αγοράς").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Κωδικός").Width = CInt(70 * My.Forms.MainForm.X_Ratio)
                    .Columns("Περιγραφή").Width = CInt(200 * My.Forms.MainForm.X_Ratio)
                    .Columns("Δεύτερη Περιγραφή").Width = CInt(200 * My.Forms.MainForm.X_Ratio)
                    .Columns("Κατασκευαστής").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ομάδα").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Υποομάδα").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Barcode").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Κωδικός Εργοστασίου").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τύπος").Width = CInt(100 * My.Forms.MainForm.X_Ratio)
                    .Columns("Φ.Π.Α (%)").Width = CInt(70 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τιμή Κόστους").Width = CInt(70 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τιμή Αγοράς").Width = CInt(70 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τιμή Υπερχονδρικής").Width = CInt(80 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τιμή Χονδρικής").Width = CInt(80 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τιμή Λιανικής").Width = CInt(80 * My.Forms.MainForm.X_Ratio)
                    .Columns("Παρακολουθεί Serial Number").Width = CInt(90 * My.Forms.MainForm.X_Ratio)
                    .Columns("Παρακολουθεί Παρτίδες").Width = CInt(90 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ενεργό Για Πωλήσεις").Width = CInt(90 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ημ. Καταχώρησης").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Χρήστης Καταχώρησης").Width = CInt(110 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' Footer totals (ShowFooter is on) sum each column over all rows. In
                    ' "{0:0,#.##} Τεμ. ", the comma between digit placeholders turns on digit
                    ' grouping, so 1234.5 reads 1,234.5 Τεμ. and an empty sum reads 0 Τεμ.
                    .Columns("Ποσότητα Κίνησης (Τεμαχιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
                    .Columns("Ποσότητα Κίνησης (Αξιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", "{0:0,#.##} Τεμ. "))
                    ' Money totals are fixed at two decimals even where the cells show three, so
                    ' 10.005 and 20.004 total 30.01 €.
                    .Columns("Αξία Κίνησης (Με Φόρους)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Κίνησης (Με Φόρους)", "{0:0,#.00} € "))
                    .Columns("Φ.Π.Α Κίνησης").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Κίνησης", "{0:0,#.00} € "))
                    .Columns("Τελική Αξία Κίνησης").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία Κίνησης", "{0:0,#.00} € "))
                    .Columns("Αξιακή Ποσότητα * Τιμή Αγοράς").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξιακή Ποσότητα * Τιμή Αγοράς", "{0:0,#.00} € "))

                    ' Cleared because Add only appends; without this, each group total would
                    ' appear twice after a rebuild.
                    .GroupSummary.Clear()
                    ' The third argument ties each sum to a column, so it is drawn in the group
                    ' footer under that column. With VisibleIfExpanded, those footers appear only
                    ' while a group is expanded.
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", .Columns("Ποσότητα Κίνησης (Τεμαχιακή)"), "{0:0,#.##} Τεμ. "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", .Columns("Ποσότητα Κίνησης (Αξιακή)"), "{0:0,#.##} Τεμ. "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Κίνησης (Με Φόρους)", .Columns("Αξία Κίνησης (Με Φόρους)"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Κίνησης", .Columns("Φ.Π.Α Κίνησης"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία Κίνησης", .Columns("Τελική Αξία Κίνησης"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξιακή Ποσότητα * Τιμή Αγοράς", .Columns("Αξιακή Ποσότητα * Τιμή Αγοράς"), "{0:0,#.00} € "))

                    ' These three items name no column, so their text is drawn in the group row
                    ' itself, after the group value, and stays readable while the group is
                    ' collapsed. For example, a group whose final values total 1234.5 shows "
                    ' [Τελική Αξία Κίνησης = 1,234.50 € ] ".
                    Sum_Axia = New GridGroupSummaryItem() With {.FieldName = "Αξία Κίνησης (Με Φόρους)", .DisplayFormat = " [Αξία Κίνησης (Με Φόρους) = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    Sum_Telikh = New GridGroupSummaryItem() With {.FieldName = "Τελική Αξία Κίνησης", .DisplayFormat = " [Τελική Αξία Κίνησης = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    Sum_Axiakh = New GridGroupSummaryItem() With {.FieldName = "Αξιακή Ποσότητα * Τιμή Αγοράς", .DisplayFormat = " [Αξιακή Ποσότητα * Τιμή Αγοράς = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    .GroupSummary.AddRange(New GridSummaryItem() {Sum_Axia, Sum_Telikh, Sum_Axiakh})
                End If
            End With
        Catch ex As Exception
            ' The message names this method and adds the inner exception's full text when there is
            ' one. Whatever was configured before the failure stays in place, and nothing is
            ' rolled back.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
