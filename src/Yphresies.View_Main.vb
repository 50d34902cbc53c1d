' Builds the services form's main banded list view from scratch. It unbinds the grid, empties and
' re-registers the view, and sets fixed behaviour options. It then creates four bands whose
' columns bind by field name to service, store-item, fractional-sale, financial and record-audit
' fields. If a layout was saved under this form's name and the view's name, it is restored; only
' when none exists are the default colours, widths, alignments, profit-ratio icon set and footer
' summaries applied. Either way, the Finally block hands the view to
' Fr_Remove_Extra_Financial_Columns last, and any error is shown in a message box rather than
' rethrown.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    '######################################################################################################################
    '######################################################################################################################
    '######################################################################################################################
    '################################################## GRID OPTIONS ######################################################
    '######################################################################################################################
    '######################################################################################################################
    '######################################################################################################################
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' Unbinding first means the columns can be rebuilt without a live data source. The
            ' method never rebinds, so the grid stays empty until a data source is assigned again
            ' after the view is built.
            Grid_List.DataSource = Nothing
            ' Emptying the view collection and re-adding GV_List further down lets the method run
            ' more than once without registering the same view twice.
            Grid_List.ViewCollection.Clear()
            With GV_List
                ' This name is half of the key passed to Load_Grid_Layout below, together with the
                ' form's name, so renaming the view would stop any earlier saved layout from being
                ' found.
                .Name = "View_Main"
                ' Columns and bands are cleared before being recreated, so a repeated call starts
                ' from an empty view instead of duplicating every column.
                .Columns.Clear()
                .Bands.Clear()

                ' These flags decide which settings a saved layout writes and reads back. Because
                ' they are set before RestoreLayoutFromStream runs, a restored layout brings back
                ' appearance, format rules and data settings, not just column positions.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                ' Always drawing editor buttons makes the image check box editor visible in every
                ' row, not only in the focused cell.
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer must be shown for the column summaries added in the default-layout
                ' branch to appear.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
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
                .OptionsFind.Behavior = FindPanelBehavior.Search
                ' The view is neither editable nor read-write, so these editor settings only
                ' affect how cells look and respond to clicks, not whether values can change.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell selection with multi-select lets a user mark a rectangular block of cells,
                ' for example to copy it; headers are left out of what is copied.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Each band groups related columns under one captioned, iconed header. The Name is
                ' set to the caption text, and the band order comes from VisibleIndex 1 to 4.
                Dim Main_Band_1 As New GridBand
                Main_Band_1.Caption = "Στοιχεία Υπηρεσίας"
                Main_Band_1.Name = "Στοιχεία Υπηρεσίας"
                Main_Band_1.ImageOptions.Image = My.Resources.differentoddevenpages_16x16
                Main_Band_1.VisibleIndex = 1

                'Κωδ.
                Dim Col_Kodikos As New BandedGridColumn
                ' Each FieldName must match a column name of the bound data exactly, including
                ' accents and punctuation such as the trailing period. The lookups further down
                ' also find columns by this same string.
                Col_Kodikos.FieldName = "Κωδ."
                Col_Kodikos.Visible = True

                'Ενεργή
                Dim Col_Energopoihmeni As New BandedGridColumn
                Col_Energopoihmeni.FieldName = "Ενεργή"
                ' The same repository editor is shared by every yes/no column here, so changing
                ' its settings changes how all of them are drawn.
                Col_Energopoihmeni.ColumnEdit = Col_Grid_Image_Checkbox
                Col_Energopoihmeni.Visible = True

                'Περιγραφή Υπηρεσίας
                Dim Col_Perigrafi_Yphresias As New BandedGridColumn
                Col_Perigrafi_Yphresias.FieldName = "Περιγραφή Υπηρεσίας"
                Col_Perigrafi_Yphresias.Visible = True

                'ΜΚ Είδους Αποθήκης
                Dim Col_ID_Eidous As New BandedGridColumn
                Col_ID_Eidous.FieldName = "ΜΚ Είδους Αποθήκης"
                ' Hidden columns still belong to the view, so a restored layout can make them
                ' visible again.
                Col_ID_Eidous.Visible = False

                'Κωδ. Είδους Αποθήκης
                Dim Col_Kodikos_Eidous As New BandedGridColumn
                Col_Kodikos_Eidous.FieldName = "Κωδ. Είδους Αποθήκης"
                Col_Kodikos_Eidous.Visible = False

                'Περιγραφή Είδους Αποθήκης
                Dim Col_Perigrafi_Eidous As New BandedGridColumn
                Col_Perigrafi_Eidous.FieldName = "Περιγραφή Είδους Αποθήκης"
                Col_Perigrafi_Eidous.Visible = True

                'Ενεργό Είδος Αποθήκης
                Dim Col_Energopoihmeni_Eidous As New BandedGridColumn
                Col_Energopoihmeni_Eidous.FieldName = "Ενεργό Είδος Αποθήκης"
                Col_Energopoihmeni_Eidous.ColumnEdit = Col_Grid_Image_Checkbox
                Col_Energopoihmeni_Eidous.Visible = True

                'Τιμή Αγοράς Είδους Αποθήκης
                Dim Col_Timi_Agoras_Eidous As New BandedGridColumn
                Col_Timi_Agoras_Eidous.FieldName = "Τιμή Αγοράς Είδους Αποθήκης"
                Col_Timi_Agoras_Eidous.Visible = True
                Col_Timi_Agoras_Eidous.DisplayFormat.FormatType = FormatType.Numeric
                ' With this format, a value of 1234.5 displays as "1,234.50 €". The group and
                ' decimal separators follow the current culture.
                Col_Timi_Agoras_Eidous.DisplayFormat.FormatString = "#,0.00 €"

                'Τιμή Πώλησης Είδους Αποθήκης
                Dim Col_Timi_Polisis_Eidous As New BandedGridColumn
                Col_Timi_Polisis_Eidous.FieldName = "Τιμή Πώλησης Είδους Αποθήκης"
                Col_Timi_Polisis_Eidous.Visible = True
                Col_Timi_Polisis_Eidous.DisplayFormat.FormatType = FormatType.Numeric
                Col_Timi_Polisis_Eidous.DisplayFormat.FormatString = "#,0.00 €"

                'Περιοδικότητα Ανανέωσης
                Dim Col_Periodikotita_Ananeosis As New BandedGridColumn
                ' Without a DisplayFormat, this value is shown exactly as the data source supplies
                ' it.
                Col_Periodikotita_Ananeosis.FieldName = "Περιοδικότητα Ανανέωσης"
                Col_Periodikotita_Ananeosis.Visible = True

                'Band 2 - Πώληση με Κατακερματισμό
                Dim Main_Band_2 As New GridBand
                Main_Band_2.Caption = "Στοιχεία Ειδών (Πώληση με Κατακερματισμό)"
                Main_Band_2.Name = "Στοιχεία Ειδών (Πώληση με Κατακερματισμό)"
                Main_Band_2.ImageOptions.Image = My.Resources.managerelations_16x16
                Main_Band_2.VisibleIndex = 2

                'Πώληση με Κατακερματισμό
                Dim Col_Polisi_me_Katakermatismo As New BandedGridColumn
                Col_Polisi_me_Katakermatismo.FieldName = "Πώληση με Κατακερματισμό"
                Col_Polisi_me_Katakermatismo.ColumnEdit = Col_Grid_Image_Checkbox
                Col_Polisi_me_Katakermatismo.Visible = True

                'Κωδ. Υπηρεσίας Κατακερματισμού
                Dim Col_Main_Code_Katakermatismos As New BandedGridColumn
                Col_Main_Code_Katakermatismos.FieldName = "Κωδ. Υπηρεσίας Κατακερματισμού"
                ' Like the other columns in this band, it only displays data. Whether a service is
                ' sold fractionally comes from the bound row, not from this view.
                Col_Main_Code_Katakermatismos.Visible = True

                'Περιγραφή Υπηρεσίας Κατακερματισμού
                Dim Col_Perigrafi_Katakeramismos As New BandedGridColumn
                Col_Perigrafi_Katakeramismos.FieldName = "Περιγραφή Υπηρεσίας Κατακερματισμού"
                Col_Perigrafi_Katakeramismos.Visible = True

                'Band 3 - Στοιχεία Οικονομικά
                Dim Main_Band_3 As New GridBand
                Main_Band_3.Caption = "Στοιχεία Οικονομικά"
                Main_Band_3.Name = "Στοιχεία Οικονομικά"
                Main_Band_3.ImageOptions.Image = My.Resources.currency_16x16
                Main_Band_3.VisibleIndex = 3

                'Ενεργές Συνδρομές
                Dim Col_Energes_Syndromes As New BandedGridColumn
                Col_Energes_Syndromes.FieldName = "Ενεργές Συνδρομές"
                Col_Energes_Syndromes.Visible = True

                'Ανενεργές Συνδρομές
                Dim Col_Anenergies_Syndromes As New BandedGridColumn
                Col_Anenergies_Syndromes.FieldName = "Ανενεργές Συνδρομές"
                Col_Anenergies_Syndromes.Visible = True

                'Αγορές
                Dim Col_Agores As New BandedGridColumn
                Col_Agores.FieldName = "Αγορές"
                Col_Agores.Visible = True
                Col_Agores.DisplayFormat.FormatType = FormatType.Numeric
                Col_Agores.DisplayFormat.FormatString = "#,0.00 €"

                'Πωλήσεις
                Dim Col_Polhseis As New BandedGridColumn
                Col_Polhseis.FieldName = "Πωλήσεις"
                Col_Polhseis.Visible = True
                Col_Polhseis.DisplayFormat.FormatType = FormatType.Numeric
                Col_Polhseis.DisplayFormat.FormatString = "#,0.00 €"

                'Κέρδος
                Dim Col_Kerdos As New BandedGridColumn
                Col_Kerdos.FieldName = "Κέρδος"
                Col_Kerdos.Visible = True
                Col_Kerdos.DisplayFormat.FormatType = FormatType.Numeric
                Col_Kerdos.DisplayFormat.FormatString = "#,0.00 €"

                'Ποσοστό Κέρδους
                Dim Col_Posostiaio_Kerdos As New BandedGridColumn
                Col_Posostiaio_Kerdos.FieldName = "Ποσοστό Κέρδους"
                Col_Posostiaio_Kerdos.Visible = True
                Col_Posostiaio_Kerdos.DisplayFormat.FormatType = FormatType.Numeric
                ' "p2" multiplies by 100, so a stored fraction of 0.1234 displays as "12.34 %".
                ' The icon thresholds below are therefore written as fractions too.
                Col_Posostiaio_Kerdos.DisplayFormat.FormatString = "p2"

                'Band 4 Record Info
                Dim Main_Band_4 As New GridBand
                Main_Band_4.Caption = "Στοιχεία Εγγραφής Είδους"
                Main_Band_4.Name = "Στοιχεία Εγγραφής Είδους"
                Main_Band_4.ImageOptions.Image = My.Resources.Record_Info_16x16
                Main_Band_4.VisibleIndex = 4
                ' The audit band is hidden by default, but its columns are still created. A saved
                ' layout or the user can therefore reveal the band with its columns already in
                ' place.
                Main_Band_4.Visible = False

                'Ημ. Καταχώρησης
                Dim Col_Imerominia_Eggrafis As New BandedGridColumn
                Col_Imerominia_Eggrafis.FieldName = "Ημ. Καταχώρησης"
                Col_Imerominia_Eggrafis.DisplayFormat.FormatType = FormatType.DateTime
                ' A timestamp displays with a 24-hour clock, for example "05/03/2021 14:07:09".
                Col_Imerominia_Eggrafis.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_Imerominia_Eggrafis.Visible = True

                'Χρήστης Καταχώρησης
                Dim Col_Xristis_Eggrafis As New BandedGridColumn
                Col_Xristis_Eggrafis.FieldName = "Χρήστης Καταχώρησης"
                Col_Xristis_Eggrafis.Visible = True

                'Ημ. Τελευταίας Τροποποίησης 
                Dim Col_Imerominia_Teleytaias_Tropopoihshs As New BandedGridColumn
                Col_Imerominia_Teleytaias_Tropopoihshs.FieldName = "Ημ. Τελευταίας Τροποποίησης"
                Col_Imerominia_Teleytaias_Tropopoihshs.DisplayFormat.FormatType = FormatType.DateTime
                Col_Imerominia_Teleytaias_Tropopoihshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_Imerominia_Teleytaias_Tropopoihshs.Visible = True

                'Χρήστης Τελευταίας Τροποποίησης
                Dim Col_Xristis_Teleytaias_Tropopoihshs As New BandedGridColumn
                Col_Xristis_Teleytaias_Tropopoihshs.FieldName = "Χρήστης Τελευταίας Τροποποίησης"
                Col_Xristis_Teleytaias_Tropopoihshs.Visible = True

                'Προσθήκη των Bands στο GridView
                Grid_List.ViewCollection.Add(GV_List)
                ' Bands have to belong to the view before columns are put into them. This lets the
                ' columns join the view's column collection, which the later Columns(...) lookups
                ' search.
                GV_List.Bands.AddRange(New GridBand() {Main_Band_1, Main_Band_2, Main_Band_3, Main_Band_4})

                ' The order of these Add calls sets the left-to-right order of the columns inside
                ' each band until a saved layout overrides it.
                Main_Band_1.Columns.Add(Col_Kodikos)
                Main_Band_1.Columns.Add(Col_Energopoihmeni)
                Main_Band_1.Columns.Add(Col_Perigrafi_Yphresias)
                Main_Band_1.Columns.Add(Col_ID_Eidous)
                Main_Band_1.Columns.Add(Col_Kodikos_Eidous)
                Main_Band_1.Columns.Add(Col_Perigrafi_Eidous)
                Main_Band_1.Columns.Add(Col_Energopoihmeni_Eidous)
                Main_Band_1.Columns.Add(Col_Timi_Agoras_Eidous)
                Main_Band_1.Columns.Add(Col_Timi_Polisis_Eidous)
                Main_Band_1.Columns.Add(Col_Periodikotita_Ananeosis)
                Main_Band_2.Columns.Add(Col_Polisi_me_Katakermatismo)
                Main_Band_2.Columns.Add(Col_Main_Code_Katakermatismos)
                Main_Band_2.Columns.Add(Col_Perigrafi_Katakeramismos)
                Main_Band_3.Columns.Add(Col_Energes_Syndromes)
                Main_Band_3.Columns.Add(Col_Anenergies_Syndromes)
                Main_Band_3.Columns.Add(Col_Agores)
                Main_Band_3.Columns.Add(Col_Polhseis)
                Main_Band_3.Columns.Add(Col_Kerdos)
                Main_Band_3.Columns.Add(Col_Posostiaio_Kerdos)
                Main_Band_4.Columns.Add(Col_Imerominia_Eggrafis)
                Main_Band_4.Columns.Add(Col_Xristis_Eggrafis)
                Main_Band_4.Columns.Add(Col_Imerominia_Teleytaias_Tropopoihshs)
                Main_Band_4.Columns.Add(Col_Xristis_Teleytaias_Tropopoihshs)

                'Load Grid Layout
                Dim Stream_Bytes As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)
                If Stream_Bytes IsNot Nothing Then
                    ' The stream wraps the stored bytes so the view can read them as a serialized
                    ' layout.
                    Dim fs As New IO.MemoryStream(Stream_Bytes)
                    ' Restoring matches saved settings to the columns and bands created above by
                    ' name. It must therefore run after they exist, and it replaces the defaults
                    ' below, which are skipped on this path.
                    GV_List.RestoreLayoutFromStream(fs)
                Else
                    'Grid Options & Properties
                    Main_Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                    ' Each band gets its own header colour here, and the loop below copies that
                    ' colour to the band's column headers.
                    Main_Band_2.AppearanceHeader.BackColor = Color.Bisque
                    Main_Band_3.AppearanceHeader.BackColor = Color.LightYellow
                    Main_Band_4.AppearanceHeader.BackColor = Color.SkyBlue

                    ' For every band, the header is centred and bolded, and each of its columns
                    ' gets the same header colour and centred text. This keeps a column visually
                    ' tied to its band.
                    For i As Integer = 0 To GV_List.Bands.Count - 1
                        GV_List.Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        GV_List.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For j As Integer = 0 To GV_List.Bands(i).Columns.Count - 1
                            ' This reads the band colour assigned just above, so the colour lines
                            ' must stay before the loop.
                            GV_List.Bands(i).Columns(j).AppearanceHeader.BackColor = GV_List.Bands(i).AppearanceHeader.BackColor
                            GV_List.Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    ' Icons are listed from the highest threshold down, each meaning "greater or
                    ' equal", and are fractions like the stored values, so 0.80 (80 %) gets the first
                    ' arrow, 0.60 the second, 0.30 the third and 0.10 the last.
                    Dim C_IS_4 = New FormatConditionIconSetIcon() With
                            {
                                .Value = 0.75D,
                                .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
                            }
                    ' PredefinedName selects one of the library's built-in icon images; the four
                    ' images from the same arrow set are used in descending order.
                    C_IS_4.PredefinedName = "Arrows4_1.png"

                    Dim C_IS_3 = New FormatConditionIconSetIcon() With
                            {
                                .Value = 0.5D,
                                .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
                            }
                    C_IS_3.PredefinedName = "Arrows4_2.png"

                    Dim C_IS_2 = New FormatConditionIconSetIcon() With
                            {
                                .Value = 0.25D,
                                .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
                            }
                    C_IS_2.PredefinedName = "Arrows4_3.png"

                    Dim C_IS_1 = New FormatConditionIconSetIcon() With
                            {
                                .Value = 0,
                                .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
                            }
                    C_IS_1.PredefinedName = "Arrows4_4.png"

                    ' An icon-set rule picks one icon per cell by comparing the cell value against
                    ' the icons' thresholds.
                    Dim Rule4 = New FormatConditionRuleIconSet() With
                            {
                                .IconSet = New FormatConditionIconSet()
                            }

                    With Rule4
                        ' Animation lets the icon change smoothly when the cell value changes.
                        .AllowAnimation = DevExpress.Utils.DefaultBoolean.True
                        With .IconSet
                            ' Number makes the thresholds absolute values compared with the cell
                            ' value, rather than percentages of the column's range. That is why
                            ' they are written as fractions matching the stored profit ratio.
                            .ValueType = FormatConditionValueType.Number
                            .Icons.AddRange(
                        {C_IS_4, C_IS_3, C_IS_2, C_IS_1 _
                            })
                        End With

                    End With

                    'Adding the rule to the format conditions collection. 
                    GV_List.FormatRules.Add(New GridFormatRule() With
                        {
                        .Column = GV_List.Columns("Ποσοστό Κέρδους"),
                         .Rule = Rule4
                        })

                    'Grid Column Width
                    GV_List.Columns("Κωδ.").Width = CInt(80 * MainForm.X_Ratio)
                    ' Widths scale with MainForm.X_Ratio and are rounded by CInt, which rounds
                    ' halves to even. For example, with a ratio of 1.25, 80 becomes 100 and 50
                    ' becomes 62.5, which rounds to 62.
                    GV_List.Columns("Ενεργή").Width = CInt(50 * MainForm.X_Ratio)
                    GV_List.Columns("Περιγραφή Υπηρεσίας").Width = CInt(320 * MainForm.X_Ratio)
                    GV_List.Columns("ΜΚ Είδους Αποθήκης").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns("Κωδ. Είδους Αποθήκης").Width = CInt(90 * MainForm.X_Ratio)
                    GV_List.Columns("Περιγραφή Είδους Αποθήκης").Width = CInt(320 * MainForm.X_Ratio)
                    GV_List.Columns("Ενεργό Είδος Αποθήκης").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns("Τιμή Αγοράς Είδους Αποθήκης").Width = CInt(100 * MainForm.X_Ratio)
                    GV_List.Columns("Τιμή Πώλησης Είδους Αποθήκης").Width = CInt(100 * MainForm.X_Ratio)
                    GV_List.Columns("Περιοδικότητα Ανανέωσης").Width = CInt(90 * MainForm.X_Ratio)

                    ' Short codes and the renewal period are centred, while the long descriptions
                    ' keep the default alignment.
                    GV_List.Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns("ΜΚ Είδους Αποθήκης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns("Κωδ. Είδους Αποθήκης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns("Περιοδικότητα Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' The fractional-sale band uses the same scaled widths, with the description
                    ' column wider than the code and flag columns.
                    GV_List.Columns("Πώληση με Κατακερματισμό").Width = CInt(100 * MainForm.X_Ratio)
                    GV_List.Columns("Κωδ. Υπηρεσίας Κατακερματισμού").Width = CInt(100 * MainForm.X_Ratio)
                    GV_List.Columns("Περιγραφή Υπηρεσίας Κατακερματισμού").Width = CInt(140 * MainForm.X_Ratio)

                    GV_List.Columns("Κωδ. Υπηρεσίας Κατακερματισμού").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' The financial columns are sized to fit amounts formatted with thousands
                    ' separators and two decimals.
                    GV_List.Columns("Ενεργές Συνδρομές").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns("Ανενεργές Συνδρομές").Width = CInt(80 * MainForm.X_Ratio)
                    GV_List.Columns("Αγορές").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns("Πωλήσεις").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns("Κέρδος").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns("Ποσοστό Κέρδους").Width = CInt(80 * MainForm.X_Ratio)

                    ' Timestamp columns are 120 scaled units wide to fit the full date-and-time
                    ' format set above.
                    GV_List.Columns("Ημ. Καταχώρησης").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                    GV_List.Columns("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * MainForm.X_Ratio)
                    GV_List.Columns("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)

                    ' Dates are centred like the code columns. The footer summaries added after
                    ' these lines count rows, sum the subscription and money columns, and use
                    ' custom totals for the fractional-sale code and the profit ratio.
                    GV_List.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    'Custom Group Summary Texts
                    'Αριθμός Εγγραφών
                    GV_List.Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    'Κωδ. Υπηρεσίας Κατακερματισμού Custom
                    GV_List.Columns("Κωδ. Υπηρεσίας Κατακερματισμού").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Κωδ. Υπηρεσίας Κατακερματισμού", "# {0} # "))
                    'Ενεργές Συνδρομές Sum
                    GV_List.Columns("Ενεργές Συνδρομές").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ενεργές Συνδρομές", "# {0} # "))
                    'Ανενεργές Συνδρομές Sum
                    GV_List.Columns("Ανενεργές Συνδρομές").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ανενεργές Συνδρομές", "# {0} # "))
                    'Αγορές Sum
                    GV_List.Columns("Αγορές").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αγορές", "{0:0,#.00} € "))
                    'Πωλήσεις Sum
                    GV_List.Columns("Πωλήσεις").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πωλήσεις", "{0:0,#.00} € "))
                    'Κέρδος Sum
                    GV_List.Columns("Κέρδος").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κέρδος", "{0:0,#.00} € "))
                    'Ποσοστό Κέρδους Custom
                    GV_List.Columns("Ποσοστό Κέρδους").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Ποσοστό Κέρδους", "{0:0,#.00} % "))

                End If

            End With
        Catch ex As Exception
            ' The message adds the inner exception's full text when one exists. Because nothing is
            ' rethrown, the caller carries on with whatever part of the view was built before the
            ' error.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." &
 vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs after the layout is restored or the defaults are applied, so a saved
            ' layout can never bring the financial columns back. It runs in Finally, so an
            ' exception earlier in the method does not skip it.
            Fr_Remove_Extra_Financial_Columns(GV_List)
        End Try

    End Sub

End Class
