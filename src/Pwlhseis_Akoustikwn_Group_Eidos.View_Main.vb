' Builds a read-only banded grid view with two bands: movement figures and the attributes of the
' item each movement refers to. Fr_Arxikopoihsh_View_Main unbinds and empties Grid_List,
' configures GV_List, creates the columns and bands, and re-registers the view. It then either
' restores a layout returned by Load_Grid_Layout for this form and view name, or applies default
' colours, widths scaled by MainForm.X_Ratio, footer summaries and group summaries. Cell-merge
' flags are set last on both paths, so they win over anything a stored layout held. Each column's
' FieldName must match a column name in the data later bound to the grid.
Imports DevExpress.XtraGrid

Partial Class Pwlhseis_Akoustikwn_Group_Eidos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the whole view from nothing each time it runs. It leaves DataSource empty, so
    ''' binding has to happen after this call. Any exception is caught below and shown in a message
    ''' box, which can leave the view half built.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            'ΚΑΘΑΡΙΣΜΟΣ GRID
            Grid_List.DataSource = Nothing
            ' Unbinding first and then dropping every registered view means a repeated call starts
            ' clean instead of piling bands and columns onto an old copy.
            Grid_List.ViewCollection.Clear()

            'ΔΗΜΙΟΥΡΓΙΑ ΟΨΕΩΝ
            With GV_List

                ' The view name is half of the key passed to Load_Grid_Layout further down. It has
                ' to be set before that lookup, and renaming it would orphan any layout already
                ' stored under "View_Main".
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()

                ' With these flags, a saved layout carries appearance, visual options, format
                ' rules and data settings such as sorting, grouping and summaries. That is why the
                ' default styling and summaries are applied only when no stored layout exists.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue
                ' Users may sort and group but not filter, and the find panel is turned off below,
                ' so narrowing the rows is left to whatever query fills the grid.
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                ' Columns keep the widths assigned below and the grid scrolls horizontally,
                ' instead of squeezing all columns into the visible width.
                .OptionsView.ColumnAutoWidth = False
                ' Rows grow to fit their tallest cell, which matters for the multi-line reason
                ' column that uses Col_Grid_Memo.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers, which show the column-bound group summaries added below, appear
                ' only while their group is expanded.
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                ' Merging is enabled for the view, but the loop at the end limits it to a chosen
                ' set of descriptive item columns.
                .OptionsView.AllowCellMerge = True
                .OptionsView.EnableAppearanceEvenRow = True

                ' Hiding the footer and summary menu items keeps users from changing the summaries
                ' that are set up in code.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False

                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed

                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' The grid is display-only: editing is off and the view is read-only, so the
                ' editor show mode and button mode only affect how the cell editors are drawn.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                ' Cell-block selection lets users mark a rectangle of cells. Because column
                ' headers are excluded from the clipboard, a copy yields only the values.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

                ' The movement columns (M1 to M8) are all visible. Their FieldName doubles as the
                ' caption and as the key used later in Columns.Item lookups.
                Dim Column_GvDocument_Main_M1 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Είδους Κίνησης", .Visible = True}
                Dim Column_GvDocument_Main_M2 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή Είδους Κίνησης", .Visible = True}
                ' The reason text uses the shared Col_Grid_Memo repository editor rather than a
                ' plain text cell.
                Dim Column_GvDocument_Main_M3 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αιτιολογία Είδους Κίνησης", .Visible = True, .ColumnEdit = Col_Grid_Memo}
                Dim Column_GvDocument_Main_M4 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ποσότητα Κίνησης (Τεμαχιακή)", .Visible = True}
                Dim Column_GvDocument_Main_M5 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ποσότητα Κίνησης (Αξιακή)", .Visible = True}
                Dim Column_GvDocument_Main_M6 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αξία Κίνησης (Με Φόρους)", .Visible = True}
                Dim Column_GvDocument_Main_M7 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α Κίνησης", .Visible = True}
                Dim Column_GvDocument_Main_M8 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τελική Αξία Κίνησης", .Visible = True}

                ' Quantities drop trailing zeros: 12 shows as "12" and 12.5 as "12.5". The money
                ' columns always show two decimals plus the euro sign, so 1234.5 shows as
                ' "1,234.50 €". The actual separators follow the current culture.
                Column_GvDocument_Main_M4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_M4.DisplayFormat.FormatString = "#,0.##"
                Column_GvDocument_Main_M5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_M5.DisplayFormat.FormatString = "#,0.##"
                Column_GvDocument_Main_M6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_M6.DisplayFormat.FormatString = "#,0.00 €"
                Column_GvDocument_Main_M7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_M7.DisplayFormat.FormatString = "#,0.00 €"
                Column_GvDocument_Main_M8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_M8.DisplayFormat.FormatString = "#,0.00 €"

                ' The item columns (D1 to D22). Code, descriptions, group, subgroup, barcode,
                ' factory code, item type and the two tracking flags start hidden. Users can still
                ' bring them back through column customization, and a restored layout may show
                ' them.
                Dim Column_GvDocument_Main_D1 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδικός", .Visible = False}
                Dim Column_GvDocument_Main_D2 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = False}
                Dim Column_GvDocument_Main_D3 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = False}
                Dim Column_GvDocument_Main_D4 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = True}
                Dim Column_GvDocument_Main_D5 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ομάδα", .Visible = False}
                Dim Column_GvDocument_Main_D6 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = False}
                Dim Column_GvDocument_Main_D7 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Barcode", .Visible = False}
                Dim Column_GvDocument_Main_D8 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδικός Εργοστασίου", .Visible = False}
                Dim Column_GvDocument_Main_D9 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος Είδους", .Visible = False}
                Dim Column_GvDocument_Main_D10 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α (%)", .Visible = True}
                Dim Column_GvDocument_Main_D11 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = True}
                Dim Column_GvDocument_Main_D12 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Dim Column_GvDocument_Main_D13 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = True}
                Dim Column_GvDocument_Main_D14 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = True}
                Dim Column_GvDocument_Main_D15 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = True}
                ' The three flag columns render through the shared Grid_Image_Checkbox editor
                ' instead of raw values.
                Dim Column_GvDocument_Main_D16 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim Column_GvDocument_Main_D17 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Παρτίδες", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim Column_GvDocument_Main_D18 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ενεργό Για Πωλήσεις", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                Dim Column_GvDocument_Main_D19 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Στυλ", .Visible = True}
                Dim Column_GvDocument_Main_D20 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Μοντέλο", .Visible = True}
                Dim Column_GvDocument_Main_D21 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος", .Visible = True}
                Dim Column_GvDocument_Main_D22 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Σειρά", .Visible = True}

                ' The VAT percentage has two decimals but no currency sign, unlike the item prices
                ' below it.
                Column_GvDocument_Main_D10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_D10.DisplayFormat.FormatString = "#,0.00"
                Column_GvDocument_Main_D11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_D11.DisplayFormat.FormatString = "#,0.00 €"
                Column_GvDocument_Main_D12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_D12.DisplayFormat.FormatString = "#,0.00 €"
                Column_GvDocument_Main_D13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_D13.DisplayFormat.FormatString = "#,0.00 €"
                Column_GvDocument_Main_D14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_D14.DisplayFormat.FormatString = "#,0.00 €"
                Column_GvDocument_Main_D15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Column_GvDocument_Main_D15.DisplayFormat.FormatString = "#,0.00 €"

                ' VisibleIndex puts the movement band first and the item band second. A restored
                ' layout can reorder them.
                Dim Band_Stoixeia_Kinisis As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Κίνησης", .Name = "Στοιχεία Κίνησης", .VisibleIndex = 0}
                Dim Band_Stoixeia_Eidous As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}

                Band_Stoixeia_Kinisis.ImageOptions.Image = My.Resources.boorder_16x16
                Band_Stoixeia_Eidous.ImageOptions.Image = My.Resources.boproduct_16x16

                ' Puts the view back into the collection that was emptied at the start, before the
                ' bands are attached.
                Grid_List.ViewCollection.Add(GV_List)

                ' Bands are added to the view first, and columns are then placed into each band.
                ' The order of the Add calls sets each column's left-to-right position inside its
                ' band.
                .Bands.AddRange({Band_Stoixeia_Kinisis, Band_Stoixeia_Eidous})
                Band_Stoixeia_Kinisis.Columns.Add(Column_GvDocument_Main_M1)
                Band_Stoixeia_Kinisis.Columns.Add(Column_GvDocument_Main_M2)
                Band_Stoixeia_Kinisis.Columns.Add(Column_GvDocument_Main_D9)
                Band_Stoixeia_Kinisis.Columns.Add(Column_GvDocument_Main_M3)
                Band_Stoixeia_Kinisis.Columns.Add(Column_GvDocument_Main_M4)
                Band_Stoixeia_Kinisis.Columns.Add(Column_GvDocument_Main_M5)
                Band_Stoixeia_Kinisis.Columns.Add(Column_GvDocument_Main_M6)
                Band_Stoixeia_Kinisis.Columns.Add(Column_GvDocument_Main_M7)
                Band_Stoixeia_Kinisis.Columns.Add(Column_GvDocument_Main_M8)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D1)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D2)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D3)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D4)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D5)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D6)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D7)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D8)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D9)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D10)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D11)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D12)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D13)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D14)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D15)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D16)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D17)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D18)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D19)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D20)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D21)
                Band_Stoixeia_Eidous.Columns.Add(Column_GvDocument_Main_D22)

                ' The stored layout is looked up by form name plus view name. Nothing means no
                ' layout has been saved yet for this pair.
                Dim Layout_Read() As Byte = Load_Grid_Layout(Me.Name, .Name)
                If Layout_Read IsNot Nothing Then
                    Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream(Layout_Read)
                    ' The stored layout replaces the widths, appearance, visibility, summaries and
                    ' grouping that the Else branch would otherwise apply.
                    .RestoreLayoutFromStream(stream)
                Else

                    ' The band colours have to be set before the loop below, because that loop
                    ' copies each band's colour onto its column headers.
                    Band_Stoixeia_Kinisis.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_Stoixeia_Eidous.AppearanceHeader.BackColor = Color.SkyBlue

                    ' Every band header gets centred bold text. Every column header inherits its
                    ' band's background and centred text, so movement headers come out aquamarine
                    ' and item headers sky blue.
                    For B1 As Integer = 0 To .Bands.Count - 1

                        .Bands.Item(B1).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands.Item(B1).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For C1 As Integer = 0 To .Bands.Item(B1).Columns.Count - 1
                            .Bands.Item(B1).Columns.Item(C1).AppearanceHeader.BackColor = .Bands.Item(B1).AppearanceHeader.BackColor
                            .Bands.Item(B1).Columns.Item(C1).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next

                    Next


                    ' Base widths are multiplied by MainForm.X_Ratio so the grid scales with the
                    ' screen. With a ratio of 1.5, the 70 used for the movement code becomes 105,
                    ' and the 200 used for the description becomes 300.
                    .Columns.Item("Κωδ. Είδους Κίνησης").Width = 70 * MainForm.X_Ratio
                    .Columns.Item("Περιγραφή Είδους Κίνησης").Width = 200 * MainForm.X_Ratio
                    .Columns.Item("Αιτιολογία Είδους Κίνησης").Width = 230 * MainForm.X_Ratio
                    .Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)").Width = 95 * MainForm.X_Ratio
                    .Columns.Item("Ποσότητα Κίνησης (Αξιακή)").Width = 95 * MainForm.X_Ratio
                    .Columns.Item("Αξία Κίνησης (Με Φόρους)").Width = 115 * MainForm.X_Ratio
                    .Columns.Item("Φ.Π.Α Κίνησης").Width = 115 * MainForm.X_Ratio
                    .Columns.Item("Τελική Αξία Κίνησης").Width = 115 * MainForm.X_Ratio
                    ' Only the movement code is centred inside its cells. Every other column keeps
                    ' its default cell alignment.
                    .Columns.Item("Κωδ. Είδους Κίνησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Columns.Item("Κωδικός").Width = 70 * MainForm.X_Ratio
                    .Columns.Item("Περιγραφή").Width = 200 * MainForm.X_Ratio
                    .Columns.Item("Δεύτερη Περιγραφή").Width = 200 * MainForm.X_Ratio
                    .Columns.Item("Κατασκευαστής").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Ομάδα").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Υποομάδα").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Barcode").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Κωδικός Εργοστασίου").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Τύπος Είδους").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Φ.Π.Α (%)").Width = 80 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Κόστους").Width = 80 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Αγοράς").Width = 80 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Υπερχονδρικής").Width = 80 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Χονδρικής").Width = 80 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Λιανικής").Width = 80 * MainForm.X_Ratio
                    .Columns.Item("Παρακολουθεί Serial Number").Width = 90 * MainForm.X_Ratio
                    .Columns.Item("Παρακολουθεί Παρτίδες").Width = 90 * MainForm.X_Ratio
                    .Columns.Item("Ενεργό Για Πωλήσεις").Width = 90 * MainForm.X_Ratio
                    .Columns.Item("Στυλ").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Μοντέλο").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Τύπος").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Σειρά").Width = 100 * MainForm.X_Ratio

                    ' Footer totals for the whole grid: a row count under the movement code and
                    ' sums under the quantity and money columns. For example, quantities 2 and 3.5
                    ' give a footer of "5.5 Τεμ.", and values 10 and 20.25 give "30.25 €".
                    .Columns.Item("Κωδ. Είδους Κίνησης").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ. Είδους Κίνησης", "# {0} # "))
                    .Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
                    .Columns.Item("Ποσότητα Κίνησης (Αξιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", "{0:0,#.##} Τεμ. "))
                    .Columns.Item("Αξία Κίνησης (Με Φόρους)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Κίνησης (Με Φόρους)", "{0:0,#.00} € "))
                    .Columns.Item("Φ.Π.Α Κίνησης").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Κίνησης", "{0:0,#.00} € "))
                    .Columns.Item("Τελική Αξία Κίνησης").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία Κίνησης", "{0:0,#.00} € "))

                    ' Clearing first keeps the group summaries from piling up if the collection
                    ' already holds items before this branch runs.
                    .GroupSummary.Clear()

                    ' Each of these items is bound to its own column, so its value appears in the
                    ' group footer under that column. These items mirror the grid footer totals,
                    ' but per group.
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ. Είδους Κίνησης", .Columns.Item("Κωδ. Είδους Κίνησης"), "# {0} # "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", .Columns.Item("Ποσότητα Κίνησης (Τεμαχιακή)"), "{0:0,#.##} Τεμ. "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", .Columns.Item("Ποσότητα Κίνησης (Αξιακή)"), "{0:0,#.##} Τεμ. "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Κίνησης (Με Φόρους)", .Columns.Item("Αξία Κίνησης (Με Φόρους)"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Κίνησης", .Columns.Item("Φ.Π.Α Κίνησης"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία Κίνησης", .Columns.Item("Τελική Αξία Κίνησης"), "{0:0,#.00} € "))

                    ' These two items name no column, so their formatted text is shown in the
                    ' group row caption. The valued quantity and the value including taxes
                    ' therefore appear both there and in the group footer.
                    Dim Fr_GV_Document_Main_Group_Summary1 As New GridGroupSummaryItem
                    With Fr_GV_Document_Main_Group_Summary1
                        .FieldName = "Ποσότητα Κίνησης (Αξιακή)"
                        .DisplayFormat = " [Ποσότητα Κίνησης (Αξιακή) = {0:0,#.00} Τεμ. ] "
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                    End With
                    Dim Fr_GV_Document_Main_Group_Summary2 As New GridGroupSummaryItem
                    With Fr_GV_Document_Main_Group_Summary2
                        .FieldName = "Αξία Κίνησης (Με Φόρους)"
                        .DisplayFormat = " [Αξία Κίνησης (Με Φόρους) = {0:0,#.00} € ] "
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                    End With
                    ' Both caption summaries are added together, after the footer-bound ones.
                    .GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {Fr_GV_Document_Main_Group_Summary1, Fr_GV_Document_Main_Group_Summary2})

                End If

                ' Merging is switched off for every column first, whether the columns came from a
                ' restored layout or from the defaults above. Only the columns named below then
                ' get it back.
                For C As Integer = 0 To .Columns.Count - 1
                    .Columns.Item(C).OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
                Next

                ' Only these descriptive item attributes may merge. Adjacent rows with the same
                ' value there are drawn as one tall cell, while movement figures and prices always
                ' stay per row.
                .Columns.Item("Κατασκευαστής").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                .Columns.Item("Ομάδα").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                .Columns.Item("Υποομάδα").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                .Columns.Item("Τύπος Είδους").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                .Columns.Item("Στυλ").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                .Columns.Item("Μοντέλο").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                .Columns.Item("Τύπος").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                .Columns.Item("Σειρά").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True

            End With



        Catch ex As Exception
            ' The message names this method and adds the inner exception's full text when there is
            ' one. No rethrow happens, so the caller keeps running with whatever part of the view
            ' was built before the failure.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
