' Builds a banded grid view that lists item movement records, one row each, with dates, amounts,
' quantities, document, customer, store, warehouse and item details, and attaches it to Grid_List.
' The routine clears View_Analysis_Kinhsh, sets its options, creates the columns and three bands,
' and registers the view. It then either restores a layout returned by Load_Grid_Layout or, when
' none is returned, applies default colours, widths and summaries itself. The view's Name set here
' is the key for that lookup, so it must stay fixed. Any exception is shown in a message box
' rather than passed to the caller.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid
Imports System.IO
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Fr_Arxikopoihsh_View_Analysis_Kinhsh()
        Try

            ' Arxikopoihsh View_Analysis_Kinhsh
            With View_Analysis_Kinhsh
                .Name = "View_Analysis_Kinhsh"
                .ViewCaption = "Ανάλυση Κινήσεων (Ανά Κίνηση)"
                ' Clearing columns and bands first means the view is rebuilt only from the
                ' definitions below, not merged with columns it already had.
                .Columns.Clear()
                .Bands.Clear()
                ' These flags decide what RestoreLayoutFromStream brings back further down. With
                ' all of them on, a saved layout carries appearance, data and format-rule
                ' settings, which is why the defaults in the Else branch are skipped when a layout
                ' is found.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue 'Kathorizei to xroma twn keimenwn tou grid pou einai epilegmenes
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Filtering and the find panel are turned off while sorting, grouping and column
                ' moving stay on, so users can reorganise the rows but not hide any of them.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' VisibleIfExpanded shows a group's footer, where the per-column group sums
                ' appear, only while that group is expanded.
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
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' The grid is for viewing only: no cell can be edited, whatever EditorShowMode
                ' says.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-based multiselection lets the user mark a block of cells; with
                ' CopyColumnHeaders off, copying it puts only the cell values on the clipboard.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

                ' Each column is bound only by FieldName, which has to match a column name in the
                ' data source exactly, Greek text and punctuation included; the later lookups such
                ' as .Columns("Φ.Π.Α") use the same strings.
                Dim Col_Hmer_Kinhshs As New BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                Col_Hmer_Kinhshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                ' Only the day, month and four-digit year are displayed; any time of day in the
                ' value is dropped from the display.
                Col_Hmer_Kinhshs.DisplayFormat.FormatString = "dd/MM/yyyy"
                Dim Col_Kathari_Axia_Kinhshs As New BandedGridColumn With {.FieldName = "Καθαρή Αξία", .Visible = True}
                Col_Kathari_Axia_Kinhshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Three decimals with a euro suffix, so 1234.5 shows as 1,234.500 €; the group and
                ' decimal marks follow the current culture.
                Col_Kathari_Axia_Kinhshs.DisplayFormat.FormatString = "#,0.000 €"
                Dim Col_Pososto_FPA_Kinhshs As New BandedGridColumn With {.FieldName = "Φ.Π.Α", .Visible = True}
                Col_Pososto_FPA_Kinhshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Pososto_FPA_Kinhshs.DisplayFormat.FormatString = "#,0.000 €"
                Dim Col_Teliki_Axia_Kinhshs As New BandedGridColumn With {.FieldName = "Τελική Αξία", .Visible = True}
                Col_Teliki_Axia_Kinhshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Final value shows two decimals, unlike the net and VAT amounts, so 1234.5
                ' appears as 1,234.50 €.
                Col_Teliki_Axia_Kinhshs.DisplayFormat.FormatString = "#,0.00 €"
                Dim Col_Posothta_Temaxiakh_Kinhshs As New BandedGridColumn With {.FieldName = "Ποσότητα (Τεμαχιακή)", .Visible = True}
                Col_Posothta_Temaxiakh_Kinhshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Quantities carry no currency sign, so 12 shows as 12.00.
                Col_Posothta_Temaxiakh_Kinhshs.DisplayFormat.FormatString = "#,0.00"
                Dim Col_Posothta_Axiakh_Kinhshs As New BandedGridColumn With {.FieldName = "Ποσότητα (Αξιακή)", .Visible = True}
                Col_Posothta_Axiakh_Kinhshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col_Posothta_Axiakh_Kinhshs.DisplayFormat.FormatString = "#,0.00"
                Dim Col_Typos_Parastatikou_Kinhshs As New BandedGridColumn With {.FieldName = "Τύπος Παραστατικού", .Visible = True}
                Dim Col_Arithmos_Parastatikou_Kinhshs As New BandedGridColumn With {.FieldName = "Αριθμός Παραστατικού", .Visible = True}

                Dim Col_Pelaths_Kinhshs As New BandedGridColumn With {.FieldName = "Πελάτης", .Visible = True}
                Dim Col_Katastima_Kinhshs As New BandedGridColumn With {.FieldName = "Κατάστημα", .Visible = True}
                Dim Col_Apothikh_Kinhshs As New BandedGridColumn With {.FieldName = "Αποθήκη", .Visible = True}
                Dim Col_Kwdikos_Eidous_Kinhshs As New BandedGridColumn With {.FieldName = "Κωδικός Είδους", .Visible = True}
                Dim Col_Kwdikos_Ergostasiou_Kinhshs As New BandedGridColumn With {.FieldName = "Κωδικός Εργοστασίου", .Visible = True}
                Dim Col_Perigrafh_Eidous_Kinhshs As New BandedGridColumn With {.FieldName = "Περιγραφή Είδους", .Visible = True}
                Dim Col_Aitiologia_Kinhshs As New BandedGridColumn With {.FieldName = "Αιτιολογία", .Visible = True}
                Dim Col_Kataskeuastis_Kinhshs As New BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = True}
                Dim Col_Omada_Kinhshs As New BandedGridColumn With {.FieldName = "Ομάδα", .Visible = True}
                Dim Col_Upoomada_Kinhshs As New BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = True}



                ' VisibleIndex fixes the band order from left to right: dates, totals, then the
                ' movement details.
                Dim Band_Hmerominies_Kinhshs As New GridBand With {.Caption = "Ημερομηνίες", .Name = "Ημερομηνίες", .VisibleIndex = 0}
                Dim Band_Sunolo_Posotiton_Kinhshs As New GridBand With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 1}
                Dim Band_Analysh_Kinhsewn_Kinhshs As New GridBand With {.Caption = "Ανάλυση Κινήσεων", .Name = "Ανάλυση Κινήσεων", .VisibleIndex = 2}

                ' Appearance Images in FR_GridBands Kinhseis
                Band_Hmerominies_Kinhshs.ImageOptions.Image = My.Resources.monthview_16x16
                Band_Sunolo_Posotiton_Kinhshs.ImageOptions.Image = My.Resources.accounting_16x16
                Band_Analysh_Kinhsewn_Kinhshs.ImageOptions.Image = My.Resources.differentoddevenpages_16x16

                ' Adding to ViewCollection only registers the view with Grid_List; it does not
                ' make it the grid's main view.
                Grid_List.ViewCollection.Add(View_Analysis_Kinhsh)
                .Bands.AddRange(New GridBand() {Band_Hmerominies_Kinhshs, Band_Sunolo_Posotiton_Kinhshs, Band_Analysh_Kinhsewn_Kinhshs})


                ' Band membership decides which header each column sits under, and within a band
                ' the columns follow the order of these Add calls.
                Band_Hmerominies_Kinhshs.Columns.Add(Col_Hmer_Kinhshs)
                Band_Sunolo_Posotiton_Kinhshs.Columns.Add(Col_Kathari_Axia_Kinhshs)
                Band_Sunolo_Posotiton_Kinhshs.Columns.Add(Col_Pososto_FPA_Kinhshs)
                Band_Sunolo_Posotiton_Kinhshs.Columns.Add(Col_Teliki_Axia_Kinhshs)
                Band_Sunolo_Posotiton_Kinhshs.Columns.Add(Col_Posothta_Temaxiakh_Kinhshs)
                Band_Sunolo_Posotiton_Kinhshs.Columns.Add(Col_Posothta_Axiakh_Kinhshs)

                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Typos_Parastatikou_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Arithmos_Parastatikou_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Pelaths_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Katastima_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Apothikh_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Kwdikos_Eidous_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Kwdikos_Ergostasiou_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Perigrafh_Eidous_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Aitiologia_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Kataskeuastis_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Omada_Kinhshs)
                Band_Analysh_Kinhsewn_Kinhshs.Columns.Add(Col_Upoomada_Kinhshs)

                ' Fortosh tou Layout an vrethei sthn database
                '////////////////////////////////////////////////////////
                Dim XG_Layout As Byte() = Load_Grid_Layout(Me.Name, .Name)
                If XG_Layout IsNot Nothing Then
                    Dim stream As New System.IO.MemoryStream(XG_Layout)
                    ' The restore runs only after the columns and bands exist, so the saved
                    ' settings have columns in the view to apply to.
                    .RestoreLayoutFromStream(stream)
                Else

                    ' Set header colors for each band and center text
                    Band_Hmerominies_Kinhshs.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_Sunolo_Posotiton_Kinhshs.AppearanceHeader.BackColor = Color.Yellow
                    Band_Analysh_Kinhsewn_Kinhshs.AppearanceHeader.BackColor = Color.SkyBlue

                    For i As Integer = 0 To .Bands.Count - 1 'Kathorizw mia syntetagmenh timh gia ta bands kai tis times tous
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold    ' Set font style to bold


                        ' Set header alignment for each column in the current band
                        For j As Integer = 0 To .Bands(i).Columns.Count - 1
                            ' Each column header takes its band's background, so a band and its
                            ' columns read as one coloured block.
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor

                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next
                    Next


                    ' Columns("...") finds a column by field name. If a string here matches no
                    ' FieldName above, the lookup yields Nothing and the member access throws,
                    ' ending in the Catch message. Widths are scaled by MainForm.X_Ratio, so a
                    ' ratio of 1.25 turns 144 into 180.
                    .Columns("Ημερομηνία").Width = 144 * MainForm.X_Ratio
                    .Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Columns("Καθαρή Αξία").Width = 235 * MainForm.X_Ratio
                    .Columns("Φ.Π.Α").Width = 125 * MainForm.X_Ratio
                    .Columns("Τελική Αξία").Width = 125 * MainForm.X_Ratio
                    .Columns("Ποσότητα (Τεμαχιακή)").Width = 110 * MainForm.X_Ratio
                    .Columns("Ποσότητα (Αξιακή)").Width = 110 * MainForm.X_Ratio

                    .Columns("Τύπος Παραστατικού").Width = 200 * MainForm.X_Ratio
                    .Columns("Αριθμός Παραστατικού").Width = 100 * MainForm.X_Ratio
                    .Columns("Πελάτης").Width = 180 * MainForm.X_Ratio
                    .Columns("Κατάστημα").Width = 130 * MainForm.X_Ratio
                    .Columns("Αποθήκη").Width = 170 * MainForm.X_Ratio
                    .Columns("Κωδικός Είδους").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδικός Εργοστασίου").Width = 90 * MainForm.X_Ratio
                    .Columns("Περιγραφή Είδους").Width = 200 * MainForm.X_Ratio
                    .Columns("Αιτιολογία").Width = 180 * MainForm.X_Ratio
                    .Columns("Κατασκευαστής").Width = 100 * MainForm.X_Ratio
                    .Columns("Ομάδα").Width = 100 * MainForm.X_Ratio
                    .Columns("Υποομάδα").Width = 100 * MainForm.X_Ratio

                    ' The item code is centred like the date, while other text cells keep the
                    ' default alignment.
                    .Columns("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center


                    'Grammh Athroismatos katw katw gia ekeinh tin ipe
                    .Columns("Ημερομηνία").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Ημερομηνία", "# {0} # "))
                    ' The 0,#.00 pattern groups thousands and keeps two decimals, so a total of
                    ' 1234.5 shows as 1,234.50 €, fewer decimals than the three used in the cells.
                    .Columns("Καθαρή Αξία").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", "{0:0,#.00} € "))
                    .Columns("Φ.Π.Α").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
                    .Columns("Τελική Αξία").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", "{0:0,#.00} € "))
                    ' The #.## part drops trailing zeros, so 12 shows as 12 Τεμ. and 12.5 as 12.5
                    ' Τεμ.
                    .Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
                    .Columns("Ποσότητα (Αξιακή)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", "{0:0,#.##} Τεμ. "))

                    ' Clearing first means the group summary list holds only the items added in
                    ' this branch.
                    .GroupSummary.Clear()
                    ' Passing the column as the third argument places each of these six items in
                    ' that column's group footer, not in the group row.
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Ημερομηνία", .Columns("Ημερομηνία"), "# {0} # "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", .Columns("Καθαρή Αξία"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", .Columns("Φ.Π.Α"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", .Columns("Τελική Αξία"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", .Columns("Ποσότητα (Τεμαχιακή)"), "{0:0,#.##} Τεμ. "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", .Columns("Ποσότητα (Αξιακή)"), "{0:0,#.##} Τεμ. "))

                    'Edw mesa kanw allagh sta athroismata
                    Dim Kathari_Axia_sum As New GridGroupSummaryItem() With
                    {
                        .FieldName = "Καθαρή Αξία",
                .DisplayFormat = " [Καθαρή Αξία = {0:0,#.00} € ] ",
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum
                    }
                    Dim FPA_sum As New GridGroupSummaryItem() With
                    {
                        .FieldName = "Φ.Π.Α",
                .DisplayFormat = " [Φ.Π.Α = {0:0,#.00} € ] ",
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum
                    }
                    Dim Teliki_Axia_sum As New GridGroupSummaryItem() With
                    {
                        .FieldName = "Τελική Αξία",
                    .DisplayFormat = " [Τελική Αξία = {0:0,#.00} € ] ",
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum
                    }

                    ' After this call the group summary holds nine items: six footer items and
                    ' three group-row items.
                    .GroupSummary.AddRange(New GridSummaryItem() {
                            Kathari_Axia_sum,
                    FPA_sum,
                    Teliki_Axia_sum
                    }
                                         )

                End If

            End With
        Catch ex As Exception
            ' The message shows a fixed label, then the exception message and, if there is one,
            ' the full inner exception text. The exception is not rethrown, so the form carries on
            ' with the view in whatever state it had reached.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Month)." + ControlChars.NewLine +
                            "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
