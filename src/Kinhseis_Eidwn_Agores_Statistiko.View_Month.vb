' Builds the month-analysis banded grid view, View_Mhnes, from scratch each time it is called. It
' clears the view, sets read-only display and layout options, and creates fixed date and totals
' columns under three colored bands. It then adds one currency column for each checked sub-group
' row in TMP_DataSet's "Ypoomades" table. Percent-based arrow icon rules go on the net value
' column and on each sub-group column, and the closing steps copy band header colors to column
' headers and add footer sums. Each column's FieldName must match a column name of the data later
' bound to Grid_List, or that column shows empty.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

#Region "7.  Αρχικοποίηση Όψεων"

    ''' <summary>
    ''' Needs TMP_DataSet.Tables("Ypoomades") to be loaded with the columns Check_State, Κωδικός and
    ''' Περιγραφή before it runs, because the third band's columns come from that table's rows.
    ''' Column widths depend on MainForm.X_Ratio being set.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Month()

        ' Any exception stops the build where it happened and only shows a message. Nothing
        ' already added is undone, so the view can be left with some bands or columns and without
        ' its format rules or summaries.
        Try

            With View_Mhnes
                .Name = "View_Mhnes"
                .ViewCaption = "Ανάλυση Μηνών"

                ' Clearing rules, columns and bands first lets a repeated call rebuild the view
                ' for a new sub-group selection instead of appending duplicate columns and icon
                ' rules to the old ones.
                .FormatRules.Clear()
                .Columns.Clear()
                .Bands.Clear()

                ' These flags make saved and restored layouts carry appearance, data settings and
                ' format rules as well as column positions, so the icon rules and header colors
                ' survive a layout round trip.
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
                ' Users may sort and reorder columns but not filter or group. Editing is off, and
                ' multi-selection works on cells, so blocks of values can be selected and copied;
                ' CopyColumnHeaders False leaves header text out of the copy.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

                ' No Name is set on these columns, so the later View_Mhnes.Columns("...") lookups
                ' find them by these exact FieldName strings, Greek letters and punctuation
                ' included. Renaming a field here means changing every matching string below.
                Dim View_Mhnes_Col_Etos As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Έτος", .Visible = True}

                Dim View_Mhnes_Col_Mhnas As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Μήνας", .Visible = True}

                ' >>> Σύνολα <<<

                Dim View_Mhnes_Col_Eispr_ANAK_EFK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Εισφ. Ανακ + ΕΦΚ", .Visible = True}
                ' The three tax and net amounts show three decimals with a euro suffix, for
                ' example 1234.5 as "1,234.500 €", with separators following the current culture.
                View_Mhnes_Col_Eispr_ANAK_EFK.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                View_Mhnes_Col_Eispr_ANAK_EFK.DisplayFormat.FormatString = "#,0.000 €"

                Dim View_Mhnes_Col_Katharh_Axia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Καθαρή Αξία", .Visible = True}
                View_Mhnes_Col_Katharh_Axia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                View_Mhnes_Col_Katharh_Axia.DisplayFormat.FormatString = "#,0.000 €"

                Dim View_Mhnes_Col_FPA As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Φ.Π.Α", .Visible = True}
                View_Mhnes_Col_FPA.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                View_Mhnes_Col_FPA.DisplayFormat.FormatString = "#,0.000 €"

                Dim View_Mhnes_Col_Telikh_Axia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Τελική Αξία", .Visible = True}
                View_Mhnes_Col_Telikh_Axia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' The final value shows two decimals, one fewer than the three amounts before it.
                View_Mhnes_Col_Telikh_Axia.DisplayFormat.FormatString = "#,0.00 €"

                Dim View_Mhnes_Col_Posothta_temaxiakh As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ποσότητα (Τεμαχιακή)", .Visible = True}
                View_Mhnes_Col_Posothta_temaxiakh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                View_Mhnes_Col_Posothta_temaxiakh.DisplayFormat.FormatString = "#,0.00"

                Dim View_Mhnes_Col_Posothta_axiakh As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ποσότητα (Αξιακή)", .Visible = True}
                View_Mhnes_Col_Posothta_axiakh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                View_Mhnes_Col_Posothta_axiakh.DisplayFormat.FormatString = "#,0.00"

                ' VisibleIndex fixes the band order from left to right: dates, then totals, then
                ' sub-groups.
                Dim GridBand_Imerominies As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Ημερομηνίες", .Name = "Ημερομηνίες", .VisibleIndex = 0}
                Dim GridBand_Synola As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 1}
                Dim GridBand_Ypooades As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Υποομάδες", .Name = "Υποομάδες", .VisibleIndex = 2}

                GridBand_Imerominies.ImageOptions.Image = My.Resources.monthview_16x16
                GridBand_Synola.ImageOptions.Image = My.Resources.accounting_16x16
                GridBand_Ypooades.ImageOptions.Image = My.Resources.group2_16x16

                ' The view is registered with Grid_List before bands and columns are attached. The
                ' code after this point fills the view through the View_Mhnes reference, not
                ' through the collection.
                Grid_List.ViewCollection.Add(View_Mhnes)

                ' >>> Προσθήκες Όψεων Ζωνών <<<
                View_Mhnes.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {GridBand_Imerominies, GridBand_Synola, GridBand_Ypooades})

                ' >>> Ορισμός Χρωμάτων Επικεφαλίδων <<<
                GridBand_Imerominies.AppearanceHeader.BackColor = Color.Aquamarine
                ' These band header colors are read back in the header loop further down and
                ' copied onto every column header in the same band.
                GridBand_Synola.AppearanceHeader.BackColor = Color.Yellow
                GridBand_Ypooades.AppearanceHeader.BackColor = Color.SkyBlue

                ' @@@ Zwnh 1. Hmerominies @@@
                GridBand_Imerominies.Columns.Add(View_Mhnes_Col_Etos)
                GridBand_Imerominies.Columns.Add(View_Mhnes_Col_Mhnas)

                View_Mhnes.Columns("Έτος").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                View_Mhnes.Columns("Μήνας").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Widths are base pixel values scaled by MainForm.X_Ratio. For example, a ratio of
                ' 1.5 makes these date columns 108 wide instead of 72.
                View_Mhnes.Columns("Έτος").Width = 72 * MainForm.X_Ratio
                View_Mhnes.Columns("Μήνας").Width = 72 * MainForm.X_Ratio
                ' @@@ Zwnh 1. Hmerominies @@@

                ' @@@ Zwnh 2. Synola @@@
                GridBand_Synola.Columns.Add(View_Mhnes_Col_Eispr_ANAK_EFK)
                GridBand_Synola.Columns.Add(View_Mhnes_Col_Katharh_Axia)
                GridBand_Synola.Columns.Add(View_Mhnes_Col_FPA)
                GridBand_Synola.Columns.Add(View_Mhnes_Col_Telikh_Axia)
                GridBand_Synola.Columns.Add(View_Mhnes_Col_Posothta_temaxiakh)
                GridBand_Synola.Columns.Add(View_Mhnes_Col_Posothta_axiakh)

                View_Mhnes.Columns("Εισφ. Ανακ + ΕΦΚ").Width = 110 * MainForm.X_Ratio
                View_Mhnes.Columns("Καθαρή Αξία").Width = 125 * MainForm.X_Ratio
                View_Mhnes.Columns("Φ.Π.Α").Width = 125 * MainForm.X_Ratio
                View_Mhnes.Columns("Τελική Αξία").Width = 125 * MainForm.X_Ratio
                View_Mhnes.Columns("Ποσότητα (Τεμαχιακή)").Width = 110 * MainForm.X_Ratio
                View_Mhnes.Columns("Ποσότητα (Αξιακή)").Width = 110 * MainForm.X_Ratio
                ' @@@ Zwnh 2. Synola @@@

                ' @@@ Zwnh 3. Ypooades @@@
                ' ### Ta Τμήματα Δυναμικά ### 
                For Each Row As DataRow In (TMP_DataSet.Tables("Ypoomades").Rows)

                    ' Only rows whose Check_State text is exactly "T" become columns. For each
                    ' one, the trimmed description is used as caption, name and FieldName, so the
                    ' bound data must contain a column with that exact trimmed text.
                    If Row("Check_State").ToString = "T" Then
                        Dim Tm_Kwdikos As String = Row.Item("Κωδικός").ToString
                        Dim Tm_Perigrafh As String = Row.Item("Περιγραφή").ToString.Trim

                        GridBand_Ypooades.Columns.Add(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.Caption = Tm_Perigrafh, .Name = Tm_Perigrafh, .FieldName = Tm_Perigrafh, .Visible = True})
                        ' The column just added is looked up again by its description string to
                        ' set a two-decimal currency format.
                        GridBand_Ypooades.Columns(Tm_Perigrafh).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        GridBand_Ypooades.Columns(Tm_Perigrafh).DisplayFormat.FormatString = "#,0.00 €"

                        ' With ValueType Percent, each threshold is a percentage of the range
                        ' between the column's lowest and highest values, and icons are matched in
                        ' list order. For example, with values from 0 to 200, a value of 120 sits
                        ' at 60% and gets the second arrow (50 or more). Zero and above catches
                        ' everything left.
                        Dim Tm_FormatConIco01 As New FormatConditionIconSetIcon() With {.Value = 75, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                        CType(Tm_FormatConIco01, FormatConditionIcon).PredefinedName = "Arrows4_1.png"

                        Dim Tm_FormatConIco02 As New FormatConditionIconSetIcon() With {.Value = 50, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                        CType(Tm_FormatConIco02, FormatConditionIcon).PredefinedName = "Arrows4_2.png"

                        Dim Tm_FormatConIco03 As New FormatConditionIconSetIcon() With {.Value = 25, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                        CType(Tm_FormatConIco03, FormatConditionIcon).PredefinedName = "Arrows4_3.png"

                        Dim Tm_FormatConIco04 As New FormatConditionIconSetIcon() With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                        CType(Tm_FormatConIco04, FormatConditionIcon).PredefinedName = "Arrows4_4.png"

                        ' New icon and rule objects are created on each pass, so every sub-group
                        ' column owns its own rule instance.
                        Dim Tm_FormatConRul As FormatConditionRuleIconSet = New FormatConditionRuleIconSet() With
                            {
                                .IconSet = New FormatConditionIconSet()
                            }
                        Tm_FormatConRul.AllowAnimation = DevExpress.Utils.DefaultBoolean.True

                        With Tm_FormatConRul.IconSet
                            .ValueType = FormatConditionValueType.Percent
                            .Icons.AddRange(New FormatConditionIconSetIcon() {Tm_FormatConIco01, Tm_FormatConIco02, Tm_FormatConIco03, Tm_FormatConIco04})
                        End With

                        ' The rule is tied to the column found by the description, so it colors
                        ' that sub-group's values only against its own minimum and maximum.
                        View_Mhnes.FormatRules.Add(New GridFormatRule() With {.Column = View_Mhnes.Columns(Tm_Perigrafh), .Rule = Tm_FormatConRul})
                    End If
                Next Row
                ' @@@ Zwnh 3. Ypooades @@@

                ' ======================== Μορφοποίηση Πεδίου Καθαρής Αξίας ======================================

                Dim FormatConIco01 As New FormatConditionIconSetIcon() With {.Value = 75, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                ' The net value column gets the same four-arrow, percent-based scheme as the
                ' sub-group columns, built as a separate set of objects.
                CType(FormatConIco01, FormatConditionIcon).PredefinedName = "Arrows4_1.png"

                Dim FormatConIco02 As New FormatConditionIconSetIcon() With {.Value = 50, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                CType(FormatConIco02, FormatConditionIcon).PredefinedName = "Arrows4_2.png"

                Dim FormatConIco03 As New FormatConditionIconSetIcon() With {.Value = 25, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                CType(FormatConIco03, FormatConditionIcon).PredefinedName = "Arrows4_3.png"

                Dim FormatConIco04 As New FormatConditionIconSetIcon() With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                CType(FormatConIco04, FormatConditionIcon).PredefinedName = "Arrows4_4.png"

                Dim FormatConRul As FormatConditionRuleIconSet = New FormatConditionRuleIconSet() With
                            {
                                .IconSet = New FormatConditionIconSet()
                            }
                FormatConRul.AllowAnimation = DevExpress.Utils.DefaultBoolean.True

                With FormatConRul.IconSet
                    .ValueType = FormatConditionValueType.Percent
                    .Icons.AddRange(New FormatConditionIconSetIcon() {FormatConIco01, FormatConIco02, FormatConIco03, FormatConIco04})
                End With

                ' Among the totals band, only the net value column gets an icon rule. The tax,
                ' VAT, final value and quantity columns stay plain.
                View_Mhnes.FormatRules.Add(New GridFormatRule() With {.Column = View_Mhnes_Col_Katharh_Axia, .Rule = FormatConRul})

                ' Διαμορφώση Επικεφαλίδων
                For Band_Counter As Integer = 0 To View_Mhnes.Bands.Count - 1
                    View_Mhnes.Bands(Band_Counter).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    View_Mhnes.Bands(Band_Counter).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                    For Col_Counter As Integer = 0 To View_Mhnes.Bands(Band_Counter).Columns.Count - 1
                        View_Mhnes.Bands(Band_Counter).Columns(Col_Counter).AppearanceHeader.BackColor = View_Mhnes.Bands(Band_Counter).AppearanceHeader.BackColor
                        View_Mhnes.Bands(Band_Counter).Columns(Col_Counter).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Next Col_Counter
                Next Band_Counter

                ' ======================== Συναρτήσεις Αθροίσματος Αξιών ======================================
                View_Mhnes.Columns("Μήνας").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Μήνας", "# {0} # "))
                ' The footer of the month column counts rows, so twelve months show "# 12 # ". The
                ' amount columns sum their values and show two decimals with grouping, for example
                ' 1234.5 as "1,234.50 €".
                View_Mhnes.Columns("Εισφ. Ανακ + ΕΦΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Εισφ. Ανακ + ΕΦΚ", "{0:0,#.00} € "))
                View_Mhnes.Columns("Καθαρή Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", "{0:0,#.00} € "))
                View_Mhnes.Columns("Φ.Π.Α").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
                View_Mhnes.Columns("Τελική Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", "{0:0,#.00} € "))
                ' Quantity sums drop trailing zero decimals and add a pieces suffix, so 10.5 shows
                ' as "10.5 Τεμ." and 10 as "10 Τεμ.".
                View_Mhnes.Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
                View_Mhnes.Columns("Ποσότητα (Αξιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", "{0:0,#.##} Τεμ. "))

                ' The sub-group columns get their width and sum footer here, after the band is
                ' complete. Col.Caption works as the summary field name because caption and
                ' FieldName were both set to the same trimmed description.
                For Each Col As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn In GridBand_Ypooades.Columns
                    Col.Width = 125 * MainForm.X_Ratio
                    Col.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, Col.Caption, "{0:0,#.00} € "))
                Next Col

            End With

        Catch ex As Exception
            ' The message names this routine and appends the inner exception's full text when
            ' there is one, so the failing step can be traced from the dialog.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Month)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " &
                                    If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Class
