' Builds the day-by-day grid view of this statistics form from scratch. It first wipes the view's
' previous columns, bands and format rules, then sets its display, menu, selection and
' layout-storage options, and then creates three header bands and fills them. The date and totals
' bands get fixed columns. The sub-group band gets one column for each row of TMP_DataSet's
' "Ypoomades" table that is marked "T", so the bound data must contain columns whose names match
' those field names and trimmed descriptions. Icon-set rules, band-coloured headers and footer
' summaries come last, after every column exists, and any exception stops the setup where it
' occurred and is reported in a message box.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Data

Partial Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits XtraForm

#Region " ** View_Days **"

    ''' <summary>
    ''' Each section below works on columns created earlier in the same call, so the order of the
    ''' steps matters. Lookups by field name, header colouring and summaries all assume their
    ''' columns were already added to a band.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Days()
        Try

#Region "View_Month"

            ' Κατάργηση όλων των προηγούμενων ρυθμίσεων που είχαν γίνει στο view
            '-----------------------------------------------------------------------------------------------

            View_Days.Name = "View_Days"
            View_Days.ViewCaption = "Ανάλυση Ημερών"

            ' Clearing rules, columns and bands first means a repeated call rebuilds the view
            ' instead of stacking a second set of columns and duplicate icon rules on top of the
            ' first.
            View_Days.FormatRules.Clear()
            View_Days.Columns.Clear()
            View_Days.Bands.Clear()

            ' With every Store option turned on, a saved and restored layout of this view carries
            ' appearance, data settings and format rules, not only column order and width.
            View_Days.OptionsLayout.StoreAllOptions = True
            View_Days.OptionsLayout.Columns.StoreAppearance = True
            View_Days.OptionsLayout.StoreVisualOptions = True
            View_Days.OptionsLayout.StoreAppearance = True
            View_Days.OptionsLayout.StoreDataSettings = True
            View_Days.OptionsLayout.StoreFormatRules = True

            ' **************************
            ' Ορισμός Εμφάνισης (Layout) Παραστατικού
            '
            '--------------------------------------------------------------------------------------------------------
            View_Days.Appearance.FocusedRow.ForeColor = Color.Blue

            View_Days.OptionsPrint.PrintDetails = True

            ' Ορισμός Επιλόγων
            '--------------------------------------------------------------------------------------------------------
            With View_Days.OptionsCustomization
                .AllowColumnMoving = True
                .AllowSort = True

                ' Users can sort and move columns but cannot filter or group, and the group panel
                ' is hidden below to match.
                .AllowFilter = False
                .AllowGroup = False
            End With

            View_Days.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            With View_Days.OptionsView
                ' Auto width is off so the explicit widths set later are kept, and the wide banded
                ' layout scrolls horizontally instead of being squeezed into the grid's width.
                .ColumnAutoWidth = False
                .RowAutoHeight = True

                .ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True

                ' The footer must be visible, or the count and sum summaries added at the end
                ' would not appear.
                .ShowFooter = True
                .ShowGroupPanel = False

                .GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded

                .AllowCellMerge = False
                .EnableAppearanceEvenRow = True
            End With


            ' Ορισμός Μενου
            '--------------------------------------------------------------------------------------------------------
            With View_Days.OptionsMenu
                ' The footer and summary menu items are hidden so users cannot change or add to
                ' the fixed summaries defined at the end of this method.
                .ShowGroupSummaryEditorItem = False
                .ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False

                .EnableFooterMenu = False
                .ShowConditionalFormattingItem = False
            End With


            ' Ορισμός Φίλτρων Λεπτομερειών
            '--------------------------------------------------------------------------------------------------------
            With View_Days.OptionsFind
                .ShowFindButton = False
                ' The find panel is fully disabled, so the search behaviour set below only applies
                ' if the panel is enabled elsewhere.
                .AllowFindPanel = False
                .ShowCloseButton = False

                .Behavior = FindPanelBehavior.Search
            End With

            With View_Days.OptionsBehavior
                .EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' The view is display-only. With Editable False no in-place editor opens, whatever
                ' the editor show mode.
                .Editable = False
                .ReadOnly = True
            End With

            With View_Days.OptionsSelection
                ' Cell-level multi-selection lets a user select a block of values. Because
                ' CopyColumnHeaders is False, copying that block to the clipboard yields only the
                ' values.
                .MultiSelect = True
                .MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
            End With

            ' Ορισμός Clipboard
            '--------------------------------------------------------------------------------------------------------
            View_Days.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

#End Region


#Region "Δημιουργία Τοπικού Πίνακα Αποθηκευμένων Ρυθμίσεων Απεικόνισης Πλέγματος"


            Dim DS_Day_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ημερομηνία", .Visible = True}
            DS_Day_Date.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            ' Dates show as day/month/four-digit year, so the fifth of March displays as 05/03
            ' followed by the year.
            DS_Day_Date.DisplayFormat.FormatString = "dd/MM/yyyy"

            Dim DS_Day_Fee_1_2_3 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Εισφ. Ανακ + ΕΦΚ", .Visible = True}
            Dim DS_Day_Clear As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Καθαρή Αξία", .Visible = True}
            Dim DS_Day_Vat As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Φ.Π.Α", .Visible = True}
            Dim DS_Day_All_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Τελική Αξία", .Visible = True}
            Dim DS_Day_QTY_Pcs As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ποσότητα (Τεμαχιακή)", .Visible = True}
            Dim DS_Day_QTY_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ποσότητα (Αξιακή)", .Visible = True}

            ' Fee, net and VAT values show three decimals, while the final value shows two. For
            ' example, 12.3456 displays as 12.346 € in the first three columns and as 12.35 € in
            ' the final-value column. Quantities carry no currency sign.
            DS_Day_Fee_1_2_3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            DS_Day_Fee_1_2_3.DisplayFormat.FormatString = "#,0.000 €"
            DS_Day_Clear.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            DS_Day_Clear.DisplayFormat.FormatString = "#,0.000 €"
            DS_Day_Vat.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            DS_Day_Vat.DisplayFormat.FormatString = "#,0.000 €"
            DS_Day_All_Value.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            DS_Day_All_Value.DisplayFormat.FormatString = "#,0.00 €"
            DS_Day_QTY_Pcs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            DS_Day_QTY_Pcs.DisplayFormat.FormatString = "#,0.00"
            DS_Day_QTY_Value.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            DS_Day_QTY_Value.DisplayFormat.FormatString = "#,0.00"

            ' Create new bands.
            Dim Band_Diafano_Day_Month_Year As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Ημερομηνίες", .Name = "Ημερομηνίες", .VisibleIndex = 0}
            Dim Band_Diafano_Sins As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 1}
            Dim Band_Diafano_Ypoomades As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Υποομάδες", .Name = "Υποομάδες", .VisibleIndex = 2}

            Band_Diafano_Day_Month_Year.ImageOptions.Image = My.Resources.monthview_16x16
            Band_Diafano_Sins.ImageOptions.Image = My.Resources.accounting_16x16
            Band_Diafano_Ypoomades.ImageOptions.Image = My.Resources.group2_16x16

            ' The view is added to the grid's view collection before its bands and columns are
            ' attached.
            Grid_List.ViewCollection.Add(View_Days)

            ' Add the bands to the BandedGridView.
            View_Days.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Band_Diafano_Day_Month_Year, Band_Diafano_Sins, Band_Diafano_Ypoomades})

            Band_Diafano_Day_Month_Year.AppearanceHeader.BackColor = Color.Aquamarine
            Band_Diafano_Sins.AppearanceHeader.BackColor = Color.Yellow
            Band_Diafano_Ypoomades.AppearanceHeader.BackColor = Color.SkyBlue

            Band_Diafano_Day_Month_Year.Columns.Add(DS_Day_Date)
            ' The lookup by field name only finds the column because the band add above also
            ' placed it in View_Days.Columns. Run earlier, the lookup returns Nothing and the
            ' property set throws into the Catch.
            View_Days.Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            ' Widths are multiplied by MainForm.X_Ratio. With a ratio of 1.25, for example, this
            ' column becomes 125 wide.
            View_Days.Columns("Ημερομηνία").Width = 100 * MainForm.X_Ratio

            Band_Diafano_Sins.Columns.Add(DS_Day_Fee_1_2_3)
            Band_Diafano_Sins.Columns.Add(DS_Day_Clear)
            Band_Diafano_Sins.Columns.Add(DS_Day_Vat)
            Band_Diafano_Sins.Columns.Add(DS_Day_All_Value)
            Band_Diafano_Sins.Columns.Add(DS_Day_QTY_Pcs)
            Band_Diafano_Sins.Columns.Add(DS_Day_QTY_Value)

            ' The same scaling applies here: the three value columns get 125 times the ratio, and
            ' the fee and quantity columns get 110 times it.
            View_Days.Columns("Εισφ. Ανακ + ΕΦΚ").Width = 110 * MainForm.X_Ratio
            View_Days.Columns("Καθαρή Αξία").Width = 125 * MainForm.X_Ratio
            View_Days.Columns("Φ.Π.Α").Width = 125 * MainForm.X_Ratio
            View_Days.Columns("Τελική Αξία").Width = 125 * MainForm.X_Ratio
            View_Days.Columns("Ποσότητα (Τεμαχιακή)").Width = 110 * MainForm.X_Ratio
            View_Days.Columns("Ποσότητα (Αξιακή)").Width = 110 * MainForm.X_Ratio


            '***************************************************************************************************************
            ' Προσθέτουμε τις ΥποΟμάδες που επιθυμουμε να εμφανίζονται και στην Ανάλυση του Report
            '----------------------------------------------------------------------------------------------------------------
            For Each Data_Row As DataRow In TMP_DataSet.Tables("Ypoomades").Rows
                ' A row produces a column only when its Check_State text is exactly "T"; any other
                ' value, including an empty cell, is skipped. The trimmed description becomes the
                ' caption, name and field name at once, so the data source needs a column spelled
                ' exactly that way for the cells to fill.
                If Data_Row.Item("Check_State").ToString = "T" Then
                    Dim Code As String = Data_Row.Item("Κωδικός").ToString
                    Dim Name As String = Data_Row.Item("Περιγραφή").ToString.Trim

                    Band_Diafano_Ypoomades.Columns.Add(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.Caption = Name, .Name = Name, .FieldName = Name, .Visible = True})

                    Band_Diafano_Ypoomades.Columns(Name).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    Band_Diafano_Ypoomades.Columns(Name).DisplayFormat.FormatString = "#,0.00 €"

                    'Ορισμός του Condition και την Εικόνα του (Χρησιμοποιείται το Arrows4_1)
                    '----------------------------------------------------------------------------------
                    Dim Cond_1 As New FormatConditionIconSetIcon() With {.Value = 75, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    Cond_1.PredefinedName = "Arrows4_1.png"


                    'Ορισμός του Condition και την Εικόνα του (Χρησιμοποιείται το Arrows4_2)
                    '----------------------------------------------------------------------------------
                    Dim Cond_2 As New FormatConditionIconSetIcon() With {.Value = 50, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    Cond_2.PredefinedName = "Arrows4_2.png"

                    'Ορισμός του Condition και την Εικόνα του (Χρησιμοποιείται το Arrows4_3)
                    '----------------------------------------------------------------------------------
                    Dim Cond_3 As New FormatConditionIconSetIcon() With {.Value = 25, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    Cond_3.PredefinedName = "Arrows4_3.png"

                    'Ορισμός του Condition και την Εικόνα του (Χρησιμοποιείται το Arrows4_4)
                    '----------------------------------------------------------------------------------
                    Dim Cond_4 As New FormatConditionIconSetIcon() With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    Cond_4.PredefinedName = "Arrows4_4.png"

                    ' The four thresholds (75, 50, 25 and 0) are compared as plain numbers because
                    ' ValueType is Number, not as percentages of the column's range. A cell of 60
                    ' meets 50 but not 75 and gets Arrows4_2, a cell of 10 gets Arrows4_4, and a
                    ' negative value meets none of the thresholds.
                    Dim Format_Condition_Rule As New FormatConditionRuleIconSet With {.IconSet = New FormatConditionIconSet}
                    Format_Condition_Rule.AllowAnimation = DevExpress.Utils.DefaultBoolean.True

                    With Format_Condition_Rule.IconSet
                        .ValueType = FormatConditionValueType.Number

                        .Icons.AddRange(New FormatConditionIconSetIcon() {Cond_1, Cond_2, Cond_3, Cond_4})

                    End With

                    With View_Days.FormatRules
                        ' Each sub-group column gets its own rule object, built fresh on every
                        ' pass. The rule is bound to the column through View_Days.Columns(Name),
                        ' which finds the column that the band add just registered.
                        .Add(New GridFormatRule() With {.Column = View_Days.Columns(Name), .Rule = Format_Condition_Rule})
                    End With

                End If

            Next

            '***************************************************************************************************************
            ' Κάνουμε την Διόρθωση στις ιδιότητες που εμφανίζονται πριν ανοίξει το τοπικό αντίγραφο της φόρμας
            '----------------------------------------------------------------------------------------------------------------

            'Ορισμός του Condition και την Εικόνα του (Χρησιμοποιείται το Arrows4_1)
            '----------------------------------------------------------------------------------
            Dim Cond_1_A As New FormatConditionIconSetIcon() With {.Value = 75, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
            ' The net value column in the totals band gets the same four-step arrow scale. It is
            ' built as a separate set because the loop's condition objects exist only inside each
            ' pass and only when at least one row was checked.
            Cond_1_A.PredefinedName = "Arrows4_1.png"


            'Ορισμός του Condition και την Εικόνα του (Χρησιμοποιείται το Arrows4_2)
            '----------------------------------------------------------------------------------
            Dim Cond_2_A As New FormatConditionIconSetIcon() With {.Value = 50, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
            Cond_2_A.PredefinedName = "Arrows4_2.png"

            'Ορισμός του Condition και την Εικόνα του (Χρησιμοποιείται το Arrows4_3)
            '----------------------------------------------------------------------------------
            Dim Cond_3_A As New FormatConditionIconSetIcon() With {.Value = 25, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
            Cond_3_A.PredefinedName = "Arrows4_3.png"

            'Ορισμός του Condition και την Εικόνα του (Χρησιμοποιείται το Arrows4_4)
            '----------------------------------------------------------------------------------
            Dim Cond_4_A As New FormatConditionIconSetIcon() With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
            Cond_4_A.PredefinedName = "Arrows4_4.png"

            Dim Format_Condition_RuleA As New FormatConditionRuleIconSet With {.IconSet = New FormatConditionIconSet}
            Format_Condition_RuleA.AllowAnimation = DevExpress.Utils.DefaultBoolean.True

            With Format_Condition_RuleA.IconSet
                .ValueType = FormatConditionValueType.Number

                .Icons.AddRange(New FormatConditionIconSetIcon() {Cond_1_A, Cond_2_A, Cond_3_A, Cond_4_A})

            End With

            With View_Days.FormatRules
                ' This rule is bound through the DS_Day_Clear variable itself rather than a name
                ' lookup. A net value of 30 therefore meets 25 but not 50 and shows Arrows4_3.
                .Add(New GridFormatRule() With {.Column = DS_Day_Clear, .Rule = Format_Condition_RuleA})
            End With

            '***************************************************************************************************************

            For i = 0 To View_Days.Bands.Count - 1
                ' This loop runs after every column, including the sub-group ones, exists, so each
                ' column header inherits its band's colour and centring: Aquamarine for dates,
                ' Yellow for totals and SkyBlue for sub-groups.
                View_Days.Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                View_Days.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                For j = 0 To View_Days.Bands(i).Columns.Count - 1
                    View_Days.Bands(i).Columns(j).AppearanceHeader.BackColor = View_Days.Bands(i).AppearanceHeader.BackColor
                    View_Days.Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Next

            Next

            ' The count summary shows the number of day rows between hash marks, so 31 rows
            ' display as "# 31 # ".
            View_Days.Columns("Ημερομηνία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem() With {.SummaryType = SummaryItemType.Count, .FieldName = "Ημερομηνία", .DisplayFormat = "# {0} # "})

            ' Sums use the pattern 0,#.00, which groups thousands and keeps two decimals. A total
            ' of 1234.5 shows as 1,234.50 € under a culture with comma grouping and a period
            ' decimal, so footers round to two decimals even where the cells show three.
            View_Days.Columns("Εισφ. Ανακ + ΕΦΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem() With {.SummaryType = SummaryItemType.Sum, .FieldName = "Εισφ. Ανακ + ΕΦΚ", .DisplayFormat = "{0:0,#.00} € "})

            View_Days.Columns("Καθαρή Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem() With {.SummaryType = SummaryItemType.Sum, .FieldName = "Καθαρή Αξία", .DisplayFormat = "{0:0,#.00} € "})

            View_Days.Columns("Φ.Π.Α").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem() With {.SummaryType = SummaryItemType.Sum, .FieldName = "Φ.Π.Α", .DisplayFormat = "{0:0,#.00} € "})

            View_Days.Columns("Τελική Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem() With {.SummaryType = SummaryItemType.Sum, .FieldName = "Τελική Αξία", .DisplayFormat = "{0:0,#.00} € "})

            ' Quantity sums drop trailing zeros: 12.5 shows as "12.5 Τεμ." and 40 as "40 Τεμ.".
            View_Days.Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem() With {.SummaryType = SummaryItemType.Sum, .FieldName = "Ποσότητα (Τεμαχιακή)", .DisplayFormat = "{0:0,#.##} Τεμ. "})

            View_Days.Columns("Ποσότητα (Αξιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem() With {.SummaryType = SummaryItemType.Sum, .FieldName = "Ποσότητα (Αξιακή)", .DisplayFormat = "{0:0,#.##} Τεμ. "})

            ' This loop covers only the columns the row loop added to the sub-group band, so it
            ' does nothing if no row was checked. Using the caption as the summary field works
            ' because the caption was set equal to the field name when each column was created.
            For Each Single_Item As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn In Band_Diafano_Ypoomades.Columns
                Single_Item.Width = 125 * MainForm.X_Ratio
                Single_Item.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem() With {.SummaryType = SummaryItemType.Sum, .FieldName = Single_Item.Caption, .DisplayFormat = "{0:0,#.00} € "})
            Next

#End Region


        Catch ex As Exception
            ' Any failure above stops the rest of the setup, so the view may be left partly built.
            ' The message shows the exception text and, when present, the full text of the inner
            ' exception.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Month)." + ControlChars.CrLf + "Σφάλμα: " + ex.Message + " " + (If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), "")),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
