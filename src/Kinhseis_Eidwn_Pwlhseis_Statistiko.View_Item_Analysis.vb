' Builds the per-item movement analysis grid and drives the refresh of the sales statistics form.
' Fr_Arxikopoihsh_View_Analysis_Eidos rebuilds View_Analysis_Eidos from nothing: two bands and
' twelve banded columns keyed by Greek field names, and then, only when no saved layout is found,
' colours, widths, footer totals and group summaries. BTN_Refresh_ItemClick checks that a store
' and a warehouse selection exist and shows a wait form. It then rebuilds this view and four
' sibling views, and runs the refresh query last. Columns and bands are cleared at the start of
' the builder, so each refresh can call it again without stacking duplicates.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports System.IO
Imports System.Drawing

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Recreates the banded view each time it is called. Any exception is shown in a message box
    ''' here and is not rethrown, so a failure does not stop the refresh that called it.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Analysis_Eidos()
        Try
            With View_Analysis_Eidos
                .Name = "View_Analysis_Eidos"
                .ViewCaption = "Ανάλυση Κινήσεων (Ανά Είδος)"
                ' Clearing columns and bands first makes repeated calls idempotent. Without it,
                ' every refresh would append another twelve columns and two bands.
                .Columns.Clear()
                .Bands.Clear()
                ' These flags make a saved layout carry appearance, data settings and format rules
                ' as well as column positions, which is what lets the early return further down
                ' skip the manual styling.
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
                ' Filtering is turned off but sorting and grouping stay on. Together with the
                ' read-only settings below, the view is for analysis only and never edits the
                ' bound data.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers appear only for expanded groups. They hold the six column-bound
                ' group summaries added near the end.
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
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-level multi-select without column headers in the clipboard lets users copy
                ' blocks of numbers straight into another sheet.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                ' These five columns hold the totals shown in the yellow "Σύνολα" band. Their
                ' FieldName must match the data source column names exactly, because later lookups
                ' go through those names.
                Dim BGC_Apla_CN As New BandedGridColumn
                Dim BGC_FPA_CN As New BandedGridColumn
                Dim BGC_Telikh_Axia_CN As New BandedGridColumn
                Dim BGC_Posothta_1_CN As New BandedGridColumn
                Dim BGC_Posothta_2_CN As New BandedGridColumn
                With BGC_Apla_CN
                    .FieldName = "Καθαρή Αξία"
                    .Visible = True
                    .DisplayFormat.FormatType = FormatType.Numeric
                    ' The custom numeric format shows three decimals and a literal euro sign. For
                    ' example, 1234.5 is shown as "1,234.500 €" where the culture uses comma
                    ' grouping and a period decimal point.
                    .DisplayFormat.FormatString = "#,0.000 €"
                End With
                With BGC_FPA_CN
                    .FieldName = "Φ.Π.Α"
                    .Visible = True
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.000 €"
                End With
                With BGC_Telikh_Axia_CN
                    .FieldName = "Τελική Αξία"
                    .Visible = True
                    .DisplayFormat.FormatType = FormatType.Numeric
                    ' Final value uses two decimals, unlike net value and VAT above. Both quantity
                    ' columns use plain two-decimal numbers without a unit.
                    .DisplayFormat.FormatString = "#,0.00 €"
                End With
                With BGC_Posothta_1_CN
                    .FieldName = "Ποσότητα (Τεμαχιακή)"
                    .Visible = True
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00"
                End With
                With BGC_Posothta_2_CN
                    .FieldName = "Ποσότητα (Αξιακή)"
                    .Visible = True
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,0.00"
                End With


                ' These seven descriptive columns carry no display format and show the raw source
                ' values in the second band.
                Dim BGC_Kodikos_Eidous_CN As New BandedGridColumn
                Dim BGC_Kodikos_Ergostasiou_CN As New BandedGridColumn
                Dim BGC_Perigrafh_Eidous_CN As New BandedGridColumn
                Dim BGC_Aitiologia_CN As New BandedGridColumn
                Dim BGC_Kataskeuasths_CN As New BandedGridColumn
                Dim BGC_Omada_CN As New BandedGridColumn
                Dim BGC_Upoomada_CN As New BandedGridColumn
                With BGC_Kodikos_Eidous_CN
                    .FieldName = "Κωδικός Είδους"
                    .Visible = True
                End With
                With BGC_Kodikos_Ergostasiou_CN
                    .FieldName = "Κωδικός Εργοστασίου"
                    .Visible = True
                End With
                With BGC_Perigrafh_Eidous_CN
                    .FieldName = "Περιγραφή Είδους"
                    .Visible = True
                End With
                With BGC_Aitiologia_CN
                    .FieldName = "Αιτιολογία"
                    .Visible = True
                End With
                With BGC_Kataskeuasths_CN
                    .FieldName = "Κατασκευαστής"
                    .Visible = True
                End With
                With BGC_Omada_CN
                    .FieldName = "Ομάδα"
                    .Visible = True
                End With
                With BGC_Upoomada_CN
                    .FieldName = "Υποομάδα"
                    .Visible = True
                End With


                ' VisibleIndex 0 puts the totals band to the left of the item details band.
                Dim BG_Sunola_Kinhsewn As New GridBand With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 0}
                Dim BG_Kinhseis_Eidous As New GridBand With {.Caption = "Ανάλυση Κινήσεων Ειδών", .Name = "Ανάλυση Κινήσεων Ειδών", .VisibleIndex = 1}
                BG_Sunola_Kinhsewn.ImageOptions.Image = My.Resources.accounting_16x16
                BG_Kinhseis_Eidous.ImageOptions.Image = My.Resources.boproduct_16x16
                ' The view is registered with Grid_List before bands are attached, so it belongs
                ' to the grid's view collection when the layout is restored or styled.
                Grid_List.ViewCollection.Add(View_Analysis_Eidos)
                .Bands.AddRange(New GridBand() {BG_Sunola_Kinhsewn, BG_Kinhseis_Eidous})
                BG_Sunola_Kinhsewn.Columns.Add(BGC_Apla_CN)
                BG_Sunola_Kinhsewn.Columns.Add(BGC_FPA_CN)
                BG_Sunola_Kinhsewn.Columns.Add(BGC_Telikh_Axia_CN)
                BG_Sunola_Kinhsewn.Columns.Add(BGC_Posothta_1_CN)
                BG_Sunola_Kinhsewn.Columns.Add(BGC_Posothta_2_CN)
                BG_Kinhseis_Eidous.Columns.Add(BGC_Kodikos_Eidous_CN)
                BG_Kinhseis_Eidous.Columns.Add(BGC_Kodikos_Ergostasiou_CN)
                BG_Kinhseis_Eidous.Columns.Add(BGC_Perigrafh_Eidous_CN)
                BG_Kinhseis_Eidous.Columns.Add(BGC_Aitiologia_CN)
                BG_Kinhseis_Eidous.Columns.Add(BGC_Kataskeuasths_CN)
                BG_Kinhseis_Eidous.Columns.Add(BGC_Omada_CN)
                BG_Kinhseis_Eidous.Columns.Add(BGC_Upoomada_CN)

                ' Load_Grid_Layout is looked up by the form name and the view name
                ' "View_Analysis_Eidos" set above. A non-Nothing byte array is treated as a
                ' serialized layout for this view.
                Dim layoutData As Byte() = Load_Grid_Layout(Name, .Name)
                If layoutData IsNot Nothing Then
                    Dim memoryStream As New MemoryStream(layoutData)
                    .RestoreLayoutFromStream(memoryStream)
                    ' Returning here skips every step below: band colours, header alignment,
                    ' widths, column summaries and group summaries. The restored layout must
                    ' already contain them, or the view shows without them.
                    Exit Sub
                End If
                BG_Sunola_Kinhsewn.AppearanceHeader.BackColor = Color.Yellow
                BG_Kinhseis_Eidous.AppearanceHeader.BackColor = Color.SkyBlue

                ' Each column header copies its band's back colour, so this loop has to run after
                ' the two band colours are set. Bands and columns are walked by index through the
                ' view's current band collection.
                For i As Integer = 0 To .Bands.Count - 1
                    .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For j As Integer = 0 To .Bands(i).Columns.Count - 1
                        .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                        .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next
                Next

                ' The string indexer finds columns by FieldName. A misspelled name returns
                ' Nothing, and the resulting exception lands in the Catch below. Base pixel widths
                ' are scaled by MainForm.X_Ratio.
                .Columns("Καθαρή Αξία").Width = 379 * MainForm.X_Ratio
                .Columns("Φ.Π.Α").Width = 125 * MainForm.X_Ratio
                .Columns("Τελική Αξία").Width = 125 * MainForm.X_Ratio
                .Columns("Ποσότητα (Τεμαχιακή)").Width = 110 * MainForm.X_Ratio
                .Columns("Ποσότητα (Αξιακή)").Width = 110 * MainForm.X_Ratio

                .Columns("Κωδικός Είδους").Width = 80 * MainForm.X_Ratio
                .Columns("Κωδικός Εργοστασίου").Width = 100 * MainForm.X_Ratio
                .Columns("Περιγραφή Είδους").Width = 220 * MainForm.X_Ratio
                .Columns("Αιτιολογία").Width = 200 * MainForm.X_Ratio
                .Columns("Κατασκευαστής").Width = 100 * MainForm.X_Ratio
                .Columns("Ομάδα").Width = 120 * MainForm.X_Ratio
                .Columns("Υποομάδα").Width = 120 * MainForm.X_Ratio

                .Columns("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                ' Count summary under the item code. With 12 rows the footer reads "# 12 # ",
                ' because a '#' outside the braces is literal text in a composite format.
                .Columns("Κωδικός Είδους").Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Count, .FieldName = "Κωδικός Είδους", .DisplayFormat = "# {0} # "})
                ' Footer sums use two decimals, whereas the net value cells use three. A footer
                ' total of 1234.5 reads "1,234.50 € ".
                .Columns("Καθαρή Αξία").Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Καθαρή Αξία", .DisplayFormat = "{0:0,#.00} € "})
                .Columns("Φ.Π.Α").Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Φ.Π.Α", .DisplayFormat = "{0:0,#.00} € "})
                .Columns("Τελική Αξία").Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Τελική Αξία", .DisplayFormat = "{0:0,#.00} € "})
                ' Both quantity sums use the same "Τεμ." suffix, although the second column is
                ' labelled as a value-based quantity.
                .Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα (Τεμαχιακή)", .DisplayFormat = "{0:0,#.##} Τεμ. "})
                .Columns("Ποσότητα (Αξιακή)").Summary.Add(New GridColumnSummaryItem With {.SummaryType = DevExpress.Data.SummaryItemType.Sum, .FieldName = "Ποσότητα (Αξιακή)", .DisplayFormat = "{0:0,#.##} Τεμ. "})

                ' Group summaries are cleared before they are added, so repeated calls do not pile
                ' up duplicates.
                .GroupSummary.Clear()
                ' Each item is passed its column, so these six values appear in the group footer
                ' under that column rather than in the group row text.
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδικός Είδους", .Columns("Κωδικός Είδους"), "# {0} # "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", .Columns("Καθαρή Αξία"), "{0:0,#.00} € "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", .Columns("Φ.Π.Α"), "{0:0,#.00} € "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", .Columns("Τελική Αξία"), "{0:0,#.00} € "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", .Columns("Ποσότητα (Τεμαχιακή)"), "{0:0,#.##} Τεμ. "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", .Columns("Ποσότητα (Αξιακή)"), "{0:0,#.##} Τεμ. "))

                ' These three items have no column, so the grid writes them into the group row
                ' caption. A group whose net value sums to 1234.5 shows " [Καθαρή Αξία = 1,234.50
                ' € ] " next to its value.
                Dim Group_Summary_Καθαρή_Αξία As New GridGroupSummaryItem
                With Group_Summary_Καθαρή_Αξία
                    .FieldName = "Καθαρή Αξία"
                    .DisplayFormat = " [Καθαρή Αξία = {0:0,#.00} € ] "
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum
                End With
                Dim Group_Summary_Φ_Π_Α As New GridGroupSummaryItem
                With Group_Summary_Φ_Π_Α
                    .FieldName = "Φ.Π.Α"
                    .DisplayFormat = " [Φ.Π.Α = {0:0,#.00} € ] "
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum
                End With
                Dim Group_Summary_Τελική_Αξία As New GridGroupSummaryItem
                With Group_Summary_Τελική_Αξία
                    .FieldName = "Τελική Αξία"
                    .DisplayFormat = " [Τελική Αξία = {0:0,#.00} € ] "
                    .SummaryType = DevExpress.Data.SummaryItemType.Sum
                End With
                .GroupSummary.AddRange(New GridSummaryItem() {Group_Summary_Καθαρή_Αξία, Group_Summary_Φ_Π_Α, Group_Summary_Τελική_Αξία})

            End With
        Catch ex As Exception
            ' The error is reported and swallowed, leaving the view in whatever partial state it
            ' reached.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Month)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the ribbon refresh button. It validates the selections, rebuilds all five analysis
    ''' views and then runs the query, with the wait form shown for the whole sequence.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' The two popups hold their current selection in Tag as a string, and an empty string
            ' means nothing was chosen. A Tag of Nothing would make ToString throw, and the Catch
            ' would report it.
            If Popup_Katasthmata.Tag.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει κανένα κατάστημα", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Popup_Apothikes.Tag.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει καμία αποθήκη", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The wait form is shown only if it is not already visible, so a second ShowWaitForm
            ' call is never made while one is open.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αναζήτηση Δεδομένων σε εξέλιξη...")
            ' All five views are rebuilt before Fr_Run_Refresh_Query runs. Each builder clears its
            ' own columns, so the query step comes after all of them.
            Fr_Arxikopoihsh_View_Main()
            Fr_Arxikopoihsh_View_Month()
            Fr_Arxikopoihsh_View_Days()
            Fr_Arxikopoihsh_View_Analysis_Kinhsh()
            Fr_Arxikopoihsh_View_Analysis_Eidos()
            Fr_Run_Refresh_Query()
        Catch ex As Exception
            ' The wait form is closed before the error box so the message is not left behind the
            ' splash window.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The visibility guard stops a second CloseWaitForm when the Catch has already closed
            ' it, and it also closes the form after a normal run.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

End Class
