' Builds the banded, read-only results grid of the form from scratch: it clears whatever the grid
' held, sets the view options, then creates a fixed year band, a fixed totals band and one column
' per checked subgroup row of the Ypoomades table. The subgroup columns and the net-value column
' each get a four-step arrow icon rule and a footer sum, and every band header's colour is copied
' onto its columns. Band creation must come before the column lookups by field name, and the
' subgroup loop must run before the footer loop that sizes and sums the subgroup band. Any
' exception is caught and shown in a message box, leaving the grid with only the parts built so
' far.
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Αρχικοποιήσεις Προγράμματος & Φορμών"

    Private Sub Fr_Arxikopoihsh_View_Main()

        Try
            ' Detaching the data and clearing format rules, columns and bands lets the method run
            ' again without stacking a second set of columns, bands or icon rules on top of the
            ' previous ones.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            With GV_List
                .Name = "View_Main"
                .ViewCaption = "Λίστα Αποτελεσμάτων"
                .FormatRules.Clear()
                .Columns.Clear()
                .Bands.Clear()

                ' Layout saving and restoring then includes column appearance, visual options,
                ' data settings and format rules, so a restored layout brings back the icon rules
                ' as well.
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
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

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
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' With both Editable False and ReadOnly True the cells can't be edited, while
                ' multi-select with CellSelect still lets the user mark a block of cells to copy;
                ' headers are left out of the copied text.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
            End With

            ' Each field name must match a column name in the data bound to the grid, and the same
            ' strings are used below as keys for GV_List.Columns lookups.
            Dim Year_Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Έτος", .Visible = True}
            Dim A_Ekptwshs_Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Εισφ. Ανακ + ΕΦΚ", .Visible = True}
            Dim K_Axia1_Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Καθαρή Αξία", .Visible = True}
            Dim Fpa_Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Φ.Π.Α", .Visible = True}
            Dim T_Aksia_Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Τελική Αξία", .Visible = True}
            Dim Qnt_Col_1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ποσότητα (Τεμαχιακή)", .Visible = True}
            Dim Qnt_Col_2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ποσότητα (Αξιακή)", .Visible = True}

            A_Ekptwshs_Col.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' Money columns show three decimals in the cells, e.g. 1234.5678 appears as 1,234.568
            ' €, while the final value keeps two decimals, as 1,234.57 €; separators follow the
            ' current culture.
            A_Ekptwshs_Col.DisplayFormat.FormatString = "#,0.000 €"
            K_Axia1_Col.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            K_Axia1_Col.DisplayFormat.FormatString = "#,0.000 €"
            Fpa_Col.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Fpa_Col.DisplayFormat.FormatString = "#,0.000 €"
            T_Aksia_Col.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            T_Aksia_Col.DisplayFormat.FormatString = "#,0.00 €"
            Qnt_Col_1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Qnt_Col_1.DisplayFormat.FormatString = "#,0.00"
            Qnt_Col_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Qnt_Col_2.DisplayFormat.FormatString = "#,0.00"

            Dim Band_Dates = New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Ημερομηνίες", .Name = "Ημερομηνίες", .VisibleIndex = 0}
            Dim Band_Totals = New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 1}
            Dim Band_GroupsSums = New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Υποομάδες", .Name = "Υποομάδες", .VisibleIndex = 2}

            Band_Dates.ImageOptions.Image = My.Resources.monthview_16x16
            Band_Totals.ImageOptions.Image = My.Resources.accounting_16x16
            Band_GroupsSums.ImageOptions.Image = My.Resources.group2_16x16

            ' Bands are attached to the view before any column is added to them, so the
            ' GV_List.Columns(...) lookups below can find each column once its band takes it.
            GV_List.Bands.AddRange({Band_Dates, Band_Totals, Band_GroupsSums})

            Band_Dates.AppearanceHeader.BackColor = Color.Aquamarine
            Band_Totals.AppearanceHeader.BackColor = Color.Yellow
            Band_GroupsSums.AppearanceHeader.BackColor = Color.SkyBlue

            Band_Dates.Columns.Add(Year_Col)
            GV_List.Columns("Έτος").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            ' Widths are scaled by MainForm.X_Ratio and rounded to a whole pixel count, e.g. a
            ' ratio of 1.25 turns 125 into 156.
            GV_List.Columns("Έτος").Width = 190 * MainForm.X_Ratio

            Band_Totals.Columns.Add(A_Ekptwshs_Col)
            Band_Totals.Columns.Add(K_Axia1_Col)
            Band_Totals.Columns.Add(Fpa_Col)
            Band_Totals.Columns.Add(T_Aksia_Col)
            Band_Totals.Columns.Add(Qnt_Col_1)
            Band_Totals.Columns.Add(Qnt_Col_2)
            GV_List.Columns("Εισφ. Ανακ + ΕΦΚ").Width = 110 * MainForm.X_Ratio
            GV_List.Columns("Καθαρή Αξία").Width = 125 * MainForm.X_Ratio
            GV_List.Columns("Φ.Π.Α").Width = 125 * MainForm.X_Ratio
            GV_List.Columns("Τελική Αξία").Width = 125 * MainForm.X_Ratio
            GV_List.Columns("Ποσότητα (Τεμαχιακή)").Width = 110 * MainForm.X_Ratio
            GV_List.Columns("Ποσότητα (Αξιακή)").Width = 110 * MainForm.X_Ratio

            ' Only rows whose Check_State text is exactly "T" produce a column; any other value,
            ' including empty or lowercase, is skipped. The trimmed description serves as caption,
            ' name and field name, so the bound data needs a column with that exact text.
            For Each ROW As DataRow In TMP_DataSet.Tables("Ypoomades").Rows
                If ROW.Item("Check_State").ToString = "T" Then
                    Dim Group_Code As String = ROW.Item("Κωδικός").ToString
                    Dim ColumnName As String = ROW.Item("Περιγραφή").ToString.Trim

                    Band_GroupsSums.Columns.Add(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.Caption = ColumnName, .Name = ColumnName, .FieldName = ColumnName, .Visible = True})
                    Band_GroupsSums.Columns(ColumnName).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    ' Subgroup cells use two decimals, unlike the three-decimal money columns of
                    ' the totals band.
                    Band_GroupsSums.Columns(ColumnName).DisplayFormat.FormatString = "#,0.00 €"

                    ' The four icons form an arrow set picked by the cell's numeric value against
                    ' fixed thresholds: at least 75 gets the first icon, 50 to under 75 the
                    ' second, 25 to under 50 the third, 0 to under 25 the fourth. A value of 30
                    ' thus shows the third icon, and a value matching no threshold, such as a
                    ' negative one, gets no icon.
                    Dim Icon_A = New DevExpress.XtraEditors.FormatConditionIconSetIcon() With {.Value = 75, .ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual}
                    Icon_A.PredefinedName = "Arrows4_1.png"
                    Dim Icon_B = New DevExpress.XtraEditors.FormatConditionIconSetIcon() With {.Value = 50, .ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual}
                    Icon_B.PredefinedName = "Arrows4_2.png"
                    Dim Icon_C = New DevExpress.XtraEditors.FormatConditionIconSetIcon() With {.Value = 25, .ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual}
                    Icon_C.PredefinedName = "Arrows4_3.png"
                    Dim Icon_D = New DevExpress.XtraEditors.FormatConditionIconSetIcon() With {.Value = 0, .ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual}
                    Icon_D.PredefinedName = "Arrows4_4.png"

                    ' A new icon set and rule object is built on each pass, so every checked
                    ' subgroup column owns its own rule instead of sharing one instance.
                    Dim IconCondition_A As DevExpress.XtraEditors.FormatConditionRuleIconSet = New DevExpress.XtraEditors.FormatConditionRuleIconSet With {.IconSet = New DevExpress.XtraEditors.FormatConditionIconSet()}
                    IconCondition_A.AllowAnimation = DevExpress.Utils.DefaultBoolean.True

                    With IconCondition_A.IconSet
                        .ValueType = DevExpress.XtraEditors.FormatConditionValueType.Number
                        .Icons.AddRange(New DevExpress.XtraEditors.FormatConditionIconSetIcon() {Icon_A, Icon_B, Icon_C, Icon_D})
                    End With

                    GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = GV_List.Columns(ColumnName), .Rule = IconCondition_A})
                End If
            Next

            ' The same thresholds and icons as the subgroup rule are rebuilt here for the
            ' net-value column of the totals band.
            Dim Icon_K1 = New DevExpress.XtraEditors.FormatConditionIconSetIcon() With {.Value = 75, .ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual}
            Icon_K1.PredefinedName = "Arrows4_1.png"
            Dim Icon_K2 = New DevExpress.XtraEditors.FormatConditionIconSetIcon() With {.Value = 50, .ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual}
            Icon_K2.PredefinedName = "Arrows4_2.png"
            Dim Icon_K3 = New DevExpress.XtraEditors.FormatConditionIconSetIcon() With {.Value = 25, .ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual}
            Icon_K3.PredefinedName = "Arrows4_3.png"
            Dim Icon_K4 = New DevExpress.XtraEditors.FormatConditionIconSetIcon() With {.Value = 0, .ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual}
            Icon_K4.PredefinedName = "Arrows4_4.png"

            Dim IconCondition_K As DevExpress.XtraEditors.FormatConditionRuleIconSet = New DevExpress.XtraEditors.FormatConditionRuleIconSet With {.IconSet = New DevExpress.XtraEditors.FormatConditionIconSet()}
            IconCondition_K.AllowAnimation = DevExpress.Utils.DefaultBoolean.True

            With IconCondition_K.IconSet
                .ValueType = DevExpress.XtraEditors.FormatConditionValueType.Number
                .Icons.AddRange(New DevExpress.XtraEditors.FormatConditionIconSetIcon() {Icon_K1, Icon_K2, Icon_K3, Icon_K4})
            End With

            GV_List.FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule() With {.Column = K_Axia1_Col, .Rule = IconCondition_K})

            ' Each column header takes its band's back colour, so the year header shows
            ' aquamarine, the totals headers yellow and the subgroup headers sky blue; band
            ' headers are also centred and made bold.
            For i As Integer = 0 To GV_List.Bands.Count - 1
                GV_List.Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV_List.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                For b As Integer = 0 To GV_List.Bands(i).Columns.Count - 1
                    GV_List.Bands(i).Columns(b).AppearanceHeader.BackColor = GV_List.Bands(i).AppearanceHeader.BackColor
                    GV_List.Bands(i).Columns(b).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Next
            Next

            ' The year column's footer counts rows rather than summing, e.g. 5 rows show as "# 5 #
            ' ".
            GV_List.Columns("Έτος").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Έτος", "# {0} # "))
            ' Footer sums use two decimals with group separators, e.g. a total of 1234.5 shows as
            ' "1,234.50 € ", even where the cells above show three decimals.
            GV_List.Columns("Εισφ. Ανακ + ΕΦΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Εισφ. Ανακ + ΕΦΚ", "{0:0,#.00} € "))
            GV_List.Columns("Καθαρή Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", "{0:0,#.00} € "))
            GV_List.Columns("Φ.Π.Α").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
            GV_List.Columns("Τελική Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", "{0:0,#.00} € "))
            ' Quantity sums drop the decimal part when it is zero, e.g. 12 shows as "12 Τεμ. " and
            ' 12.5 as "12.5 Τεμ. ".
            GV_List.Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
            GV_List.Columns("Ποσότητα (Αξιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", "{0:0,#.##} Τεμ. "))

            ' This loop covers only the subgroup band, so it sizes and sums exactly the columns
            ' the checked-row loop added; with no checked rows it does nothing. The summary field
            ' is the caption, which equals the field name because both were set from the same
            ' description.
            For Each col As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn In Band_GroupsSums.Columns
                col.Width = 125 * MainForm.X_Ratio
                col.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, col.Caption, "{0:0,#.00} € "))
            Next

        Catch ex As Exception
            ' The message shows the exception text and, when there is one, the full inner
            ' exception, so the cause of a failed rebuild stays visible to the user.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Class
