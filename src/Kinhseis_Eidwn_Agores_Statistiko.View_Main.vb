' Builds the banded grid view that lists yearly purchase totals. It first empties the grid and its
' view, then sets layout, selection, menu and find options. Next it creates three bands: dates,
' totals and subgroups. Fixed columns go into the first two bands, and one currency column per
' checked row of the "Ypoomades" table goes into the third, each with a four-arrow icon-set rule.
' Header colours and footer summaries are applied last, so they also cover the subgroup columns.
' Widths scale by MainForm.X_Ratio, and the data source is left at Nothing, so data has to be
' bound after this runs.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds GV_List from scratch on every call. Any exception is reported in a message box
    ''' instead of being thrown to the caller.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' Unbinds the data and drops the views so that the configuration below starts from an
            ' empty grid.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            '***** Ορισμός View
            With GV_List
                .Name = "View_Main"
                .ViewCaption = "Λίστα Αποτελεσμάτων"
                ' Clearing rules, columns and bands stops a repeated call from adding a second
                ' copy of each column. The name lookups below rely on each field name existing
                ' once.
                .FormatRules.Clear()
                .Columns.Clear()
                .Bands.Clear()
                ' These flags make a saved or restored layout carry appearance, data settings and
                ' format rules, not only column positions.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = System.Drawing.Color.Blue
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Users can sort and group through column headers but cannot filter, and the group
                ' panel is hidden further down.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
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
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' The grid is display-only: cells never open editors even though EditorShowMode is
                ' set.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-level multi-selection lets users copy blocks of values. The clipboard
                ' option below leaves out the column headers.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            End With

            '***** Δημιουργία στηλών
            Dim GV_Column_Year = New BandedGridColumn() With {.FieldName = "Έτος", .Visible = True}
            ' Each FieldName must match a column name of the table bound later, because values are
            ' pulled by field name. The same strings are the keys for the GV_List.Columns(...)
            ' lookups below.
            Dim GV_Column_Ekf_Ana = New BandedGridColumn() With {.FieldName = "Εισφ. Ανακ + ΕΦΚ", .Visible = True}
            Dim GV_Column_No_Vat_Value = New BandedGridColumn() With {.FieldName = "Καθαρή Αξία", .Visible = True}
            Dim GV_Column_Vat = New BandedGridColumn() With {.FieldName = "Φ.Π.Α", .Visible = True}
            Dim GV_Column_Total_Value = New BandedGridColumn() With {.FieldName = "Τελική Αξία", .Visible = True}
            Dim GV_Column_Total_Qty = New BandedGridColumn() With {.FieldName = "Ποσότητα (Τεμαχιακή)", .Visible = True}
            Dim GV_Column_Total_Value_Qty = New BandedGridColumn() With {.FieldName = "Ποσότητα (Αξιακή)", .Visible = True}

            ' Amount columns show three decimals, for example 1234.5 appears as "1,234.500 €". The
            ' final value shows two decimals, and the quantity columns show two decimals without a
            ' currency sign.
            GV_Column_Ekf_Ana.DisplayFormat.FormatType = FormatType.Numeric
            GV_Column_Ekf_Ana.DisplayFormat.FormatString = "#,0.000 €"
            GV_Column_No_Vat_Value.DisplayFormat.FormatType = FormatType.Numeric
            GV_Column_No_Vat_Value.DisplayFormat.FormatString = "#,0.000 €"
            GV_Column_Vat.DisplayFormat.FormatType = FormatType.Numeric
            GV_Column_Vat.DisplayFormat.FormatString = "#,0.000 €"
            GV_Column_Total_Value.DisplayFormat.FormatType = FormatType.Numeric
            GV_Column_Total_Value.DisplayFormat.FormatString = "#,0.00 €"
            GV_Column_Total_Qty.DisplayFormat.FormatType = FormatType.Numeric
            GV_Column_Total_Qty.DisplayFormat.FormatString = "#,0.00"
            GV_Column_Total_Value_Qty.DisplayFormat.FormatType = FormatType.Numeric
            GV_Column_Total_Value_Qty.DisplayFormat.FormatString = "#,0.00"

            '***** Ορισμός UnBound Bands
            Dim GV_Band_Date = New GridBand() With {.Caption = "Ημερομηνίες", .Name = "Ημερομηνίες", .VisibleIndex = 0}
            ' VisibleIndex fixes the band order left to right: dates, then totals, then subgroups.
            Dim GV_Band_Summary = New GridBand() With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 1}
            Dim GV_Band_Dyn_Oper = New GridBand() With {.Caption = "Υποομάδες", .Name = "Υποομάδες", .VisibleIndex = 2}
            GV_Band_Date.ImageOptions.Image = My.Resources.monthview_16x16
            GV_Band_Summary.ImageOptions.Image = My.Resources.accounting_16x16
            GV_Band_Dyn_Oper.ImageOptions.Image = My.Resources.group2_16x16
            ' The bands are added to the view before any column is placed in them, so each column
            ' joins GV_List through its band.
            GV_List.Bands.AddRange({GV_Band_Date, GV_Band_Summary, GV_Band_Dyn_Oper})
            GV_Band_Date.AppearanceHeader.BackColor = System.Drawing.Color.Aquamarine
            GV_Band_Summary.AppearanceHeader.BackColor = System.Drawing.Color.Yellow
            GV_Band_Dyn_Oper.AppearanceHeader.BackColor = System.Drawing.Color.SkyBlue

            '***** Ορισμός Χρονικής Περιόδου
            GV_Band_Date.Columns.Add(GV_Column_Year)
            ' The lookup by "Έτος" only finds the column after it has been added to a band of
            ' GV_List on the line above.
            GV_List.Columns("Έτος").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            ' The base width is scaled by the screen ratio. With X_Ratio = 1.25 the product is
            ' 237.5, which CInt rounds to 238.
            GV_List.Columns("Έτος").Width = CInt(190 * MainForm.X_Ratio)

            '***** Ορισμός Σύνολων
            GV_Band_Summary.Columns.Add(GV_Column_Ekf_Ana)
            GV_Band_Summary.Columns.Add(GV_Column_No_Vat_Value)
            GV_Band_Summary.Columns.Add(GV_Column_Vat)
            GV_Band_Summary.Columns.Add(GV_Column_Total_Value)
            GV_Band_Summary.Columns.Add(GV_Column_Total_Qty)
            GV_Band_Summary.Columns.Add(GV_Column_Total_Value_Qty)

            ' The summary widths are scaled the same way, for example 125 * 1.25 = 156.25, which
            ' becomes 156.
            GV_List.Columns("Εισφ. Ανακ + ΕΦΚ").Width = CInt(110 * MainForm.X_Ratio)
            GV_List.Columns("Καθαρή Αξία").Width = CInt(125 * MainForm.X_Ratio)
            GV_List.Columns("Φ.Π.Α").Width = CInt(125 * MainForm.X_Ratio)
            GV_List.Columns("Τελική Αξία").Width = CInt(125 * MainForm.X_Ratio)
            GV_List.Columns("Ποσότητα (Τεμαχιακή)").Width = CInt(110 * MainForm.X_Ratio)
            GV_List.Columns("Ποσότητα (Αξιακή)").Width = CInt(110 * MainForm.X_Ratio)

            '***** Ορισμός Υποομάδων
            For Each Ypoomades_Row As DataRow In Me.TMP_DataSet.Tables("Ypoomades").Rows
                If Ypoomades_Row("Check_State").ToString = "T" Then
                    Dim Grouping_Title = Ypoomades_Row("Κωδικός").ToString
                    Dim Grouping_Title_Desc = Ypoomades_Row("Περιγραφή").ToString.Trim()
                    ' The trimmed description is used as caption, name and field name. The bound
                    ' table therefore needs a column with exactly that name, and the next lines
                    ' find the column by it.
                    Dim NewColumn_Ypoomada = New BandedGridColumn() With {.Caption = Grouping_Title_Desc, .Name = Grouping_Title_Desc, .FieldName = Grouping_Title_Desc, .Visible = True}
                    GV_Band_Dyn_Oper.Columns.Add(NewColumn_Ypoomada)
                    GV_Band_Dyn_Oper.Columns(Grouping_Title_Desc).DisplayFormat.FormatType = FormatType.Numeric
                    GV_Band_Dyn_Oper.Columns(Grouping_Title_Desc).DisplayFormat.FormatString = "#,0.00 €"
                    ' Icons are checked from the highest threshold down. Because ValueType is
                    ' Number, the thresholds are plain values, not percentages. A cell of 60 fails
                    ' ">= 75" and matches ">= 50", so it gets the second arrow. A negative value
                    ' meets none of the four conditions.
                    Dim X75_ConditionIcon As New FormatConditionIconSetIcon() With {.Value = 75D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    X75_ConditionIcon.PredefinedName = "Arrows4_1.png"
                    Dim X50_ConditionIcon As New FormatConditionIconSetIcon() With {.Value = 50D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    X50_ConditionIcon.PredefinedName = "Arrows4_2.png"
                    Dim X25_ConditionIcon As New FormatConditionIconSetIcon() With {.Value = 25D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    X25_ConditionIcon.PredefinedName = "Arrows4_3.png"
                    Dim X0_ConditionIcon As New FormatConditionIconSetIcon() With {.Value = 0D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    X0_ConditionIcon.PredefinedName = "Arrows4_4.png"
                    ' A separate rule and icon set are built for each subgroup column, and the
                    ' GridFormatRule ties that rule to that single column.
                    Dim ConditionIconSetRule = New FormatConditionRuleIconSet() With {.IconSet = New DevExpress.XtraEditors.FormatConditionIconSet()}
                    ConditionIconSetRule.AllowAnimation = DefaultBoolean.True
                    With ConditionIconSetRule.IconSet
                        .ValueType = DevExpress.XtraEditors.FormatConditionValueType.Number
                        .Icons.AddRange(New DevExpress.XtraEditors.FormatConditionIconSetIcon() {X75_ConditionIcon, X50_ConditionIcon, X25_ConditionIcon, X0_ConditionIcon})
                    End With
                    ' The rule is linked through GV_List.Columns(Grouping_Title_Desc). This works
                    ' only because the column was added to the band a few lines earlier.
                    GV_List.FormatRules.Add(New GridFormatRule() With {.Column = GV_List.Columns(Grouping_Title_Desc), .Rule = ConditionIconSetRule})
                End If
            Next


            ' The same four thresholds are applied to the net value column, using its own rule
            ' objects.
            Dim X75_ConditionIcon_Summary As New FormatConditionIconSetIcon() With {.Value = 75D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
            X75_ConditionIcon_Summary.PredefinedName = "Arrows4_1.png"
            Dim X50_ConditionIcon_Summary As New FormatConditionIconSetIcon() With {.Value = 50D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
            X50_ConditionIcon_Summary.PredefinedName = "Arrows4_2.png"
            Dim X25_ConditionIcon_Summary As New FormatConditionIconSetIcon() With {.Value = 25D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
            X25_ConditionIcon_Summary.PredefinedName = "Arrows4_3.png"
            Dim X0_ConditionIcon_Summary As New FormatConditionIconSetIcon() With {.Value = 0D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
            X0_ConditionIcon_Summary.PredefinedName = "Arrows4_4.png"
            Dim ConditionIconSetRule_Summary = New FormatConditionRuleIconSet() With {.IconSet = New DevExpress.XtraEditors.FormatConditionIconSet()}
            ConditionIconSetRule_Summary.AllowAnimation = DefaultBoolean.True
            With ConditionIconSetRule_Summary.IconSet
                .ValueType = DevExpress.XtraEditors.FormatConditionValueType.Number
                .Icons.AddRange(New DevExpress.XtraEditors.FormatConditionIconSetIcon() {X75_ConditionIcon_Summary, X50_ConditionIcon_Summary, X25_ConditionIcon_Summary, X0_ConditionIcon_Summary})
            End With
            ' Only "Καθαρή Αξία" gets icons among the totals; the other summary columns have no
            ' format rule.
            GV_List.FormatRules.Add(New GridFormatRule() With {.Column = GV_Column_No_Vat_Value, .Rule = ConditionIconSetRule_Summary})
            ' This loop runs after all columns exist, so every header, including the subgroup
            ' headers, takes its band's colour (aquamarine, yellow or sky blue), and every header
            ' is centred.
            For X = 0 To GV_List.Bands.Count - 1
                GV_List.Bands(X).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                GV_List.Bands(X).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                For Y = 0 To GV_List.Bands(X).Columns.Count - 1
                    GV_List.Bands(X).Columns(Y).AppearanceHeader.BackColor = GV_List.Bands(X).AppearanceHeader.BackColor
                    GV_List.Bands(X).Columns(Y).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                Next
            Next
            ' The year footer counts rows rather than summing them, so it shows how many years are
            ' listed.
            GV_List.Columns("Έτος").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Έτος", "# {0} # "))
            ' The amount footers sum each column. The "0,#.00" pattern groups thousands and keeps
            ' two decimals, so 1234.5 shows as "1,234.50 € ".
            GV_List.Columns("Εισφ. Ανακ + ΕΦΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Εισφ. Ανακ + ΕΦΚ", "{0:0,#.00} € "))
            GV_List.Columns("Καθαρή Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", "{0:0,#.00} € "))
            GV_List.Columns("Φ.Π.Α").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
            GV_List.Columns("Τελική Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", "{0:0,#.00} € "))
            ' The "#.##" part drops trailing zeros in the quantity totals: 12.50 shows as "12.5
            ' Τεμ. " and 12 shows as "12 Τεμ. ".
            GV_List.Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
            GV_List.Columns("Ποσότητα (Αξιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", "{0:0,#.##} Τεμ. "))
            ' Each subgroup column gets a fixed scaled width and a euro sum in the footer. The
            ' summary's field name is the Caption, which equals the FieldName set when the column
            ' was created.
            For Each Column As BandedGridColumn In GV_Band_Dyn_Oper.Columns
                Column.Width = CInt(125 * MainForm.X_Ratio)
                Column.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, Column.Caption, "{0:0,#.00} € "))
            Next
        Catch EX As Exception
            ' The message includes the inner exception in full when there is one. Exit Sub leaves
            ' the grid in whatever state it had reached, so some bands or rules may be missing.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbCrLf & "Σφάλμα: " & EX.Message & " " & If(EX.InnerException IsNot Nothing, EX.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

End Class
