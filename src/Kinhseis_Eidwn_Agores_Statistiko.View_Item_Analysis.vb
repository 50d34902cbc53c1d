' Builds the per-item movement analysis view of a banded grid and drives a full refresh of the
' form's views. The refresh handler first checks that a store and a warehouse have been chosen in
' the two popups. It then shows a wait form and rebuilds every view from scratch, including this
' one. Only after that does it run the query. The view setup clears its own columns, bands and
' summaries first, so it can be called again on every refresh without piling up duplicates.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.XtraSpreadsheet
Imports DevExpress.Export
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen
Imports System.Drawing
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts


Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Recreates View_Analysis_Eidos as a read-only banded view with two bands. The "Σύνολα" band
    ''' holds the money and quantity columns, and the other band holds the item descriptors. The
    ''' view also gets column footer totals and per-group summaries. Any exception is caught and
    ''' shown in a message box, so a failure leaves the view partly configured rather than stopping
    ''' the refresh.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Analysis_Eidos()
        Try
            ' Clearing columns and bands first is what makes repeated calls safe. Without it, each
            ' refresh would add a second set of identically named columns and bands.
            With View_Analysis_Eidos
                .Name = "View_Analysis_Eidos"
                .ViewCaption = "Ανάλυση Κινήσεων (Ανά Είδος)"
                .Columns.Clear()
                .Bands.Clear()
                ' These flags make a saved or restored layout include appearance, data settings
                ' and format rules, not just column positions.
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
                ' Filtering is turned off while sorting, grouping and column moving stay on.
                ' Grouping is what feeds the group summaries configured further down.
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
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' Editable False together with ReadOnly True keeps the grid purely a display;
                ' cells can be selected but not changed.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-level multi-select lets users copy a rectangular block of cells, and copies
                ' leave out the header row.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False


                ' Columns bind to the data by FieldName. These strings must match the result
                ' column names exactly, and the later lookups through .Columns(...) use the same
                ' strings.
                Dim Cl_Kathari_Aksia As New BandedGridColumn With {.FieldName = "Καθαρή Αξία", .Visible = True}
                Dim Cl_Fpa As New BandedGridColumn With {.FieldName = "Φ.Π.Α", .Visible = True}
                Dim Cl_Telikh_Aksia As New BandedGridColumn With {.FieldName = "Τελική Αξία", .Visible = True}
                Dim Cl_Posothta_Temaxiakh As New BandedGridColumn With {.FieldName = "Ποσότητα (Τεμαχιακή)", .Visible = True}
                Dim Cl_Posothta_Aksiakh As New BandedGridColumn With {.FieldName = "Ποσότητα (Αξιακή)", .Visible = True}

                ' Net value and VAT show three decimals, e.g. 1234.5 displays as 1,234.500 €
                ' (separators follow the current culture). The final value further down uses two.
                Cl_Kathari_Aksia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Cl_Kathari_Aksia.DisplayFormat.FormatString = "#,0.000 €"

                Cl_Fpa.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Cl_Fpa.DisplayFormat.FormatString = "#,0.000 €"

                Cl_Telikh_Aksia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Cl_Telikh_Aksia.DisplayFormat.FormatString = "#,0.00 €"

                Cl_Posothta_Temaxiakh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Cl_Posothta_Temaxiakh.DisplayFormat.FormatString = "#,0.00"

                Cl_Posothta_Aksiakh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Cl_Posothta_Aksiakh.DisplayFormat.FormatString = "#,0.00"

                Dim Cl_Kwdikos_Eidous As New BandedGridColumn With {.FieldName = "Κωδικός Είδους", .Visible = True}
                Dim Cl_Kodikos_Ergostasiou As New BandedGridColumn With {.FieldName = "Κωδικός Εργοστασίου", .Visible = True}
                Dim Cl_Perigrafh_Eidous As New BandedGridColumn With {.FieldName = "Περιγραφή Είδους", .Visible = True}
                Dim Cl_Aitiologia As New BandedGridColumn With {.FieldName = "Αιτιολογία", .Visible = True}
                Dim Cl_Kataskeuastis As New BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = True}
                Dim Cl_Omada As New BandedGridColumn With {.FieldName = "Ομάδα", .Visible = True}
                Dim Cl_Ypo_Omada As New BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = True}
                'Bands
                Dim Band_Sunola As New GridBand With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 0}
                Dim Band_Analysh_Kinhsh As New GridBand With {.Caption = "Ανάλυση Κινήσεων Ειδών", .Name = "Ανάλυση Κινήσεων Ειδών", .VisibleIndex = 1}


                Band_Sunola.ImageOptions.Image = My.Resources.accounting_16x16
                Band_Analysh_Kinhsh.ImageOptions.Image = My.Resources.boproduct_16x16

                ' The view is added to the grid before bands and columns are attached.
                Grid_List.ViewCollection.Add(View_Analysis_Eidos)
                ' Bands are attached to the view before their columns are added. The width and
                ' summary lookups below find the columns through the view's .Columns collection by
                ' field name.
                .Bands.AddRange({Band_Sunola, Band_Analysh_Kinhsh})
                Band_Sunola.Columns.Add(Cl_Kathari_Aksia)
                Band_Sunola.Columns.Add(Cl_Fpa)
                Band_Sunola.Columns.Add(Cl_Telikh_Aksia)
                Band_Sunola.Columns.Add(Cl_Posothta_Temaxiakh)
                Band_Sunola.Columns.Add(Cl_Posothta_Aksiakh)

                Band_Analysh_Kinhsh.Columns.Add(Cl_Kwdikos_Eidous)
                Band_Analysh_Kinhsh.Columns.Add(Cl_Kodikos_Ergostasiou)
                Band_Analysh_Kinhsh.Columns.Add(Cl_Perigrafh_Eidous)
                Band_Analysh_Kinhsh.Columns.Add(Cl_Aitiologia)
                Band_Analysh_Kinhsh.Columns.Add(Cl_Kataskeuastis)
                Band_Analysh_Kinhsh.Columns.Add(Cl_Omada)
                Band_Analysh_Kinhsh.Columns.Add(Cl_Ypo_Omada)



                ' The band colours must be set before the loop below, because the loop copies each
                ' band's header colour onto its columns' headers.
                Band_Sunola.AppearanceHeader.BackColor = Color.Yellow
                Band_Analysh_Kinhsh.AppearanceHeader.BackColor = Color.SkyBlue

                ' For every band, centres and bolds the band header, then gives each of its
                ' columns the band's header colour and centred header text. This makes the columns
                ' visually match their band.
                For band = 0 To .Bands.Count - 1
                    .Bands(band).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Bands(band).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold
                    For column = 0 To .Bands(band).Columns.Count - 1
                        .Bands(band).Columns(column).AppearanceHeader.BackColor = .Bands(band).AppearanceHeader.BackColor
                        .Bands(band).Columns(column).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Next
                Next
                ' Widths are scaled by MainForm.X_Ratio so the layout grows with it; for example,
                ' a ratio of 1.5 turns 379 into about 568.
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

                .Columns("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' The footer count of item codes uses "# {0} # ", so 42 rows show as "# 42 # ".
                ' The other footers sum their own column.
                .Columns("Κωδικός Είδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδικός Είδους", "# {0} # "))
                ' The custom format 0,#.00 groups thousands and keeps two decimals, so a total of
                ' 1234.5 shows as 1,234.50 €.
                .Columns("Καθαρή Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", "{0:0,#.00} € "))
                .Columns("Φ.Π.Α").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
                .Columns("Τελική Αξία").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", "{0:0,#.00} € "))
                .Columns("Ποσότητα (Τεμαχιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
                .Columns("Ποσότητα (Αξιακή)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", "{0:0,#.##} Τεμ. "))
                ' Clearing before adding keeps each refresh from stacking another copy of every
                ' group summary.
                .GroupSummary.Clear()

                ' Passing the column as the third argument shows these summaries in the group
                ' footer under that column. With GroupFooterShowMode VisibleIfExpanded, that
                ' footer appears only for expanded groups.
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδικός Είδους", .Columns("Κωδικός Είδους"), "# {0} # "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Καθαρή Αξία", .Columns("Καθαρή Αξία"), "{0:0,#.00} € "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", .Columns("Φ.Π.Α"), "{0:0,#.00} € "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία", .Columns("Τελική Αξία"), "{0:0,#.00} € "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Τεμαχιακή)", .Columns("Ποσότητα (Τεμαχιακή)"), "{0:0,#.##} Τεμ. "))
                .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα (Αξιακή)", .Columns("Ποσότητα (Αξιακή)"), "{0:0,#.##} Τεμ. "))


                ' This item and the next two have no footer column set, so they appear in the
                ' group row text instead. Net value, VAT and final value are therefore summed a
                ' second time for each group, shown in brackets, e.g. " [Καθαρή Αξία = 1,234.50 €
                ' ] ".
                Dim TotalSums_Kathari_Aksia As New DevExpress.XtraGrid.GridGroupSummaryItem With {
                  .FieldName = "Καθαρή Αξία",
                  .DisplayFormat = " [Καθαρή Αξία = {0:0,#.00} € ] ",
                  .SummaryType = DevExpress.Data.SummaryItemType.Sum}


                Dim TotalSums_Fpa As New DevExpress.XtraGrid.GridGroupSummaryItem With {
                  .FieldName = "Φ.Π.Α",
                  .DisplayFormat = " [Φ.Π.Α = {0:0,#.00} € ] ",
                  .SummaryType = DevExpress.Data.SummaryItemType.Sum}

                Dim TotalSums_Timh_Xondrikh As New DevExpress.XtraGrid.GridGroupSummaryItem With {
                  .FieldName = "Τελική Αξία",
                  .DisplayFormat = " [Τελική Αξία = {0:0,#.00} € ] ",
                  .SummaryType = DevExpress.Data.SummaryItemType.Sum}

                ' These are added after the footer items, so each group carries both sets.
                .GroupSummary.AddRange({TotalSums_Kathari_Aksia, TotalSums_Fpa, TotalSums_Timh_Xondrikh})


            End With
        Catch ex As Exception
            ' The message shows the exception text, plus the full inner exception when there is
            ' one.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Month)." & vbNewLine &
                                                      "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Validates the store and warehouse selections, shows the wait form, and resets all five views
    ''' before running the query last. The wait form is closed whichever way the handler ends.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' An empty Tag on either popup means nothing was selected there, and the handler stops
            ' before touching the views. If Tag were Nothing, ToString would throw, and the Catch
            ' would report it as an unexpected error.
            If Popup_Katasthmata.Tag.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει κανένα κατάστημα", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Popup_Apothikes.Tag.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει καμία αποθήκη", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The visibility check avoids opening a second wait form if one is already showing.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αναζήτηση Δεδομένων σε εξέλιξη...")
            ' Every view is rebuilt before the query, so each run starts from freshly cleared
            ' columns, bands and summaries.
            Fr_Arxikopoihsh_View_Main()
            Fr_Arxikopoihsh_View_Month()
            Fr_Arxikopoihsh_View_Days()
            Fr_Arxikopoihsh_View_Analysis_Kinhsh()
            Fr_Arxikopoihsh_View_Analysis_Eidos()
            Fr_Run_Refresh_Query()
        Catch ex As Exception
            ' The wait form is closed before the error box opens, so the message is not left
            ' behind it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine &
                                                      "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally closes the wait form on success and on early Exit Sub. The visibility
            ' check makes it a no-op after the Catch has already closed it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub
End Class
