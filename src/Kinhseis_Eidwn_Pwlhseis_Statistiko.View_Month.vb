' Builds, in code, a read-only banded grid view on the form's grid, with a year/month band, a band
' of fixed total columns and a band with one column for each row of the TMP_DataSet "Ypoomades"
' table whose Check_State is "T". The single method first clears the view's rules, columns and
' bands, then sets options, creates columns and bands, registers the view with Grid_List, attaches
' columns to bands, and only then looks columns up by field name to set widths, alignment, icon
' rules and footer summaries. Widths are scaled by the shared MainForm.X_Ratio value. Any
' exception along the way is reported in a message box rather than rethrown.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.DXErrorProvider
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils.Menu
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FORM VIEWS SUBS"
    ''' <summary>
    ''' Clearing format rules, columns and bands first means each call rebuilds the layout from an
    ''' empty view instead of adding a second copy of every band, column and rule.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Month()
        Try

            Me.View_Mhnes.Name = "View_Mhnes"
            Me.View_Mhnes.ViewCaption = "Ανάλυση Μηνών"
            Me.View_Mhnes.FormatRules.Clear()
            Me.View_Mhnes.Columns.Clear()
            Me.View_Mhnes.Bands.Clear()

            ' These flags make a saved or restored layout carry appearance, data settings and
            ' format rules as well as column positions.
            With View_Mhnes.OptionsLayout
                .StoreAllOptions = True
                .Columns.StoreAppearance = True
                .StoreVisualOptions = True
                .StoreAppearance = True
                .StoreDataSettings = True
                .StoreFormatRules = True
            End With

            With Me.View_Mhnes.Appearance
                .FocusedRow.ForeColor = Color.Blue
            End With

            With View_Mhnes.OptionsPrint
                .PrintDetails = True
            End With

            With Me.View_Mhnes.OptionsCustomization
                .AllowColumnMoving = True
                .AllowSort = True
                .AllowFilter = False 'Φίλτρα σε πεδία
                .AllowGroup = False
            End With

            With Me.View_Mhnes.OptionsView
                .ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .ColumnAutoWidth = False
                .RowAutoHeight = True
                .ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .ShowFooter = True
                .ShowGroupPanel = False
                .GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .AllowCellMerge = False
                .EnableAppearanceEvenRow = True
            End With
            With View_Mhnes
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
            End With

            ' With Editable off and ReadOnly on, no cell can be changed; MouseDownFocused only
            ' governs when an in-place editor would open.
            With Me.View_Mhnes.OptionsBehavior
                .EditorShowMode = EditorShowMode.MouseDownFocused
                .Editable = False
                .ReadOnly = True
            End With


            ' Cell-level multi-select combined with CopyColumnHeaders off means copying a block of
            ' cells puts only the values on the clipboard.
            With View_Mhnes.OptionsSelection
                .MultiSelect = True
                .MultiSelectMode = GridMultiSelectMode.CellSelect
            End With

            With View_Mhnes.OptionsClipboard
                .CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
            End With

            ' Columns bind to data by FieldName, so these strings must match the column names of
            ' whatever data source the grid receives.
            Dim bgcYearField As New BandedGridColumn With {.FieldName = "Έτος", .Visible = True}
            Dim bgcMonthField As New BandedGridColumn With {.FieldName = "Μήνας", .Visible = True}

            Dim bgcxEisfAnakFpaField As New BandedGridColumn With {.FieldName = "Εισφ. Ανακ + ΕΦΚ", .Visible = True}
            Dim bgcxKathVaseisAxiaField As New BandedGridColumn With {.FieldName = "Καθαρή Αξία", .Visible = True}
            Dim bgcxFpaAxiaField As New BandedGridColumn With {.FieldName = "Φ.Π.Α", .Visible = True}
            Dim bgcxTelikiAxiaField As New BandedGridColumn With {.FieldName = "Τελική Αξία", .Visible = True}
            Dim bgcxPosothtaField As New BandedGridColumn With {.FieldName = "Ποσότητα (Τεμαχιακή)", .Visible = True}
            Dim bgcxPosothtaAxiaField As New BandedGridColumn With {.FieldName = "Ποσότητα (Αξιακή)", .Visible = True}

            ' The first three money columns show three decimals and the final value shows two; for
            ' example 1234.5678 appears as "1,234.568 €" in the first three and "1,234.57 €" in
            ' the last (separators follow the current culture).
            With bgcxEisfAnakFpaField.DisplayFormat
                .FormatType = FormatType.Numeric
                .FormatString = "#,0.000 €"
            End With

            With bgcxKathVaseisAxiaField.DisplayFormat
                .FormatType = FormatType.Numeric
                .FormatString = "#,0.000 €"
            End With

            With bgcxFpaAxiaField.DisplayFormat
                .FormatType = FormatType.Numeric
                .FormatString = "#,0.000 €"
            End With

            With bgcxTelikiAxiaField.DisplayFormat
                .FormatType = FormatType.Numeric
                .FormatString = "#,0.00 €"
            End With

            With bgcxPosothtaField.DisplayFormat
                .FormatType = FormatType.Numeric
                .FormatString = "#,0.00"
            End With

            With bgcxPosothtaAxiaField.DisplayFormat
                .FormatType = FormatType.Numeric
                .FormatString = "#,0.00"
            End With

            ' VisibleIndex 0, 1 and 2 fix the left-to-right order of the three bands whatever
            ' order they are later added in.
            Dim cb_Hmeromhnies As New GridBand
            With cb_Hmeromhnies
                .Caption = "Ημερομηνίες"
                .Name = "Ημερομηνίες"
                .VisibleIndex = 0
            End With

            Dim cb_Synola As New GridBand
            With cb_Synola
                .Caption = "Σύνολα"
                .Name = "Σύνολα"
                .VisibleIndex = 1
            End With

            Dim cb_Ypoomades As New GridBand
            With cb_Ypoomades
                .Caption = "Υποομάδες"
                .Name = "Υποομάδες"
                .VisibleIndex = 2
            End With

            With cb_Hmeromhnies.ImageOptions
                .Image = My.Resources.monthview_16x16
            End With
            With cb_Synola.ImageOptions
                .Image = My.Resources.accounting_16x16
            End With
            With cb_Ypoomades.ImageOptions
                .Image = My.Resources.group2_16x16
            End With

            ' The view is registered with the grid before any columns are attached, so the columns
            ' added to bands below become part of this view.
            Grid_List.ViewCollection.Add(View_Mhnes)


            View_Mhnes.Bands.AddRange({cb_Hmeromhnies, cb_Synola, cb_Ypoomades})

            cb_Hmeromhnies.AppearanceHeader.BackColor = Color.Aquamarine
            cb_Synola.AppearanceHeader.BackColor = Color.Yellow
            cb_Ypoomades.AppearanceHeader.BackColor = Color.SkyBlue


            ' Adding a column to a band also adds it to the view's Columns, which is what lets the
            ' lookups by field name that follow find it; if they ran before these Add calls they
            ' would return Nothing and the resulting exception would end in the Catch block.
            cb_Hmeromhnies.Columns.Add(bgcYearField)
            cb_Hmeromhnies.Columns.Add(bgcMonthField)

            With View_Mhnes
                .Columns("Έτος").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .Columns("Μήνας").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            End With


            ' Widths scale with MainForm.X_Ratio and are rounded to whole pixels; with a ratio of
            ' 1.5 these become 108, and the 110 and 125 columns below become 165 and 187.5 rounded
            ' to 188.
            View_Mhnes.Columns("Έτος").Width = Math.Round(72 * MainForm.X_Ratio)
            View_Mhnes.Columns("Μήνας").Width = Math.Round(72 * MainForm.X_Ratio)


            cb_Synola.Columns.Add(bgcxEisfAnakFpaField)
            cb_Synola.Columns.Add(bgcxKathVaseisAxiaField)
            cb_Synola.Columns.Add(bgcxFpaAxiaField)
            cb_Synola.Columns.Add(bgcxTelikiAxiaField)
            cb_Synola.Columns.Add(bgcxPosothtaField)
            cb_Synola.Columns.Add(bgcxPosothtaAxiaField)

            View_Mhnes.Columns("Εισφ. Ανακ + ΕΦΚ").Width = Math.Round(110 * MainForm.X_Ratio)
            View_Mhnes.Columns("Καθαρή Αξία").Width = Math.Round(125 * MainForm.X_Ratio)
            View_Mhnes.Columns("Φ.Π.Α").Width = Math.Round(125 * MainForm.X_Ratio)
            View_Mhnes.Columns("Τελική Αξία").Width = Math.Round(125 * MainForm.X_Ratio)
            View_Mhnes.Columns("Ποσότητα (Τεμαχιακή)").Width = Math.Round(110 * MainForm.X_Ratio)
            View_Mhnes.Columns("Ποσότητα (Αξιακή)").Width = Math.Round(110 * MainForm.X_Ratio)

            ' Only rows whose Check_State is exactly "T" get a column, so the third band has as
            ' many columns as checked rows, and none when no row is checked.
            For Each SD_Row As DataRow In TMP_DataSet.Tables("Ypoomades").Rows
                If SD_Row.Item("Check_State").ToString = "T" Then
                    Dim s_Gr_ID As String = SD_Row.Item("Κωδικός").ToString
                    Dim s_Gr_Perigrafh As String = SD_Row.Item("Περιγραφή").ToString.Trim

                    ' Caption, Name and FieldName all use the trimmed description, so the data
                    ' source must expose a column with that exact text, and the footer summary
                    ' further down can use Caption as its field name.
                    Dim bgcxGroupField As New BandedGridColumn With {.Caption = s_Gr_Perigrafh, .Name = s_Gr_Perigrafh, .FieldName = s_Gr_Perigrafh, .Visible = True}

                    cb_Ypoomades.Columns.Add(bgcxGroupField)

                    ' The new column is looked up again by Name, which works because Name was just
                    ' set to the same description.
                    With cb_Ypoomades.Columns(s_Gr_Perigrafh).DisplayFormat
                        .FormatType = FormatType.Numeric
                        .FormatString = "#,0.00 €"
                    End With

                    ' The four icons are tested against the cell's plain number (ValueType Number,
                    ' not percent) in the order 75, 50, 25, 0, each with greater-or-equal, so a
                    ' value of 60 fails the first test and gets the second icon, 80 gets the
                    ' first, 10 gets the fourth, and a negative value meets none of the four.
                    Dim conditFormat_ImageIcon_Gr1 As New DevExpress.XtraEditors.FormatConditionIconSetIcon With {
                        .Value = 75,
                        .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
                    }
                    conditFormat_ImageIcon_Gr1.PredefinedName = "Arrows4_1.png"

                    Dim conditFormat_ImageIcon_Gr2 As New DevExpress.XtraEditors.FormatConditionIconSetIcon With {
                        .Value = 50,
                        .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
                    }
                    conditFormat_ImageIcon_Gr2.PredefinedName = "Arrows4_2.png"

                    Dim conditFormat_ImageIcon_Gr3 As New DevExpress.XtraEditors.FormatConditionIconSetIcon With {
                        .Value = 25,
                        .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
                    }
                    conditFormat_ImageIcon_Gr3.PredefinedName = "Arrows4_3.png"

                    Dim conditFormat_ImageIcon_Gr4 As New DevExpress.XtraEditors.FormatConditionIconSetIcon With {
                        .Value = 0,
                        .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
                    }
                    conditFormat_ImageIcon_Gr4.PredefinedName = "Arrows4_4.png"

                    ' A fresh icon set and rule are built on every pass so each checked column
                    ' owns its own rule instance.
                    Dim rule_imageIcon_4_Collors As New FormatConditionRuleIconSet With {.IconSet = New DevExpress.XtraEditors.FormatConditionIconSet}
                    rule_imageIcon_4_Collors.AllowAnimation = DevExpress.Utils.DefaultBoolean.False

                    With rule_imageIcon_4_Collors.IconSet
                        .ValueType = FormatConditionValueType.Number
                        .Icons.AddRange({conditFormat_ImageIcon_Gr1, conditFormat_ImageIcon_Gr2, conditFormat_ImageIcon_Gr3, conditFormat_ImageIcon_Gr4})
                    End With

                    ' Register conditional formatting.
                    View_Mhnes.FormatRules.Add(New GridFormatRule With {.Column = View_Mhnes.Columns(s_Gr_Perigrafh), .Rule = rule_imageIcon_4_Collors})
                End If
            Next

            ' The same four thresholds are set up once more for the fixed totals, but this rule is
            ' attached only to the "Καθαρή Αξία" column, not to the other total columns.
            Dim conditFormat_ImageIcon_Syn1 As New DevExpress.XtraEditors.FormatConditionIconSetIcon With {
                .Value = 75,
                .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
            }
            conditFormat_ImageIcon_Syn1.PredefinedName = "Arrows4_1.png"

            Dim conditFormat_ImageIcon_Syn2 As New DevExpress.XtraEditors.FormatConditionIconSetIcon With {
                .Value = 50,
                .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
            }
            conditFormat_ImageIcon_Syn2.PredefinedName = "Arrows4_2.png"

            Dim conditFormat_ImageIcon_Syn3 As New DevExpress.XtraEditors.FormatConditionIconSetIcon With {
                .Value = 25,
                .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
            }
            conditFormat_ImageIcon_Syn3.PredefinedName = "Arrows4_3.png"

            Dim conditFormat_ImageIcon_Syn4 As New DevExpress.XtraEditors.FormatConditionIconSetIcon With {
                .Value = 0,
                .ValueComparison = FormatConditionComparisonType.GreaterOrEqual
            }
            conditFormat_ImageIcon_Syn4.PredefinedName = "Arrows4_4.png"

            Dim rule_imageIcon_4_Collors_Syn As New FormatConditionRuleIconSet With {.IconSet = New DevExpress.XtraEditors.FormatConditionIconSet}
            rule_imageIcon_4_Collors_Syn.AllowAnimation = DevExpress.Utils.DefaultBoolean.False

            With rule_imageIcon_4_Collors_Syn.IconSet
                .ValueType = FormatConditionValueType.Number
                .Icons.AddRange({conditFormat_ImageIcon_Syn1, conditFormat_ImageIcon_Syn2, conditFormat_ImageIcon_Syn3, conditFormat_ImageIcon_Syn4})
            End With

            ' Register conditional formatting.
            View_Mhnes.FormatRules.Add(New GridFormatRule With {.Column = bgcxKathVaseisAxiaField, .Rule = rule_imageIcon_4_Collors_Syn})

            ' Runs after all columns are attached, so every band header is bold and centred and
            ' each column header takes its band's back color, for example yellow under "Σύνολα";
            ' columns added to a band after this loop would keep their default header color.
            For ind_band As Integer = 0 To View_Mhnes.Bands.Count - 1

                With View_Mhnes.Bands(ind_band)
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceHeader.FontStyleDelta = FontStyle.Bold
                End With

                For ind_column As Integer = 0 To View_Mhnes.Bands(ind_band).Columns.Count - 1
                    With View_Mhnes.Bands(ind_band).Columns(ind_column)
                        .AppearanceHeader.BackColor = View_Mhnes.Bands(ind_band).AppearanceHeader.BackColor
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    End With

                Next
            Next

            ' The count summary shows the number of rows in the footer under the month column,
            ' e.g. twelve rows display as "# 12 # ".
            View_Mhnes.Columns("Μήνας").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Μήνας", "# {0} # "))


            ' The sum format "0,#.00" puts group separators in the integer part and always two
            ' decimals, so a total of 1234.5 shows as "1,234.50 € "; the quantity columns use
            ' ".##", which drops trailing zero decimals, so 15 shows as "15 Τεμ. ".
            View_Mhnes.Columns("Εισφ. Ανακ + ΕΦΚ").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Εισφ. Ανακ + ΕΦΚ", "{0:0,#.00} € "))
            View_Mhnes.Columns("Καθαρή Αξία").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Καθαρή Αξία", "{0:0,#.00} € "))
            View_Mhnes.Columns("Φ.Π.Α").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
            View_Mhnes.Columns("Τελική Αξία").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Τελική Αξία", "{0:0,#.00} € "))
            View_Mhnes.Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
            View_Mhnes.Columns("Ποσότητα (Αξιακή)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ποσότητα (Αξιακή)", "{0:0,#.##} Τεμ. "))


            ' Iterates only the dynamically created columns, giving each the same scaled width as
            ' the money totals and a sum summary keyed by its Caption, which equals its FieldName.
            For Each bgCol As BandedGridColumn In cb_Ypoomades.Columns
                bgCol.Width = Math.Round(125 * MainForm.X_Ratio)
                bgCol.Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, bgCol.Caption, "{0:0,#.00} € "))
            Next


        Catch ex As Exception
            ' Both the message and the full text of any inner exception go into the dialog, so the
            ' user sees the underlying cause along with the method name.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Month)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


#End Region


End Class
