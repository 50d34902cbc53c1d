' Builds a yearly customer statistics form: on load it fills a checked list of customer categories
' and a date range, and it can rebuild a banded grid with one description column and six yearly
' amount columns. Load runs Fr_Load_Defaults and then Fr_Load_Row_Filters. Fr_Load_Defaults
' replaces the category table in TMP_DataSet, checks every category, refreshes the customer combo
' and sets dates only when they are empty. Fr_Arxikopoihsh_View_Main rebuilds GV_List from nothing
' and takes the shared Year1 to Year6 fields from the end date's year, so that date must hold a
' date first. Each method catches its own exceptions and shows them in a Greek error box instead
' of passing them up.
Imports DevExpress.XtraEditors

Partial Public Class Statistiko_Pelatwn_Akoustikwn_ana_etos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Load Form"
    ''' <summary>
    ''' DoEvents handles pending window messages before the queries start, and the defaults are
    ''' loaded before the row filters.
    ''' </summary>
    Private Sub Statistiko_Pelatwn_Akoustikwn_ana_etos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Application.DoEvents()
            Fr_Load_Defaults()
            Fr_Load_Row_Filters()
        Catch ex As Exception
            ' The full inner exception text is added only when one exists, so the box also shows
            ' the underlying database or conversion error.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Kinhseis_Eidwn_Pwlhseis_Load)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            ' The first SELECT adds a fixed pseudo-category so customers with no category can be
            ' picked too. UNION, not UNION ALL, also drops duplicate code and description pairs,
            ' and the fixed row is sorted among the real codes by its text value.
            Dim SQL_Query As String = "SELECT
					'\'\''				AS `Κωδικός`,
					'[Χωρίς Κατηγορία]' AS `Περιγραφή`
				UNION SELECT
					p01					AS `Κωδικός`,
					p02					AS `Περιγραφή`
				FROM [PEG_DB].a03
				ORDER BY `Κωδικός`"

            ' The old table is removed first because adding a second table with the same name to
            ' the DataSet would throw on a reload.
            If TMP_DataSet.Tables.Contains("Kathgories_Pelatwn") = True Then TMP_DataSet.Tables.Remove("Kathgories_Pelatwn")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SQL_Query, "Kathgories_Pelatwn"))
            REP_CHK_Kathgories_Pelatwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Kathgories_Pelatwn.DisplayMember = "Περιγραφή"
            REP_CHK_Kathgories_Pelatwn.ValueMember = "Κωδικός"
            REP_CHK_Kathgories_Pelatwn.DataSource = TMP_DataSet.Tables("Kathgories_Pelatwn")
            ' GetItems fills Items from the DataSource, so the loop below has items to check.
            REP_CHK_Kathgories_Pelatwn.GetItems()
            ' Every item starts checked, including the no-category row, so the default selection
            ' is all categories; an empty table leaves the loop with nothing to do.
            For i = 0 To REP_CHK_Kathgories_Pelatwn.Items.Count - 1
                REP_CHK_Kathgories_Pelatwn.Items.Item(i).CheckState = CheckState.Checked
            Next
            ' The checked values are copied into the bar editor, so it shows the same all-selected
            ' state as the list.
            CHK_Kathgories_Pelatwn.EditValue = REP_CHK_Kathgories_Pelatwn.GetCheckedItems()

            ' Runs only after the category list and its selection are in place.
            Fr_Combo_Pelates_Refresh()

            ' Dates are set only when empty, so values already chosen survive a reload; otherwise
            ' the range runs from 1 January of the current year to now.
            If Combo_Date_Apo.EditValue Is Nothing Then Combo_Date_Apo.EditValue = New Date(Now.Year, 1, 1)
            If Combo_Date_Ews.EditValue Is Nothing Then Combo_Date_Ews.EditValue = Now
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Grid Arxikopoihseis"

    ''' <summary>
    ''' Clears the grid's data source and views before rebuilding, so columns and bands from an
    ''' earlier build never remain.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            'Clear Grid View
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()
            With GV_List
                'Clear layout
                .Name = "View_Main"
                ' Columns and bands are cleared so repeated calls do not add a second set of year
                ' bands.
                .Columns.Clear()
                .Bands.Clear()
                'Grid settings στα αντικείμενα του του View
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue 'ΧΡΩΜΑ ΕΠΙΛΕΓΜΕΝΗΣ ΓΡΑΜΜΗΣ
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
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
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
                ' The grid is view-only; multi-cell selection together with header-free clipboard
                ' copying lets users copy raw values.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

                'Dilwsh Stiles
                Year1 = Convert.ToDateTime(Combo_Date_Ews.EditValue).Year.ToString
                ' Year1 is the end date's year and Year2 to Year6 step back one year each; an end
                ' date in 2020 gives 2020, 2019, 2018, 2017, 2016 and 2015. A value that cannot be
                ' read as a date throws here and lands in the Catch below.
                Year2 = (Convert.ToDateTime(Combo_Date_Ews.EditValue).Year - 1).ToString
                Year3 = (Convert.ToDateTime(Combo_Date_Ews.EditValue).Year - 2).ToString
                Year4 = (Convert.ToDateTime(Combo_Date_Ews.EditValue).Year - 3).ToString
                Year5 = (Convert.ToDateTime(Combo_Date_Ews.EditValue).Year - 4).ToString
                Year6 = (Convert.ToDateTime(Combo_Date_Ews.EditValue).Year - 5).ToString

                ' The description column has no caption of its own; its band header names it.
                Dim colMerged_Analyshs As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή Ανάλυσης", .Visible = True}

                ' The field names stay Year1 to Year6 whatever the years are, so the bound data
                ' must use these names. The real year appears only in the band captions, and all
                ' six columns share one caption.
                Dim col_Year1 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year1", .Caption = "Κατάστημα", .Visible = True}
                Dim col_Year2 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year2", .Caption = "Κατάστημα", .Visible = True}
                Dim col_Year3 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year3", .Caption = "Κατάστημα", .Visible = True}
                Dim col_Year4 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year4", .Caption = "Κατάστημα", .Visible = True}
                Dim col_Year5 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year5", .Caption = "Κατάστημα", .Visible = True}
                Dim col_Year6 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Year6", .Caption = "Κατάστημα", .Visible = True}

                ' Shows three decimals, a thousands separator and a euro sign, so 1234.5 is
                ' displayed as "1,234.500 €".
                col_Year1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric : col_Year1.DisplayFormat.FormatString = "#,0.000 €"
                col_Year2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric : col_Year2.DisplayFormat.FormatString = "#,0.000 €"
                col_Year3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric : col_Year3.DisplayFormat.FormatString = "#,0.000 €"
                col_Year4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric : col_Year4.DisplayFormat.FormatString = "#,0.000 €"
                col_Year5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric : col_Year5.DisplayFormat.FormatString = "#,0.000 €"
                col_Year6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric : col_Year6.DisplayFormat.FormatString = "#,0.000 €"

                ' VisibleIndex orders the bands left to right: the description first, then the
                ' newest year through the oldest.
                Dim Band_Merged_Analyshs As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Περιγραφή Ανάλυσης", .Name = "Περιγραφή Ανάλυσης", .VisibleIndex = 0}
                Dim Band_Year1 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Στοιχεία Κίνησης " & Year1, .Name = "Στοιχεία Κίνησης " & Year1, .VisibleIndex = 1}
                Dim Band_Year2 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Στοιχεία Κίνησης " & Year2, .Name = "Στοιχεία Κίνησης " & Year2, .VisibleIndex = 2}
                Dim Band_Year3 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Στοιχεία Κίνησης " & Year3, .Name = "Στοιχεία Κίνησης " & Year3, .VisibleIndex = 3}
                Dim Band_Year4 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Στοιχεία Κίνησης " & Year4, .Name = "Στοιχεία Κίνησης " & Year4, .VisibleIndex = 4}
                Dim Band_Year5 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Στοιχεία Κίνησης " & Year5, .Name = "Στοιχεία Κίνησης " & Year5, .VisibleIndex = 5}
                Dim Band_Year6 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Στοιχεία Κίνησης " & Year6, .Name = "Στοιχεία Κίνησης " & Year6, .VisibleIndex = 6}

                ' Only the description band and the newest year band get an icon.
                Band_Merged_Analyshs.ImageOptions.Image = My.Resources.boorder_16x16
                Band_Year1.ImageOptions.Image = My.Resources.currency_16x16

                ' The bands are added to the view before the columns are attached to them, so each
                ' column belongs to a band that is already in the view.
                .Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Band_Merged_Analyshs, Band_Year1, Band_Year2, Band_Year3, Band_Year4, Band_Year5, Band_Year6})
                Band_Merged_Analyshs.Columns.Add(colMerged_Analyshs)
                Band_Year1.Columns.Add(col_Year1)
                Band_Year2.Columns.Add(col_Year2) : Band_Year3.Columns.Add(col_Year3) : Band_Year4.Columns.Add(col_Year4) : Band_Year5.Columns.Add(col_Year5) : Band_Year6.Columns.Add(col_Year6)

                'Assign Specific Colors to Bands
                Band_Merged_Analyshs.AppearanceHeader.BackColor = Color.Aquamarine
                Band_Year1.AppearanceHeader.BackColor = Color.MediumAquamarine
                Band_Year2.AppearanceHeader.BackColor = Color.MediumAquamarine
                Band_Year3.AppearanceHeader.BackColor = Color.MediumAquamarine
                Band_Year4.AppearanceHeader.BackColor = Color.MediumAquamarine
                Band_Year5.AppearanceHeader.BackColor = Color.MediumAquamarine
                Band_Year6.AppearanceHeader.BackColor = Color.MediumAquamarine

                'Set Specific Header Alignment for Columns
                For i = 0 To .Bands.Count - 1
                    .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                    For c = 0 To .Bands(i).Columns.Count - 1
                        .Bands(i).Columns(c).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                        .Bands(i).Columns(c).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Next
                Next


                ' The widths are scaled by MainForm.X_Ratio and turned into whole pixels by VB
                ' rounding; 250 at a ratio of 1.25 gives 312.5, which rounds to 312. The columns
                ' are found by the field names set above.
                .Columns("Περιγραφή Ανάλυσης").Width = 250 * MainForm.X_Ratio
                .Columns("Year1").Width = 120 * MainForm.X_Ratio
                .Columns("Year2").Width = 120 * MainForm.X_Ratio
                .Columns("Year3").Width = 120 * MainForm.X_Ratio
                .Columns("Year4").Width = 120 * MainForm.X_Ratio
                .Columns("Year5").Width = 120 * MainForm.X_Ratio
                .Columns("Year6").Width = 120 * MainForm.X_Ratio

                'Clear Summary Groups
                .GroupSummary.Clear()
            End With
        Catch ex As Exception
            ' The method name in the message shows which build step failed; a failure partway
            ' through leaves the view only partly built.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
