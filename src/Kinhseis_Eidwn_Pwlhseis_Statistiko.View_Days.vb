' Builds the banded "Ανάλυση Ημερών" grid view (View_Days) as a read-only, per-date sales table.
' It first clears the view and sets its layout, display, menu and selection options. It then
' creates three bands: a date column, six fixed money and quantity totals, and one column for each
' checked row of the Ypoomades table. Subgroup columns and the Καθαρή Αξία column get arrow
' icon-set format rules, and a closing pass copies band colours to column headers and adds footer
' summaries. The data source is not bound here, so each FieldName must match a column name in the
' table the grid is later given.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Locator
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Dimiourgia View ανάλυσης Ημερών"
    ''' <summary>
    ''' Rebuilds the whole column, band and rule structure of View_Days each time it runs; any
    ''' exception is reported in a message box, and the view may then be left partly built.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Days()

        Try
            With View_Days
                .Name = "View_Days"
                .ViewCaption = "Ανάλυση Ημερών"
                ' Format rules, columns and bands are cleared first, so a second call rebuilds the
                ' view instead of adding rules, columns and bands on top of the first set.
                .FormatRules.Clear()
                .Columns.Clear()
                .Bands.Clear()

                ' These flags make a saved or restored layout carry appearance, data settings and
                ' format rules, not just column positions.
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
                ' Filtering and grouping are turned off, so the footer sums always cover every
                ' loaded row; with grouping off, the group-footer mode below never comes into
                ' play.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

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

                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' Cells cannot be edited, but with cell multi-select on, a user can still select
                ' and copy a block of values, which goes to the clipboard without header text.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

                'Δημιουργώ τις Στήλες με Ημερομηνίες
                Dim Col_0 As New BandedGrid.BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                ' Only the date column gets a date format; the FieldName strings below are also
                ' the keys later used to look up each column by name.
                Col_0.DisplayFormat.FormatType = FormatType.DateTime
                Col_0.DisplayFormat.FormatString = "dd/MM/yyyy"
                Dim Col_1 As New BandedGrid.BandedGridColumn With {.FieldName = "Εισφ. Ανακ + ΕΦΚ", .Visible = True}
                Dim Col_2 As New BandedGrid.BandedGridColumn With {.FieldName = "Καθαρή Αξία", .Visible = True}
                Dim Col_3 As New BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α", .Visible = True}
                Dim Col_4 As New BandedGrid.BandedGridColumn With {.FieldName = "Τελική Αξία", .Visible = True}
                Dim Col_5 As New BandedGrid.BandedGridColumn With {.FieldName = "Ποσότητα (Τεμαχιακή)", .Visible = True}
                Dim Col_6 As New BandedGrid.BandedGridColumn With {.FieldName = "Ποσότητα (Αξιακή)", .Visible = True}


                ' The first three money columns show three decimals, while Τελική Αξία and the two
                ' quantity columns show two; a value of 1234.5 in Καθαρή Αξία shows as "1,234.500
                ' €".
                Col_1.DisplayFormat.FormatType = FormatType.Numeric
                Col_1.DisplayFormat.FormatString = "#,0.000 €"
                Col_2.DisplayFormat.FormatType = FormatType.Numeric
                Col_2.DisplayFormat.FormatString = "#,0.000 €"
                Col_3.DisplayFormat.FormatType = FormatType.Numeric
                Col_3.DisplayFormat.FormatString = "#,0.000 €"

                Col_4.DisplayFormat.FormatType = FormatType.Numeric
                Col_4.DisplayFormat.FormatString = "#,0.00 €"
                Col_5.DisplayFormat.FormatType = FormatType.Numeric
                Col_5.DisplayFormat.FormatString = "#,0.00"
                Col_6.DisplayFormat.FormatType = FormatType.Numeric
                Col_6.DisplayFormat.FormatString = "#,0.00"


                Dim Band_0 As New BandedGrid.GridBand With {.Caption = "Ημερομηνίες", .Name = "Ημερομηνίες", .VisibleIndex = 0}
                Dim Band_1 As New BandedGrid.GridBand With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 1}
                Dim Band_2 As New BandedGrid.GridBand With {.Caption = "Υποομάδες", .Name = "Υποομάδες", .VisibleIndex = 2}

                Band_0.ImageOptions.Image = My.Resources.monthview_16x16
                Band_1.ImageOptions.Image = My.Resources.accounting_16x16
                Band_2.ImageOptions.Image = My.Resources.group2_16x16

                ' The view joins the grid's view collection and gets its bands before any column
                ' is added, so columns added to a band also land in View_Days.Columns and the name
                ' lookups that follow find them.
                Grid_List.ViewCollection.Add(View_Days)
                View_Days.Bands.AddRange(New BandedGrid.GridBand() {Band_0, Band_1, Band_2})

                Band_0.AppearanceHeader.BackColor = Color.Aquamarine
                Band_1.AppearanceHeader.BackColor = Color.Yellow
                Band_2.AppearanceHeader.BackColor = Color.SkyBlue

                Band_0.Columns.Add(Col_0)
                View_Days.Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                ' Widths are scaled by MainForm.X_Ratio; with a ratio of 1.5, this date column is
                ' 150 wide.
                View_Days.Columns("Ημερομηνία").Width = 100 * MainForm.X_Ratio

                Band_1.Columns.Add(Col_1)

                Band_1.Columns.Add(Col_2)

                Band_1.Columns.Add(Col_3)

                Band_1.Columns.Add(Col_4)

                Band_1.Columns.Add(Col_5)

                Band_1.Columns.Add(Col_6)

                View_Days.Columns("Εισφ. Ανακ + ΕΦΚ").Width = 110 * MainForm.X_Ratio

                View_Days.Columns("Καθαρή Αξία").Width = 125 * MainForm.X_Ratio
                View_Days.Columns("Φ.Π.Α").Width = 125 * MainForm.X_Ratio
                View_Days.Columns("Τελική Αξία").Width = 125 * MainForm.X_Ratio
                View_Days.Columns("Ποσότητα (Τεμαχιακή)").Width = 110 * MainForm.X_Ratio
                View_Days.Columns("Ποσότητα (Αξιακή)").Width = 110 * MainForm.X_Ratio

                ' Only Ypoomades rows whose Check_State text is exactly "T" produce a column; the
                ' trimmed Περιγραφή serves as caption, name and FieldName alike, so the data table
                ' must carry a column with that exact trimmed text.
                For Each MyRow As DataRow In TMP_DataSet.Tables("Ypoomades").Rows
                    If MyRow.Item("Check_State").ToString = "T" Then
                        Dim Current_Tag = MyRow.Item("Κωδικός").ToString
                        Dim Current_Name = MyRow.Item("Περιγραφή").ToString.Trim

                        Dim Cur_Col = New BandedGrid.BandedGridColumn With {.Caption = Current_Name, .Name = Current_Name, .FieldName = Current_Name, .Visible = True}
                        Band_2.Columns.Add(Cur_Col)

                        Band_2.Columns(Current_Name).DisplayFormat.FormatType = FormatType.Numeric
                        Band_2.Columns(Current_Name).DisplayFormat.FormatString = "#,0.00 €"

                        ' The four icons are compared from the highest threshold down: a value of
                        ' 60 fails ">= 75", meets ">= 50" and gets Arrows4_2. Every threshold uses
                        ' GreaterOrEqual, whatever the variable names suggest.
                        Dim Greater_Icon As New FormatConditionIconSetIcon With {.Value = 75, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                        Greater_Icon.PredefinedName = "Arrows4_1.png"

                        Dim GreaterEqual_Icon As New FormatConditionIconSetIcon With {.Value = 50, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                        GreaterEqual_Icon.PredefinedName = "Arrows4_2.png"

                        Dim LessOrEqual_Icon As New FormatConditionIconSetIcon With {.Value = 25, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                        LessOrEqual_Icon.PredefinedName = "Arrows4_3.png"

                        Dim Less_Icon As New FormatConditionIconSetIcon With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                        Less_Icon.PredefinedName = "Arrows4_4.png"

                        ' Each subgroup column gets its own rule and its own new icon objects; the
                        ' rule is tied to the column found by name, which exists only because it
                        ' was just added to Band_2.
                        Dim formatRule As GridFormatRule = New GridFormatRule With {
                            .Column = View_Days.Columns(Current_Name)
                        }
                        Dim rule As FormatConditionRuleIconSet = New FormatConditionRuleIconSet() With {
                            .IconSet = New FormatConditionIconSet()
                        }
                        rule.AllowAnimation = DevExpress.Utils.DefaultBoolean.True
                        With rule.IconSet
                            ' With ValueType Number, the thresholds 75, 50, 25 and 0 are raw cell
                            ' values, not percentages of the column's range.
                            .ValueType = FormatConditionValueType.Number
                            .Icons.AddRange(New FormatConditionIconSetIcon() {Greater_Icon, GreaterEqual_Icon, LessOrEqual_Icon, Less_Icon})
                        End With

                        formatRule.Rule = rule
                        View_Days.FormatRules.Add(formatRule)

                    End If
                Next

                ' A second, matching icon set is built for the fixed Καθαρή Αξία column (Col_2),
                ' using new icon objects rather than those made inside the loop.
                Dim GreaterIcon As New FormatConditionIconSetIcon With {.Value = 75, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                GreaterIcon.PredefinedName = "Arrows4_1.png"

                Dim GreaterEqualIcon As New FormatConditionIconSetIcon With {.Value = 50, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                GreaterEqualIcon.PredefinedName = "Arrows4_2.png"

                Dim LessOrEqualIcon As New FormatConditionIconSetIcon With {.Value = 25, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                LessOrEqualIcon.PredefinedName = "Arrows4_3.png"

                Dim LessIcon As New FormatConditionIconSetIcon With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                LessIcon.PredefinedName = "Arrows4_4.png"

                Dim formatRule123 As GridFormatRule = New GridFormatRule With {
                        .Column = Col_2
                    }
                Dim rule1 As FormatConditionRuleIconSet = New FormatConditionRuleIconSet() With {
                        .IconSet = New FormatConditionIconSet()
                    }
                rule1.AllowAnimation = DevExpress.Utils.DefaultBoolean.True
                With rule1.IconSet
                    .ValueType = FormatConditionValueType.Number
                    .Icons.AddRange(New FormatConditionIconSetIcon() {GreaterIcon, GreaterEqualIcon, LessOrEqualIcon, LessIcon})
                End With

                formatRule123.Rule = rule1
                View_Days.FormatRules.Add(formatRule123)

                ' This runs after every column, subgroup ones included, has been added, so each
                ' column header takes its band's header colour: aquamarine for the date, yellow
                ' for the totals, sky blue for the subgroups.
                For l = 0 To .Bands.Count - 1
                    .Bands(l).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    .Bands(l).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For c = 0 To .Bands(l).Columns.Count - 1
                        .Bands(l).Columns(c).AppearanceHeader.BackColor = .Bands(l).AppearanceHeader.BackColor
                        .Bands(l).Columns(c).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next
                Next

                ' Footer summaries appear because ShowFooter is on. The date column shows a row
                ' count, e.g. "# 31 # " for 31 loaded days.
                .Columns("Ημερομηνία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Ημερομηνία", "# {0} # "))

                .Columns("Εισφ. Ανακ + ΕΦΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Εισφ. Ανακ + ΕΦΚ", "{0:0,#.00} € "))
                .Columns("Καθαρή Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", "{0:0,#.00} € "))
                .Columns("Φ.Π.Α").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))

                .Columns("Τελική Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", "{0:0,#.00} € "))

                ' Both quantity columns carry the "Τεμ." suffix, and their "#.##" pattern drops
                ' trailing zeros in the decimals, while the money sums always show two decimals.
                .Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
                .Columns("Ποσότητα (Αξιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", "{0:0,#.##} Τεμ. "))

                ' Band_2 holds only the subgroup columns, so each gets width 125 scaled by X_Ratio
                ' and a Sum summary. The summary takes its field name from Caption, which works
                ' because caption and FieldName were set to the same text.
                For Each f_band As BandedGrid.BandedGridColumn In Band_2.Columns
                    f_band.Width = 125 * MainForm.X_Ratio
                    f_band.Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, f_band.Caption, "{0:0,#.00} € "))
                Next

            End With
        Catch ex As Exception
            ' Any failure while building the view ends here with the exception message and inner
            ' exception text, and the method returns without rethrowing.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Month)." & vbCrLf &
         "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
End Class
