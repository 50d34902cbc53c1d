' Builds and fills a read-only banded grid that totals the chosen services by renewal year:
' renewals, quantities, purchases, sales, profit and profit margin. Fr_Arxikopoihsh_View_Main
' defines the bands and columns. It then applies the layout saved under the form and view names,
' or, when none comes back, sets default colours, an icon rule, widths and footer sums. The
' Refresh button checks the popup's Tag, shows a wait form and runs Fr_Load_SQL_Query, which
' rebuilds the "View_Main" table in TMP_DataSet and binds it to the grid. Restore Layout deletes
' the saved layouts, rebuilds the view and reloads through the same button, while the find
' checkbox and find type combo switch the find panels of GV_List and GV_Ananewseis together.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen

Partial Public Class Yphresies_Kerdos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds GV_List from nothing on every call, so it serves both the first setup and Restore
    ''' Layout. Whether a saved layout exists decides if the defaults in the Else branch are
    ''' applied. Any exception is shown in a message box, and the view stays as far as it got.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            ' Unbinding and emptying the view collection first keeps a second call from stacking a
            ' duplicate view, and from leaving columns bound to the old table while they are
            ' rebuilt.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            With GV_List

                ' This name, together with Me.Name, is the key under which the layout is loaded
                ' and deleted, so renaming it leaves any already saved layout unused.
                .Name = "View_Main"

                ' Clearing columns and bands before the new ones are added below prevents
                ' duplicates when the method runs again.
                .Columns.Clear()
                .Bands.Clear()

                '---------------------------------------------------------------------------------------------------------
                '----------------------------------- Αποθήκευση Των Ρυθμίσεων Του GridView -------------------------------
                '---------------------------------------------------------------------------------------------------------
                .OptionsLayout.StoreAllOptions = True
                ' These flags decide what a saved layout carries. Because appearance and format
                ' rules are stored, a restored layout brings back the band colours, icon rule and
                ' widths that the Else branch would otherwise set.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------

                '---------------------------------------------------------------------------------------------------------
                '------------------------------------------ On Focused Row - Focused Cell --------------------------------
                '---------------------------------------------------------------------------------------------------------
                .Appearance.FocusedRow.ForeColor = System.Drawing.Color.Blue
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------

                '---------------------------------------------------------------------------------------------------------
                '------------------------------------------- Παράμετροι Στοιχείων Του GridView -------------------------
                '---------------------------------------------------------------------------------------------------------
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways

                ' With auto width off, the fixed widths set below are kept, and the grid scrolls
                ' sideways instead of squeezing the columns.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------

                '------------------------------------------- Παράμετροι Του Column Menu Του GridView -------------------
                '---------------------------------------------------------------------------------------------------------
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                ' The menu items for editing summaries are turned off, so the footer totals are
                ' only those added in code or brought back by a saved layout.
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------

                '-------------------------------- On Find Panel Change On Focused View --------------------------------
                '---------------------------------------------------------------------------------------------------------
                .OptionsFind.ShowFindButton = False
                ' The find panel starts hidden. Chk_Show_Find turns it on through AlwaysVisible,
                ' and Find_Type switches between Search and Filter.
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                '---------------------------------------------------------------------------------------------------------

                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused

                '---------------------------------------------------------------------------------------------------------
                '------------------------------------------- Μη-Επιτρεπόμενες Λειτουργίες Του GridView -----------------
                '---------------------------------------------------------------------------------------------------------
                .OptionsBehavior.Editable = False
                ' The grid only shows query results; with Editable also False, no cell editor
                ' opens even though EditorShowMode is set.
                .OptionsBehavior.ReadOnly = True
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------

                '---------------------------------------------------------------------------------------------------------
                '------------------------------------- Select Records From GridView ------------------------------------
                '---------------------------------------------------------------------------------------------------------
                .OptionsSelection.MultiSelect = True
                ' Cell selection lets the user mark a block of cells to copy, and the clipboard
                ' setting below leaves the headers out of the copy.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------

                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                '---------------------------------------------------------------------------------------------------------
                '-------------------------------- Δημιουργία Των Απαιτούμενων Στηλών Του GridView -----------------------
                '---------------------------------------------------------------------------------------------------------

                Dim Grid_List_Column_Year As New BandedGridColumn With {.FieldName = "Έτος", .Visible = True}
                ' Each FieldName here and below must match a column alias returned by
                ' Fr_Load_SQL_Query exactly; otherwise that column stays empty.
                Dim Grid_List_Column_Syn_Ananewsewn As New BandedGridColumn With {.FieldName = "Σύνολο Ανανεώσεων", .Visible = True}
                Dim Grid_List_Column_Syn_Posothtwn As New BandedGridColumn With {.FieldName = "Σύνολο Ποσοτήτων", .Visible = True}

                Grid_List_Column_Syn_Ananewsewn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' "#,0" shows whole numbers with the current culture's group separator and no
                ' decimals.
                Grid_List_Column_Syn_Ananewsewn.DisplayFormat.FormatString = "#,0"
                Grid_List_Column_Syn_Posothtwn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_List_Column_Syn_Posothtwn.DisplayFormat.FormatString = "#,0"

                Dim Grid_List_Column_Agores As New BandedGridColumn With {.FieldName = "Αγορές", .Visible = True}
                Dim Grid_List_Column_Pwlhseis As New BandedGridColumn With {.FieldName = "Πωλήσεις", .Visible = True}
                Dim Grid_List_Column_Kerdos As New BandedGridColumn With {.FieldName = "Κέρδος", .Visible = True}
                Dim Grid_List_Column_Pososto_Kerdous As New BandedGridColumn With {.FieldName = "Ποσοστό Κέρδους", .Visible = True}

                Grid_List_Column_Agores.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_List_Column_Agores.DisplayFormat.FormatString = "#,0.00 €"
                Grid_List_Column_Pwlhseis.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_List_Column_Pwlhseis.DisplayFormat.FormatString = "#,0.00 €"
                Grid_List_Column_Kerdos.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_List_Column_Kerdos.DisplayFormat.FormatString = "#,0.00 €"
                Grid_List_Column_Pososto_Kerdous.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' "p2" multiplies the stored fraction by 100, so a margin of 0.3 from the query
                ' shows as 30.00 %.
                Grid_List_Column_Pososto_Kerdous.DisplayFormat.FormatString = "p2"

                '------------------------------ Δημιουργώ Τις Ομάδες Του GridView ----------------------------------------
                '---------------------------------------------------------------------------------------------------------
                Dim Band_Els_Anansewsewn As New GridBand With {.Caption = "Στοιχεία Ανανεώσεων", .Name = "Στοιχεία Ανανεώσεων", .VisibleIndex = 1}
                ' VisibleIndex puts the renewal band to the left of the financial band.
                Dim Band_Els_Oikonomikwn As New GridBand With {.Caption = "Στοιχεία Οικονομικών", .Name = "Στοιχεία Οικονομικών", .VisibleIndex = 2}

                Band_Els_Anansewsewn.ImageOptions.Image = My.Resources.boproduct_16x16
                Band_Els_Oikonomikwn.ImageOptions.Image = My.Resources.currency_16x16

                ' The view is registered with the grid before the bands and layout are set, so it
                ' is already the grid's view when RestoreLayoutFromStream runs and when data is
                ' bound later.
                Grid_List.ViewCollection.Add(GV_List)

                .Bands.AddRange(New GridBand() {Band_Els_Anansewsewn, Band_Els_Oikonomikwn})

                ' Columns join the view's Columns collection through their band, and the lookups
                ' by field name further down depend on that.
                Band_Els_Anansewsewn.Columns.Add(Grid_List_Column_Year)
                Band_Els_Anansewsewn.Columns.Add(Grid_List_Column_Syn_Ananewsewn)
                Band_Els_Anansewsewn.Columns.Add(Grid_List_Column_Syn_Posothtwn)

                Band_Els_Oikonomikwn.Columns.Add(Grid_List_Column_Agores)
                Band_Els_Oikonomikwn.Columns.Add(Grid_List_Column_Pwlhseis)
                Band_Els_Oikonomikwn.Columns.Add(Grid_List_Column_Kerdos)
                Band_Els_Oikonomikwn.Columns.Add(Grid_List_Column_Pososto_Kerdous)


                ' The result is used as serialized layout bytes, or Nothing when none is stored
                ' for this form and view.
                Dim VG_Layout As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)
                If VG_Layout IsNot Nothing Then
                    Dim Stream_ As New IO.MemoryStream(VG_Layout)
                    ' A restored layout replaces the defaults entirely: nothing in the Else branch
                    ' runs, so colours, icon rule, widths and footer sums come only from what was
                    ' saved.
                    .RestoreLayoutFromStream(Stream_)
                Else

                    ' The two band colours must be set before the loop below, which copies each
                    ' band's BackColor onto its own column headers.
                    Band_Els_Anansewsewn.AppearanceHeader.BackColor = System.Drawing.Color.Aquamarine
                    Band_Els_Oikonomikwn.AppearanceHeader.BackColor = System.Drawing.Color.Bisque

                    For ic As Integer = 0 To .Bands.Count - 1

                        .Bands(ic).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(ic).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold

                        For jc = 0 To .Bands(ic).Columns.Count - 1
                            ' Each column header takes its band's colour, for example Aquamarine
                            ' for the three renewal columns and Bisque for the four money columns.
                            .Bands(ic).Columns(jc).AppearanceHeader.BackColor = .Bands(ic).AppearanceHeader.BackColor
                            .Bands(ic).Columns(jc).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next

                    Next

                    ' The icon list is checked from 0.75 down to 0, and the first threshold the
                    ' value meets picks the icon.
                    Dim ColIcon1 As New FormatConditionIconSetIcon() With {.Value = 0.75D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    ColIcon1.PredefinedName = "Arrows4_1.png"
                    Dim ColIcon2 As New FormatConditionIconSetIcon() With {.Value = 0.5D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    ColIcon2.PredefinedName = "Arrows4_2.png"
                    Dim ColIcon3 As New FormatConditionIconSetIcon() With {.Value = 0.25D, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    ColIcon3.PredefinedName = "Arrows4_3.png"
                    Dim ColIcon4 As New FormatConditionIconSetIcon() With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual}
                    ColIcon4.PredefinedName = "Arrows4_4.png"

                    Dim CRIconSet As FormatConditionRuleIconSet = New FormatConditionRuleIconSet() With {.IconSet = New FormatConditionIconSet()}
                    CRIconSet.AllowAnimation = DefaultBoolean.True

                    Dim IconSet As FormatConditionIconSet = CRIconSet.IconSet
                    ' The Number value type compares the thresholds with the raw fraction rather
                    ' than with a percentage of the column's range, so 0.75 means a 75 % margin.
                    IconSet.ValueType = FormatConditionValueType.Number
                    ' Worked example: a margin of 0.3 fails 0.75 and 0.5 but meets 0.25, so it
                    ' gets Arrows4_3. A negative margin, which is a loss, meets none of the four
                    ' thresholds.
                    IconSet.Icons.AddRange(New FormatConditionIconSetIcon() {ColIcon1, ColIcon2, ColIcon3, ColIcon4})

                    ' GV_List.Columns looks the column up by field name, which works only because
                    ' the column was added through its band above.
                    .FormatRules.Add(New GridFormatRule() With {.Column = GV_List.Columns("Ποσοστό Κέρδους"), .Rule = CRIconSet})

                    ' Widths are multiplied by MainForm.X_Ratio and rounded by CInt, which rounds
                    ' halves to even: with a ratio of 1.25, 70 becomes 87.5 and then 88.
                    .Columns("Έτος").Width = CInt(70 * MainForm.X_Ratio)
                    .Columns("Σύνολο Ανανεώσεων").Width = CInt(90 * MainForm.X_Ratio)
                    .Columns("Σύνολο Ποσοτήτων").Width = CInt(90 * MainForm.X_Ratio)
                    .Columns("Έτος").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Αγορές").Width = CInt(130 * MainForm.X_Ratio)
                    .Columns("Πωλήσεις").Width = CInt(130 * MainForm.X_Ratio)
                    .Columns("Κέρδος").Width = CInt(130 * MainForm.X_Ratio)
                    .Columns("Ποσοστό Κέρδους").Width = CInt(130 * MainForm.X_Ratio)

                    ' The Έτος footer counts rows, that is the years shown, while the three money
                    ' columns are summed. The Σύνολο columns and the margin get no footer total.
                    .Columns("Έτος").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Έτος", "# {0} # "))
                    .Columns("Αγορές").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Αγορές", "{0:0,#.00} € "))
                    .Columns("Πωλήσεις").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πωλήσεις", "{0:0,#.00} € "))
                    .Columns("Κέρδος").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Κέρδος", "{0:0,#.00} € "))

                End If

            End With

        Catch ex As Exception
            ' When there is an inner exception, its full ToString, stack trace included, is added
            ' after the outer message.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & ControlChars.NewLine &
                                                              "Σφάλμα: " & ex.Message & " " &
                                                              If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                                             "Μήνυμα Σφάλματος",
                                                             MessageBoxButtons.OK,
                                                             MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick

        Try

            ' The popup's Tag holds the comma-separated IDs of the chosen services. An empty Tag
            ' stops here, before any wait form is shown.
            If Popup_Yphresies.Tag.ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει καμία Υπηρεσία", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' The wait form is shown only if it is not already up, because Restore Layout reaches
            ' this handler through PerformClick while its own wait form is visible.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Call Fr_Load_SQL_Query()

        Catch ex As Exception

            ' The wait form is closed before the message box so the error prompt is the only
            ' window left for the user to answer.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            ' Unbinding after a failure keeps the grid from showing the previous query's rows as
            ' if they were current.
            Grid_List.DataSource = Nothing

            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & ControlChars.NewLine &
                                                              "Σφάλμα: " & ex.Message & " " &
                                                              If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                                             "Μήνυμα Σφάλματος",
                                                             MessageBoxButtons.OK,
                                                             MessageBoxIcon.Error)
        Finally
            ' On success this Finally is what closes the wait form, including the one Restore
            ' Layout opened, since both use SplashScreenManager1.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' Renewals are joined to their subscriptions and services and grouped by renewal year. The
    ''' Αγορές Β subquery runs once per group and reads the year through YEAR(MIN(hm_ananewshs)),
    ''' since every date in a group shares one year. Σύνολο Ανανεώσεων skips 'Πίστωση' rows, while
    ''' the quantity and money sums include them. A subscription of a chosen service with no renewal
    ''' still passes the WHERE and falls into a group whose year is NULL. No message is shown here,
    ''' so any exception reaches the caller's Catch.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()

        Dim Yphresies_IDs As New List(Of String)
        ' Each comma part is trimmed and must parse as Long, or it is dropped. Kept IDs are
        ' rewritten from the parsed value, so " 7" becomes "7", and only integers and commas go
        ' into the SQL text.
        For Each ID_Part As String In Popup_Yphresies.Tag.ToString.Split(","c)
            Dim ID_Value As Long
            ' The same ID list fills both IN clauses of the query: the outer WHERE that picks
            ' subscriptions, and the inner one that picks the split items behind Αγορές Β.
            If Long.TryParse(ID_Part.Trim, ID_Value) Then Yphresies_IDs.Add(ID_Value.ToString)
        Next

        ' Worked example: sales 1000, Αγορές Α 600 and Αγορές Β 100 give purchases 700, profit 300
        ' and margin 0.3. In MySQL a year with zero sales divides by zero and the margin comes
        ' back NULL.
        ' Αγορές Β sums the year's purchases of the split items of the checked services renewed in
        ' that year, each item once.
        Dim SQL_Query As String = "SET SESSION group_concat_max_len = 1000000;
            SELECT
                `Έτος`,
                `Σύνολο Ανανεώσεων`,
                `Σύνολο Ποσοτήτων`,
                `Αγορές Α` + `Αγορές Β`                             AS `Αγορές`,
                `Πωλήσεις`,
                `Πωλήσεις` - (`Αγορές Α` + `Αγορές Β`)              AS `Κέρδος`,
                (`Πωλήσεις` - `Αγορές Α` - `Αγορές Β`) / `Πωλήσεις` AS `Ποσοστό Κέρδους`

            FROM (
                SELECT
                    YEAR(ananewseis.hm_ananewshs)                                          AS `Έτος`,
                    IFNULL(COUNT(IF(ananewseis.typos_ananewshs <> 'Πίστωση', 1, NULL)), 0) AS `Σύνολο Ανανεώσεων`,
                    IFNULL(SUM(ananewseis.posothta), 0)                                    AS `Σύνολο Ποσοτήτων`,
                    IFNULL(SUM(ananewseis.synolo_pwlhshs), 0)                              AS `Πωλήσεις`,
                    IFNULL(SUM(ananewseis.synolo_agoras), 0)                               AS `Αγορές Α`,

                    (SELECT IFNULL(SUM(timh_agoras), 0) FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores WHERE YEAR(hm_agoras) = YEAR(MIN(ananewseis.hm_ananewshs)) AND nr01_eidous IN (SELECT y2.nr01_eidous_katakermatismou FROM [DEM_DB].m0_syndromes_ananewseis AS a2 JOIN [DEM_DB].m0_syndromes AS s2 ON a2.nr01_syndromhs = s2.nr01 JOIN [DEM_DB].m0_syndromes_yphresies AS y2 ON s2.nr01_yphresias = y2.nr01 WHERE y2.nr01 IN (" & String.Join(",", Yphresies_IDs) & ") AND YEAR(a2.hm_ananewshs) = YEAR(MIN(ananewseis.hm_ananewshs)))) AS `Αγορές Β` 

                FROM [DEM_DB].m0_syndromes                  AS `syndromes`
                LEFT JOIN [DEM_DB].m0_syndromes_ananewseis  AS `ananewseis`  ON syndromes.nr01           = ananewseis.nr01_Syndromhs
                LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `yphresies`   ON syndromes.nr01_yphresias = yphresies.nr01

                WHERE yphresies.nr01 IN (" & String.Join(",", Yphresies_IDs) & ")
                GROUP BY YEAR(ananewseis.hm_ananewshs)
                ) AS Table1"

        ' A DataSet rejects a second table with the same name, so the previous result is removed
        ' before the new one is added, and the grid is then rebound to the new table's
        ' DefaultView.
        If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")

        TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SQL_Query, "View_Main"))

        Grid_List.DataSource = TMP_DataSet.Tables("View_Main").DefaultView
        GV_List.RefreshData()

    End Sub

    ''' <summary>
    ''' Deletes the saved layout of every view in the grid's view collection, under this form's
    ''' name, then rebuilds the view and reloads the data.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            ' DoEvents lets the wait form paint before the deletes and the rebuild hold up the UI
            ' thread.
            Application.DoEvents()

            ' Unchecking the find checkbox raises its CheckedChanged handler, which clears the
            ' find text and hides the panel in both views.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            For Each GridView_Child In Grid_List.ViewCollection

                ' The view's Name is the key its layout was stored under, and DirectCast requires
                ' each view in the collection to be a BandedGridView.
                Mod_SQL_Functions.Delete_Grid_Layout(Me.Name, DirectCast(GridView_Child, BandedGridView).Name)

            Next

            ' The rebuild reads the stored layout, so it has to come after the deletes for the
            ' defaults to take effect.
            Call Fr_Arxikopoihsh_View_Main()

            ' The rebuild leaves the grid unbound, so the data is reloaded through the Refresh
            ' handler, which also applies its empty-selection check.
            Call BTN_Refresh.PerformClick()

        Catch ex As Exception

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & ControlChars.NewLine &
                                                              "Σφάλμα: " & ex.Message & " " &
                                                              If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                                             "Μήνυμα Σφάλματος",
                                                             MessageBoxButtons.OK,
                                                             MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' One checkbox drives the find panels of both GV_List and GV_Ananewseis, and Find_Type is
    ''' visible only while they are. Turning it off clears the find text first, so no hidden find
    ''' text keeps rows out.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged

        Try

            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    GV_Ananewseis.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case Else
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    GV_Ananewseis.FindFilterText = ""
                    GV_Ananewseis.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & ControlChars.NewLine &
                                                              "Σφάλμα: " & ex.Message & " " &
                                                              If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                                             "Μήνυμα Σφάλματος",
                                                             MessageBoxButtons.OK,
                                                             MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        ' "1" searches, highlighting matches among all rows, while "2" filters, hiding rows that
        ' do not match. Any other value leaves both views unchanged.
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
                GV_Ananewseis.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
                GV_Ananewseis.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

End Class
