' Builds the per-customer analysis grid view, reloads the grid's data from two SQL text templates,
' and resets saved grid layouts. Fr_Arxikopoihsh_View_Analysh_Ana_Pelath configures the banded
' view. It then either restores a stored layout or applies default styling, widths and summaries.
' BTN_Refresh shows a wait form and calls Fr_Run_Refresh_Query, which rebuilds the "View_Main" and
' "View_Analysh_Ana_Pelath" tables in the shared TMP_DataSet and links them on "Κωδ. Είδους
' Κίνησης". The restore-layout handler deletes the stored layouts, reruns both view initialisers
' and then triggers a refresh, so the data is reloaded into freshly configured views.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraSplashScreen

Partial Public Class Pwlhseis_Akoustikwn_Group_Eidos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "View_Analysh_Ana_Pelath"

    ''' <summary>
    ''' Each call rebuilds the view from scratch, because the restore-layout handler calls it again
    ''' on the same view; when a stored layout exists it is restored and the method returns before
    ''' any default styling or summaries are applied.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Analysh_Ana_Pelath()
        Try
            With GV_Analysh_Ana_Pelath
                .Name = "View_Analysh_Ana_Pelath"
                .ViewCaption = "Ανάλυση Κίνησης Είδους ανά Πελάτη"

                ' Clearing columns and bands first keeps a second initialisation from stacking
                ' duplicate columns into the view.
                .Columns.Clear()
                .Bands.Clear()

                ' These flags make a saved layout include appearance, data settings and format
                ' rules; the early-return path depends on that, since it skips all default
                ' formatting below.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True

                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False

                .OptionsView.EnableAppearanceEvenRow = True

                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False

                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed

                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' The grid is display only; cell-range multi-select lets users copy blocks of
                ' values, and the clipboard copy leaves out the headers.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            End With

            ' Field names must match the column names returned by the analysis query exactly,
            ' Greek text and punctuation included; the movement-kind code is kept though hidden
            ' because the data relation joins on it.
            Dim G_Col_Group_Class As New BandedGridColumn With {.FieldName = "Κωδ. Είδους Κίνησης", .Visible = False}
            Dim G_Col_CusID As New BandedGridColumn With {.FieldName = "Κωδ. Πελάτη", .Visible = True}
            Dim G_Col_CusName As New BandedGridColumn With {.FieldName = "Επωνυμία Πελάτη", .Visible = True}
            ' The memo editor, together with RowAutoHeight, lets long reason text wrap onto
            ' several lines instead of being cut off.
            Dim G_Col_KIN_Egrafi_Memo As New BandedGridColumn With {.FieldName = "Αιτιολογία Είδους Κίνησης", .Visible = True, .ColumnEdit = Col_Grid_Memo}
            Dim G_Col_KIN_PoZ_Temaxiaki As New BandedGridColumn With {.FieldName = "Ποσότητα Κίνησης (Τεμαχιακή)", .Visible = True}
            Dim G_Col_KIN_PoZ_Axiaki As New BandedGridColumn With {.FieldName = "Ποσότητα Κίνησης (Αξιακή)", .Visible = True}
            Dim G_Col_KIN_Axia_Me_Foros As New BandedGridColumn With {.FieldName = "Αξία Κίνησης (Με Φόρους)", .Visible = True}
            Dim G_Col_KIN_VAT As New BandedGridColumn With {.FieldName = "Φ.Π.Α Κίνησης", .Visible = True}
            Dim G_Col_KIN_Telikh_Axia As New BandedGridColumn With {.FieldName = "Τελική Αξία Κίνησης", .Visible = True}

            ' "#,0.##" shows up to two decimals and drops trailing zeros, e.g. 1234.5 shows as
            ' 1,234.5 and 3 as 3 where the culture groups with commas.
            With G_Col_KIN_PoZ_Temaxiaki
                .DisplayFormat.FormatType = FormatType.Numeric
                .DisplayFormat.FormatString = "#,0.##"
            End With

            With G_Col_KIN_PoZ_Axiaki
                .DisplayFormat.FormatType = FormatType.Numeric
                .DisplayFormat.FormatString = "#,0.##"
            End With

            ' Money columns always show two decimals and a euro sign, e.g. 1234.5 becomes 1,234.50
            ' €.
            With G_Col_KIN_Axia_Me_Foros
                .DisplayFormat.FormatType = FormatType.Numeric
                .DisplayFormat.FormatString = "#,0.00 €"
            End With

            With G_Col_KIN_VAT
                .DisplayFormat.FormatType = FormatType.Numeric
                .DisplayFormat.FormatString = "#,0.00 €"
            End With

            With G_Col_KIN_Telikh_Axia
                .DisplayFormat.FormatType = FormatType.Numeric
                .DisplayFormat.FormatString = "#,0.00 €"
            End With

            Dim Main_Band As New GridBand With {.Caption = "Στοιχεία Κίνησης", .Name = "Στοιχεία Κίνησης", .VisibleIndex = 0}
            Main_Band.ImageOptions.Image = My.Resources.boorder_16x16

            ' Adding the view to Grid_List's collection is what lets the restore-layout loop find
            ' it by name.
            Grid_List.ViewCollection.Add(GV_Analysh_Ana_Pelath)

            GV_Analysh_Ana_Pelath.Bands.AddRange({Main_Band})

            Main_Band.Columns.Add(G_Col_Group_Class)
            Main_Band.Columns.Add(G_Col_CusID)
            Main_Band.Columns.Add(G_Col_CusName)
            Main_Band.Columns.Add(G_Col_KIN_Egrafi_Memo)
            Main_Band.Columns.Add(G_Col_KIN_PoZ_Temaxiaki)
            Main_Band.Columns.Add(G_Col_KIN_PoZ_Axiaki)
            Main_Band.Columns.Add(G_Col_KIN_Axia_Me_Foros)
            Main_Band.Columns.Add(G_Col_KIN_VAT)
            Main_Band.Columns.Add(G_Col_KIN_Telikh_Axia)

            ' The stored bytes are looked up by form name plus view name; Nothing means no layout
            ' has been saved for this view.
            Dim Grid_Layout As Byte()
            Grid_Layout = Load_Grid_Layout(Me.Name, GV_Analysh_Ana_Pelath.Name)
            If Grid_Layout IsNot Nothing Then
                Dim MyStream As New MemoryStream(Grid_Layout)
                GV_Analysh_Ana_Pelath.RestoreLayoutFromStream(MyStream)
                ' Returning here leaves header colours, widths and summaries entirely to the
                ' restored layout.
                Exit Sub
            End If

            ' The band colour is set before the loop because the loop copies each band's header
            ' colour onto its columns' headers.
            Main_Band.AppearanceHeader.BackColor = Color.Aquamarine

            ' With one band this centres and bolds its caption and gives all nine column headers
            ' the band's colour and centred text.
            For A = 0 To GV_Analysh_Ana_Pelath.Bands.Count - 1
                With GV_Analysh_Ana_Pelath.Bands(A)
                    .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    .AppearanceHeader.FontStyleDelta = FontStyle.Bold

                    For B = 0 To .Columns.Count - 1
                        With .Columns(B)
                            .AppearanceHeader.BackColor = GV_Analysh_Ana_Pelath.Bands(A).AppearanceHeader.BackColor
                            .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        End With
                    Next
                End With
            Next

            ' Widths are design pixels scaled by MainForm.X_Ratio, e.g. a ratio of 1.5 makes the
            ' customer-name column 585 wide instead of 390.
            GV_Analysh_Ana_Pelath.Columns("Κωδ. Είδους Κίνησης").Width = 60 * MainForm.X_Ratio
            GV_Analysh_Ana_Pelath.Columns("Κωδ. Πελάτη").Width = 60 * MainForm.X_Ratio
            GV_Analysh_Ana_Pelath.Columns("Επωνυμία Πελάτη").Width = 390 * MainForm.X_Ratio
            GV_Analysh_Ana_Pelath.Columns("Αιτιολογία Είδους Κίνησης").Width = 230 * MainForm.X_Ratio
            GV_Analysh_Ana_Pelath.Columns("Ποσότητα Κίνησης (Τεμαχιακή)").Width = 95 * MainForm.X_Ratio
            GV_Analysh_Ana_Pelath.Columns("Ποσότητα Κίνησης (Αξιακή)").Width = 95 * MainForm.X_Ratio
            GV_Analysh_Ana_Pelath.Columns("Αξία Κίνησης (Με Φόρους)").Width = 105 * MainForm.X_Ratio
            GV_Analysh_Ana_Pelath.Columns("Φ.Π.Α Κίνησης").Width = 105 * MainForm.X_Ratio
            GV_Analysh_Ana_Pelath.Columns("Τελική Αξία Κίνησης").Width = 105 * MainForm.X_Ratio

            GV_Analysh_Ana_Pelath.Columns("Κωδ. Είδους Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            GV_Analysh_Ana_Pelath.Columns("Κωδ. Πελάτη").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

            ' Footer totals: a count of customer codes plus sums of both quantities and the three
            ' money columns.
            GV_Analysh_Ana_Pelath.Columns("Κωδ. Πελάτη").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Κωδ. Πελάτη", "# {0} # "))
            GV_Analysh_Ana_Pelath.Columns("Ποσότητα Κίνησης (Τεμαχιακή)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", "{0:0,#.##} Τεμ. "))
            GV_Analysh_Ana_Pelath.Columns("Ποσότητα Κίνησης (Αξιακή)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", "{0:0,#.##} Τεμ. "))
            GV_Analysh_Ana_Pelath.Columns("Αξία Κίνησης (Με Φόρους)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Αξία Κίνησης (Με Φόρους)", "{0:0,#.00} € "))
            GV_Analysh_Ana_Pelath.Columns("Φ.Π.Α Κίνησης").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Φ.Π.Α Κίνησης", "{0:0,#.00} € "))
            GV_Analysh_Ana_Pelath.Columns("Τελική Αξία Κίνησης").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Τελική Αξία Κίνησης", "{0:0,#.00} € "))

            ' Cleared first so repeated initialisation does not add the group summaries twice; the
            ' six column-bound items show in group footers, which appear only for expanded groups.
            With GV_Analysh_Ana_Pelath.GroupSummary
                .Clear()

                .Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ. Πελάτη", GV_Analysh_Ana_Pelath.Columns("Κωδ. Πελάτη"), "# {0} # "))
                .Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Τεμαχιακή)", GV_Analysh_Ana_Pelath.Columns("Ποσότητα Κίνησης (Τεμαχιακή)"), "{0:0,#.##} Τεμ. "))
                .Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα Κίνησης (Αξιακή)", GV_Analysh_Ana_Pelath.Columns("Ποσότητα Κίνησης (Αξιακή)"), "{0:0,#.##} Τεμ. "))
                .Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Κίνησης (Με Φόρους)", GV_Analysh_Ana_Pelath.Columns("Αξία Κίνησης (Με Φόρους)"), "{0:0,#.00} € "))
                .Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α Κίνησης", GV_Analysh_Ana_Pelath.Columns("Φ.Π.Α Κίνησης"), "{0:0,#.00} € "))
                .Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελική Αξία Κίνησης", GV_Analysh_Ana_Pelath.Columns("Τελική Αξία Κίνησης"), "{0:0,#.00} € "))

                ' These two items have no column of their own, so their bracketed totals show in
                ' the group row text and stay visible while a group is collapsed.
                Dim Download_Totals_Sum_Poso As New GridGroupSummaryItem With {.FieldName = "Ποσότητα Κίνησης (Αξιακή)", .DisplayFormat = " [Ποσότητα Κίνησης (Αξιακή) = {0:0,#.00} Τεμ. ] ", .SummaryType = SummaryItemType.Sum}
                Dim Download_Totals_Sum_Axia As New GridGroupSummaryItem With {.FieldName = "Αξία Κίνησης (Με Φόρους)", .DisplayFormat = " [Αξία Κίνησης (Με Φόρους) = {0:0,#.00} € ] ", .SummaryType = SummaryItemType.Sum}

                .AddRange({Download_Totals_Sum_Poso, Download_Totals_Sum_Axia})
            End With
        Catch ex As Exception
            ' The method name in the message tells which initialiser failed.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Analysh_Ana_Pelath)." & vbNewLine &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Fr_Run_Refresh_Query"

    ''' <summary>
    ''' The wait form is shown only if not already up, since the restore-layout handler opens it
    ''' before triggering this click; the Finally closes it whether the refresh succeeds or not.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")
            Call Fr_Run_Refresh_Query()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both tables on each refresh; its own Catch shows failures, so callers get no
    ''' exception from query errors.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        Try
            ' Relations and their constraints are dropped first because the DataSet refuses to
            ' remove a table that a relation still references.
            For A = 0 To TMP_DataSet.Tables.Count - 1
                TMP_DataSet.Tables(A).Constraints.Clear()
            Next
            TMP_DataSet.Relations.Clear()

            ' Placeholders are replaced as plain text: the two dates become yyyy/MM/dd strings,
            ' and the customer codes come from Popup_Pelates.Tag.
            Dim TMPQuery_Text = Query_List.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            TMPQuery_Text = TMPQuery_Text.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))
            ' An empty customer selection becomes '' so the placeholder is never replaced with
            ' nothing.
            TMPQuery_Text = TMPQuery_Text.Replace("[%%Kwdikoi_Pelatwn%%]", If(Popup_Pelates.Tag.ToString() <> "", Popup_Pelates.Tag.ToString(), "''"))
            ' When checked, a year expression on i01_kin2.p013 is appended at the placeholder;
            ' when unchecked the placeholder simply vanishes.
            TMPQuery_Text = TMPQuery_Text.Replace("[%%Year_Group%%]", If(Chk_Year_Group.Checked, ", YEAR(CAST(i01_kin2.p013 AS DATETIME))", ""))
            ' Table names must be unique in the DataSet, so the previous result is removed before
            ' the new one is added.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMPQuery_Text, "View_Main"))
            ' The grid is bound to the table's default view rather than the table itself.
            Dim View_Main_DataView = TMP_DataSet.Tables("View_Main").DefaultView
            View_Main_DataView = TMP_DataSet.Tables("View_Main").DefaultView

            Grid_List.DataSource = View_Main_DataView
            GV_List.RefreshData()

            ' The analysis template gets the same four substitutions, so both tables cover the
            ' same dates, customers and year grouping.
            TMPQuery_Text = Query_Analysh_Ana_Pelath.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            TMPQuery_Text = TMPQuery_Text.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))
            TMPQuery_Text = TMPQuery_Text.Replace("[%%Kwdikoi_Pelatwn%%]", If(Popup_Pelates.Tag.ToString() <> "", Popup_Pelates.Tag.ToString(), "''"))
            TMPQuery_Text = TMPQuery_Text.Replace("[%%Year_Group%%]", If(Chk_Year_Group.Checked, ", YEAR(CAST(i01_kin2.p013 AS DATETIME))", ""))
            ' The old analysis table can be removed safely here because the relations were cleared
            ' at the start.
            If TMP_DataSet.Tables.Contains("View_Analysh_Ana_Pelath") Then TMP_DataSet.Tables.Remove("View_Analysh_Ana_Pelath")
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMPQuery_Text, "View_Analysh_Ana_Pelath"))

            ' Adding the relation also creates a unique constraint on the main table's code column
            ' and a foreign key on the analysis column, so duplicate codes in View_Main or
            ' analysis codes missing from it throw and end in the Catch.
            TMP_DataSet.Relations.Add(
                "Analysh_Ana_Pelath",
                TMP_DataSet.Tables("View_Main").Columns("Κωδ. Είδους Κίνησης"),
                TMP_DataSet.Tables("View_Analysh_Ana_Pelath").Columns("Κωδ. Είδους Κίνησης"))

        Catch ex As Exception

            ' After a failure the grid is unbound so it doesn't keep showing a half-rebuilt data
            ' set.
            Grid_List.DataSource = Nothing

            XtraMessageBox.Show(Me, "Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Turns off the find panel and row filters, deletes every view's stored layout, reruns both
    ''' initialisers and refreshes; deleting comes first so the initialisers find no stored layout
    ''' and apply their defaults.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' Lets the wait form paint before the layout work blocks the UI thread.
            System.Windows.Forms.Application.DoEvents()

            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Each view in the collection is cast to BandedGridView; a view of any other type
            ' would throw here and land in the Catch.
            For Each Grid_View As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, Grid_View.Name)
            Next

            Fr_Arxikopoihsh_View_Main()
            Fr_Arxikopoihsh_View_Analysh_Ana_Pelath()

            ' The refresh handler runs synchronously and closes the wait form in its own Finally,
            ' so the check in this Finally normally finds it already closed.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' Closed before the message box so the error dialog is not hidden behind the wait
            ' form.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

End Class
