' Builds the item markup grid in the banded view GV_List. It clears the view and sets its behavior
' and look, creates 36 columns with display formats and spin masks, and places them in three
' bands. It then either restores a stored layout or applies a default look with widths,
' visibility, colors and count summaries. Last, it makes every column read-only whichever branch
' ran. The OptionsLayout flags set at the start let a stored layout carry what the default branch
' would otherwise set. Any exception stops the remaining setup and is reported in a message box.
Partial Class Eidh_markup
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Fr_Grid_Arxikopoihsh()
        Try
            ' Columns and bands are cleared first, so a repeated call rebuilds the view instead of
            ' adding a second set of columns with the same field names.
            With GV_List
                '---------------------------------------------------------------------------------------------------
                '--------------------- Αρχικές Ρυθμίσεις --------------------------------------------------
                .Columns.Clear()
                .Bands.Clear()

                ' These flags make a saved layout include appearances, visual options, data
                ' settings and format rules. That is why the default branch below can be skipped
                ' entirely whenever a stored layout is found.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedCell.ForeColor = Color.Blue
                .Appearance.FocusedRow.ForeColor = Color.Blue

                ' Users may move, sort and group columns but not filter from the headers; with
                ' StoreAllOptions set, such choices are part of a saved layout.
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                ' Editor buttons, such as spin arrows and check boxes, are drawn in every cell,
                ' not only in the focused one.
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

                ' Auto width is off so the fixed widths in the default branch take effect, and the
                ' 36 columns scroll horizontally instead of being squeezed to fit.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True

                ' The footer and group footers host the Count summaries defined in the default
                ' branch. VisibleIfExpanded shows a group footer only while that group is
                ' expanded.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                ' Summary-related menu items are hidden, so users cannot change or add to the
                ' counts defined below from the footer or group menus.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                ' The find panel is disabled. The prompt and the Filter behavior only matter if
                ' the panel is enabled; matching text would then filter rows out rather than
                ' highlight them.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter

                ' The view is marked editable, but the loops at the end set AllowEdit False and
                ' ReadOnly True on each column. MouseDownFocused would open an editor on a mouse
                ' down in the already focused cell.
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = False


                ' CellSelect lets the user select and copy a block of cells, and copied text
                ' leaves out column headers. PasteMode Update aims pasted values at existing rows
                ' rather than adding new ones.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update


                '---------------------------------------------------------------------------------------------------
                '--------------------- Δημιουργία Στηλών ---------------------------------------------------------

                Dim Col_Grid_Synola_Plhrwmeno_Tameio As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΜΚ", .Tag = "[PEG_DB].i00.nr01", .Visible = True}

                ' Variable names do not describe their fields: each column is identified by
                ' FieldName. FieldName is also its caption and the key used by the .Columns(...)
                ' lookups below, so renaming one means updating those lookups. The image checkbox
                ' editor is shared by five columns.
                Dim Col_Grid_Pliromeno_Tameio As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ενεργό", .Tag = "[PEG_DB].i00.p203", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Col_Grid_Pliromeno_Ypoloipo As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδικός", .Visible = True}
                Dim Col_Grid_Ypoloipo_Plirwmhs As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Tag = "[PEG_DB].i00.p9001", .Visible = True}
                Dim Col_Grid_Synola_Plhrwmeno_Pro_Ypoloipo As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή", .Tag = "[PEG_DB].i00.name", .Visible = True}
                Dim Col_Grid_Pliromeno_Pro_Ypoloipo As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Tag = "[PEG_DB].i00.p9000", .Visible = True}
                Dim Col_Grid_Ypoloipo_Pro_Ypoloipo As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Barcode", .Tag = "[PEG_DB].i00.p01", .Visible = True}
                ' Columns created with Visible = False stay hidden until a restored layout or the
                ' user shows them.
                Dim Col_Grid_Synola_Plhrwmeno_Ytiria As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Προμηθευτής", .Tag = "[PEG_DB].i00.p602", .Visible = False}
                Dim Col_Grid_Pliromeno_Ytiria As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", .Tag = "[PEG_DB].i00.timh1", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Kostous}
                Dim Col_Grid_Ypoloipo_Ytiria As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Tag = "[PEG_DB].i00.p610", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Agoras}
                Dim Col_Grid_Synola_Plhrwmeno_Ipoloipo_Timwn As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Tag = "[PEG_DB].i00.timh4", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Yperxondrikhs}
                Dim Col_Grid_Pliromeno_Synola_Plhrwmeno_Ipoloipo_Timwn As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Tag = "[PEG_DB].i00.timh3", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Xondrikhs}
                Dim Col_Grid_Ypoloipo_Synola_Plhrwmeno_Ipoloipo_Timwn As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Tag = "[PEG_DB].i00.timh2", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Lianikhs}
                Dim Col_Grid_Synola_Plhrwmeno_ΦΠΑ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α", .Tag = "[PEG_DB].i00.fpa", .Visible = True}
                Dim Col_Grid_Pliromeno_ΦΠΑ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Μονάδα Μέτρησης", .Tag = "[PEG_DB].i00.ths", .Visible = True}

                Dim Col_Grid_Ypoloipo_ΦΠΑ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Δευτερεύουσα Μονάδα Μέτρησης", .Tag = "[PEG_DB].i00.p200", .Visible = False}
                Dim Col_Grid_Ypoloipo_Plirwmeno_ΦΠΑ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Συμμετέχει σε Απογραφή", .Tag = "[PEG_DB].i00.p202", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Col_Grid_Pliromeno_Ypoloipo_Plirwmeno_ΦΠΑ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος Είδους", .Tag = "[PEG_DB].i00.p62", .Visible = False}
                Dim Col_Grid_Ypoloipo_Plirwmeno_Typos_Eidous As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κατασκευαστής", .Tag = "[PEG_DB].i00.p9907", .Visible = False}

                Dim Col_Grid_Synola_Plhrwmeno_Katasjevastis As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ομάδα", .Tag = "[PEG_DB].i00.p9901", .Visible = True}
                Dim Col_Grid_Pliromeno_Katasjevastis As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποομάδα", .Tag = "[PEG_DB].i00.p9902", .Visible = True}
                Dim Col_Grid_Ypoloipo_Katasjevastis As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Οικογένεια", .Tag = "[PEG_DB].i00.p910", .Visible = False}
                Dim Col_Grid_Synola_Plhrwmeno_Omada As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποοικογένεια", .Tag = "[PEG_DB].i00.p911", .Visible = False}

                Dim Col_Grid_Pliromeno_Omada As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Tag = "[PEG_DB].i00.ps01", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Col_Grid_Ypoloipo_Omada As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Παρτίδες", .Tag = "[PEG_DB].i00.p904", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}

                ' The markup columns and the enabled flag carry Tags with a different bracketed
                ' prefix than the item columns above, each with its own spin or checkbox editor.
                Dim Col_Grid_Yp_Omada As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Markup Λιανικής", .Tag = "[DEM_DB].m0_eidh_markup.markup_L", .Visible = True, .ColumnEdit = Col_Grid_Spin_Markup_L}
                Dim Col_Grid_Yp_Oikogeneia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Markup Χονδρικής", .Tag = "[DEM_DB].m0_eidh_markup.markup_X", .Visible = True, .ColumnEdit = Col_Grid_Spin_Markup_X}
                Dim Col_Grid_Yp_Yp_Oikogeneia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Markup Υπερχονδρικής", .Tag = "[DEM_DB].m0_eidh_markup.markup_Y", .Visible = True, .ColumnEdit = Col_Grid_Spin_Markup_Y}
                Dim Col_Grid_Yp_Oixogeneia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υπολογισμός Τιμών από Markup", .Tag = "[DEM_DB].m0_eidh_markup.enabled", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                ' The three new-price columns have no Tag and no editor. They get euro formatting
                ' below and make up the second band.
                Dim Col_Grid_Yp_Yp_Oixogeneia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Νέα Τιμή Λιανικής", .Visible = True}
                Dim Col_Grid_Yp_Yp_Yp_Oixogeneia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Νέα Τιμή Χονδρικής", .Visible = True}
                Dim Col_Grid_Yp_Yp_Yp_Yp_Oixogeneia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Νέα Τιμή Υπερχονδρικής", .Visible = True}

                ' The doubled quotes make "%" a literal in the format, so the value is not
                ' multiplied by 100: a VAT value of 24 shows as "24.00 %", not "2,400.00 %".
                Col_Grid_Synola_Plhrwmeno_ΦΠΑ.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Synola_Plhrwmeno_ΦΠΑ.DisplayFormat.FormatString = "#,0.00 ""%"""

                ' The euro format "#,0.00 €" shows 1234.5 as "1,234.50 €" under a culture with
                ' comma grouping and a dot decimal; the actual separators follow the current
                ' culture.
                Col_Grid_Pliromeno_Ytiria.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Pliromeno_Ytiria.DisplayFormat.FormatString = "#,0.00 €"

                Col_Grid_Ypoloipo_Ytiria.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Ypoloipo_Ytiria.DisplayFormat.FormatString = "#,0.00 €"

                Col_Grid_Synola_Plhrwmeno_Ipoloipo_Timwn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Synola_Plhrwmeno_Ipoloipo_Timwn.DisplayFormat.FormatString = "#,0.00 €"

                Col_Grid_Pliromeno_Synola_Plhrwmeno_Ipoloipo_Timwn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Pliromeno_Synola_Plhrwmeno_Ipoloipo_Timwn.DisplayFormat.FormatString = "#,0.00 €"

                Col_Grid_Ypoloipo_Synola_Plhrwmeno_Ipoloipo_Timwn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Ypoloipo_Synola_Plhrwmeno_Ipoloipo_Timwn.DisplayFormat.FormatString = "#,0.00 €"

                ' Markup percentages use the same literal-% format, so a stored 35 displays as
                ' "35.00 %".
                Col_Grid_Yp_Omada.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Yp_Omada.DisplayFormat.FormatString = "#,0.00 ""%"""

                Col_Grid_Yp_Oikogeneia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Yp_Oikogeneia.DisplayFormat.FormatString = "#,0.00 ""%"""

                Col_Grid_Yp_Yp_Oikogeneia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Yp_Yp_Oikogeneia.DisplayFormat.FormatString = "#,0.00 ""%"""

                Col_Grid_Yp_Yp_Oixogeneia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Yp_Yp_Oixogeneia.DisplayFormat.FormatString = "#,0.00 €"

                Col_Grid_Yp_Yp_Yp_Oixogeneia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Yp_Yp_Yp_Oixogeneia.DisplayFormat.FormatString = "#,0.00 €"

                Col_Grid_Yp_Yp_Yp_Yp_Oixogeneia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Grid_Yp_Yp_Yp_Yp_Oixogeneia.DisplayFormat.FormatString = "#,0.00 €"

                ' The "n2" masks limit input in the spin editors to numbers with two decimal
                ' places in the culture's format, matching the two decimals shown outside editing.
                Col_Grid_Spin_Timh_Kostous.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Agoras.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Yperxondrikhs.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Xondrikhs.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Lianikhs.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Markup_L.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Markup_X.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Markup_Y.MaskSettings.MaskExpression = "n2"

                ' The creation and last-change date and user columns have no Tag and go to the
                ' third band.
                Dim Col_Grid_Hm_Ep_Hmer As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col_Grid_Xr_Ep_Axia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Grid_Hm_Teleutaias_Tropopoihshs As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Col_Xr_Teleutaias_Tropopoihshs As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}

                ' Dates show day first, then month and four-digit year, with 24-hour time down to
                ' seconds.
                Col_Grid_Hm_Ep_Hmer.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col_Grid_Hm_Ep_Hmer.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_Grid_Hm_Teleutaias_Tropopoihshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col_Grid_Hm_Teleutaias_Tropopoihshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' VisibleIndex orders the bands left to right; each band's Name and Caption are
                ' the same text.
                Dim T1_Band = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}
                Dim T2_Band = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Είδους (Νέες Τιμές)", .Name = "Στοιχεία Είδους (Νέες Τιμές)", .VisibleIndex = 2}
                Dim T3_Band = New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής Είδους", .Name = "Στοιχεία Εγγραφής Είδους", .VisibleIndex = 3}


                ' Band header icons come from the project resources.
                T1_Band.ImageOptions.Image = My.Resources.boproduct_16x16
                T2_Band.ImageOptions.Image = My.Resources.Arrows_right_left
                T3_Band.ImageOptions.Image = My.Resources.Record_Info_16x16

                Grid_List.ViewCollection.Add(GV_List)

                ' Bands are attached to the view before columns are put into them. The order of
                ' the Add calls below is the left-to-right column order within each band.
                .Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {T1_Band, T2_Band, T3_Band})

                T1_Band.Columns.Add(Col_Grid_Synola_Plhrwmeno_Tameio)
                T1_Band.Columns.Add(Col_Grid_Pliromeno_Tameio)
                T1_Band.Columns.Add(Col_Grid_Pliromeno_Ypoloipo)
                T1_Band.Columns.Add(Col_Grid_Ypoloipo_Plirwmhs)
                T1_Band.Columns.Add(Col_Grid_Synola_Plhrwmeno_Pro_Ypoloipo)
                T1_Band.Columns.Add(Col_Grid_Pliromeno_Pro_Ypoloipo)
                T1_Band.Columns.Add(Col_Grid_Ypoloipo_Pro_Ypoloipo)
                T1_Band.Columns.Add(Col_Grid_Synola_Plhrwmeno_Ytiria)
                T1_Band.Columns.Add(Col_Grid_Pliromeno_Ytiria)
                T1_Band.Columns.Add(Col_Grid_Ypoloipo_Ytiria)
                T1_Band.Columns.Add(Col_Grid_Synola_Plhrwmeno_Ipoloipo_Timwn)
                T1_Band.Columns.Add(Col_Grid_Pliromeno_Synola_Plhrwmeno_Ipoloipo_Timwn)
                T1_Band.Columns.Add(Col_Grid_Ypoloipo_Synola_Plhrwmeno_Ipoloipo_Timwn)
                T1_Band.Columns.Add(Col_Grid_Synola_Plhrwmeno_ΦΠΑ)
                T1_Band.Columns.Add(Col_Grid_Pliromeno_ΦΠΑ)
                T1_Band.Columns.Add(Col_Grid_Ypoloipo_ΦΠΑ)
                T1_Band.Columns.Add(Col_Grid_Ypoloipo_Plirwmeno_ΦΠΑ)
                T1_Band.Columns.Add(Col_Grid_Pliromeno_Ypoloipo_Plirwmeno_ΦΠΑ)
                T1_Band.Columns.Add(Col_Grid_Ypoloipo_Plirwmeno_Typos_Eidous)
                T1_Band.Columns.Add(Col_Grid_Synola_Plhrwmeno_Katasjevastis)
                T1_Band.Columns.Add(Col_Grid_Pliromeno_Katasjevastis)
                T1_Band.Columns.Add(Col_Grid_Ypoloipo_Katasjevastis)
                T1_Band.Columns.Add(Col_Grid_Synola_Plhrwmeno_Omada)
                T1_Band.Columns.Add(Col_Grid_Pliromeno_Omada)
                T1_Band.Columns.Add(Col_Grid_Ypoloipo_Omada)
                T1_Band.Columns.Add(Col_Grid_Yp_Omada)
                T1_Band.Columns.Add(Col_Grid_Yp_Oikogeneia)
                T1_Band.Columns.Add(Col_Grid_Yp_Yp_Oikogeneia)
                T1_Band.Columns.Add(Col_Grid_Yp_Oixogeneia)


                ' The second band holds only the three new-price columns.
                T2_Band.Columns.Add(Col_Grid_Yp_Yp_Oixogeneia)
                T2_Band.Columns.Add(Col_Grid_Yp_Yp_Yp_Oixogeneia)
                T2_Band.Columns.Add(Col_Grid_Yp_Yp_Yp_Yp_Oixogeneia)

                T3_Band.Columns.Add(Col_Grid_Hm_Ep_Hmer)
                T3_Band.Columns.Add(Col_Grid_Xr_Ep_Axia)
                T3_Band.Columns.Add(Col_Grid_Hm_Teleutaias_Tropopoihshs)
                T3_Band.Columns.Add(Col_Xr_Teleutaias_Tropopoihshs)


                ' Load_Grid_Layout is asked for bytes by form name and view name. Nothing means no
                ' stored layout, so the default branch runs.
                Dim Fi_Grid_Layout() As Byte = Load_Grid_Layout(Me.Name, GV_List.Name)
                If Not Fi_Grid_Layout Is Nothing Then
                    ' The restore runs after every band and column exists, so the stored widths,
                    ' visibility, appearances and summaries are applied onto them. None of the
                    ' defaults below run in this branch.
                    Dim Fi_Layout_Stream As New System.IO.MemoryStream(Fi_Grid_Layout)
                    GV_List.RestoreLayoutFromStream(Fi_Layout_Stream)
                Else

                    ' Each band gets a header color here, which the loop then copies to its
                    ' columns' headers.
                    T1_Band.AppearanceHeader.BackColor = Color.Aquamarine
                    T2_Band.AppearanceHeader.BackColor = Color.LightYellow
                    T3_Band.AppearanceHeader.BackColor = Color.SkyBlue

                    ' Each band header is centered and bold. Each of its columns reuses the band's
                    ' back color; for example, all 29 columns of the first band get Aquamarine
                    ' headers.
                    For i As Integer = 0 To .Bands.Count - 1

                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For j As Integer = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next

                    Next


                    ' These lookups use the FieldName text and must match the strings set above
                    ' exactly, including accents and punctuation.
                    .Columns("ΜΚ").Width = 70

                    .Columns("Ενεργό").Width = 70
                    .Columns("Κωδικός").Width = 70
                    .Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = 120
                    .Columns("Περιγραφή").Width = 200
                    .Columns("Δεύτερη Περιγραφή").Width = 200
                    .Columns("Barcode").Width = 120
                    .Columns("Προμηθευτής").Width = 160

                    .Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").Width = 80
                    .Columns("Τιμή Αγοράς").Width = 80
                    .Columns("Τιμή Υπερχονδρικής").Width = 80
                    .Columns("Τιμή Χονδρικής").Width = 80
                    .Columns("Τιμή Λιανικής").Width = 80

                    .Columns("Φ.Π.Α").Width = 80
                    .Columns("Μονάδα Μέτρησης").Width = 90
                    .Columns("Δευτερεύουσα Μονάδα Μέτρησης").Width = 90
                    .Columns("Συμμετέχει σε Απογραφή").Width = 70
                    .Columns("Τύπος Είδους").Width = 110
                    .Columns("Κατασκευαστής").Width = 110
                    .Columns("Ομάδα").Width = 110
                    .Columns("Υποομάδα").Width = 110
                    .Columns("Οικογένεια").Width = 110
                    .Columns("Υποοικογένεια").Width = 110
                    .Columns("Παρακολουθεί Serial Number").Width = 90
                    .Columns("Παρακολουθεί Παρτίδες").Width = 90

                    ' Κωδικός is centered and the VAT column right-aligned, so the percentages
                    ' line up on their decimals.
                    .Columns("Κωδικός").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Φ.Π.Α").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                    .Columns("Ημ. Καταχώρησης").Width = 120
                    .Columns("Χρήστης Καταχώρησης").Width = 110
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' Αντιστοιχία and Δεύτερη Περιγραφή were created visible but are hidden here
                    ' by default. The other columns in this list repeat the Visible = False given
                    ' at creation.
                    .Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Visible = False
                    .Columns("Δεύτερη Περιγραφή").Visible = False
                    .Columns("Προμηθευτής").Visible = False
                    .Columns("Δευτερεύουσα Μονάδα Μέτρησης").Visible = False
                    .Columns("Συμμετέχει σε Απογραφή").Visible = False

                    .Columns("Τύπος Είδους").Visible = False
                    .Columns("Κατασκευαστής").Visible = False

                    .Columns("Οικογένεια").Visible = False
                    .Columns("Υποοικογένεια").Visible = False

                    .Columns("Παρακολουθεί Serial Number").Visible = False
                    .Columns("Παρακολουθεί Παρτίδες").Visible = False

                    ' The whole record band starts hidden, while its columns keep their widths for
                    ' when a user shows it.
                    T3_Band.Visible = False

                    ' The footer under ΜΚ counts rows: with 42 rows it reads "# 42 # ".
                    .Columns("ΜΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))
                    ' Group summaries are cleared before adding, because the clears at the top of
                    ' the method reset only columns and bands; without this a repeated default
                    ' setup would stack duplicate counts.
                    .GroupSummary.Clear()
                    ' This group count is tied to the ΜΚ column, so it appears in each group
                    ' footer under that column.
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", .Columns("ΜΚ"), "# {0} # "))

                    ' This second count is not tied to a column, so it appears in the group row
                    ' itself: a group of 5 items reads " [Σύνολο Ειδών = 5 ] ".
                    Dim Kathe_Omada As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "ΜΚ", .DisplayFormat = " [Σύνολο Ειδών = {0} ] ", .SummaryType = DevExpress.Data.SummaryItemType.Count}
                    .GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {Kathe_Omada})

                End If

                ' These loops run in both branches and after any restore, so every column ends up
                ' non-editable, whatever a stored layout held.
                For i As Integer = 0 To .Columns.Count - 1
                    .Columns(i).OptionsColumn.AllowEdit = False
                Next

                For i As Integer = 0 To .Columns.Count - 1
                    .Columns(i).OptionsColumn.ReadOnly = True
                Next

            End With

        Catch ex As Exception
            ' The message names this method and appends the inner exception's full text when there
            ' is one; the setup steps after the failing one are skipped.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
