' Builds a read-only banded grid view that lists items with their code, description, factory code,
' serial number and purchase price, and lets the user reset its layout. On load the form first
' sets up the ribbon and a shared checkbox editor, then rebuilds the view, then fills the combos.
' The view's layout is looked up by form name and view name. If stored bytes come back, they are
' restored over the freshly built view; otherwise default colours, widths and summaries are
' applied. The restore button deletes the stored layouts and rebuilds, and cell merge rules are
' reapplied after either branch.
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports System.IO

Partial Public Class Parastatiko_Apo_Excel_Unitron
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The order matters: the checkbox editor is styled and registered in Fr_Load_Defaults before
    ''' Fr_Arxikopoihsh_View_Main creates the two columns that use it as their ColumnEdit.
    ''' </summary>
    Private Sub Parastatiko_Apo_Excel_Unitron_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Processes pending window messages so the form can repaint before the setup work
            ' runs.
            Application.DoEvents()
            Fr_Load_Defaults()
            Fr_Arxikopoihsh_View_Main()
            Fr_Load_Combo_Database_Values()

        Catch ex As Exception
            ' The two setup helpers catch and report their own errors. A failure in one of them
            ' therefore shows its own message and loading still goes on to the next call, so this
            ' handler sees only what escapes the other calls.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Parastatiko_Apo_Excel_Unitron_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the one-time form defaults; unlike the view build, it is not repeated when the layout
    ''' is restored.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try
            'STATUS Bar
            Me.RibbonControl1.ShowToolbarCustomizeItem = False


            'CHKBOX ACTIVE Repository
            Col_Grid_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            ' The three images cover the checked, unchecked and undetermined (null) states of the
            ' boolean columns.
            Col_Grid_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Checkbox.CheckBoxOptions.Style = CheckBoxStyle.SvgToggle1
            ' Registers the editor with the grid so the columns that reference it share a single
            ' instance.
            Grid_List.RepositoryItems.Add(Col_Grid_Checkbox)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the view from nothing each time it runs, so it can be called both on load and after
    ''' a layout reset. Columns and bands are recreated, the stored layout or the defaults are
    ''' applied, and merge rules are set last.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' Detaching the data source and removing the view first means the rebuild starts
            ' empty; GV_List is added back further down.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()
            Dim GRID As BandedGridView = GV_List
            With GRID
                .Name = "View_Main"
                ' Clearing columns and bands keeps repeated calls from duplicating them.
                .Columns.Clear()
                .Bands.Clear()
                ' These flags decide what a saved layout carries, including appearance, data
                ' settings and format rules, and so what RestoreLayoutFromStream brings back
                ' below.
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
                .OptionsCustomization.AllowGroup = False
                ' Shows editor buttons in every cell at all times, not only in the focused one.
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = False
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded 'Group_Summary_Fix_FOOTER_GridGroupSummaryItem!!!
                ' Adjacent cells with equal values are merged only in columns whose AllowMerge is
                ' True, and those are set at the end of this method.
                .OptionsView.AllowCellMerge = True 'KANEI MERGE ME EPOMENI GRAMMI
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed
                ' With editing off, the checkbox columns only display their values and cannot be
                ' toggled.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .GroupPanelText = "Σύρετε ένα κελί για ομαδοποίηση..."
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False


                ' Columns bind by FieldName, so each name must match a column of the data source.
                ' The later .Columns("...") lookups also use these exact strings, and renaming one
                ' means changing every lookup.
                Dim GridColumn_ΜΚ As New BandedGridColumn With {
                    .FieldName = "ΜΚ",
                    .Visible = True
                }

                Dim GridColumn_Enabled As New BandedGridColumn With {
                    .FieldName = "Ενεργό",
                    .Visible = True,
                    .ColumnEdit = Col_Grid_Checkbox
                }

                Dim GridColumn = New BandedGridColumn With {
                    .FieldName = "Παρακολουθεί Serial Number",
                    .Visible = True,
                    .ColumnEdit = Col_Grid_Checkbox
                }

                Dim GridColumn_ID As New BandedGridColumn With {
                    .FieldName = "Κωδικός",
                    .Visible = True
                }

                Dim GridColumn_Name As New BandedGridColumn With {
                    .FieldName = "Περιγραφή",
                    .Visible = True
                }

                Dim GridColumn_KwdMtrias As New BandedGridColumn With {
                    .FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)",
                    .Visible = True
                }

                Dim GridColumn_Serial_Number As New BandedGridColumn With {
                    .FieldName = "Serial Number",
                    .Visible = True
                }

                Dim GridColumn_Timh_Agoras As New BandedGridColumn With {
                    .FieldName = "Τιμή Αγοράς",
                    .Visible = True
                }
                GridColumn_Timh_Agoras.DisplayFormat.FormatType = FormatType.Numeric
                ' For example, with comma grouping, 1234.5 shows as "1,234.50 €".
                GridColumn_Timh_Agoras.DisplayFormat.FormatString = "#,0.00 €"

                Dim GridColumn_DateAdded As New BandedGridColumn With {
                    .FieldName = "Ημ. Καταχώρησης",
                    .Visible = True
                }

                Dim GridColumn_UserAdded As New BandedGridColumn With {
                    .FieldName = "Χρήστης Καταχώρησης",
                    .Visible = True
                }

                Dim GridColumn_DateAlt As New BandedGridColumn With {
                    .FieldName = "Ημ. Τελευταίας Τροποποίησης",
                    .Visible = True
                }

                Dim GridColumn_UserAlt As New BandedGridColumn With {
                    .FieldName = "Χρήστης Τελευταίας Τροποποίησης",
                    .Visible = True
                }

                GridColumn_DateAdded.DisplayFormat.FormatType = FormatType.DateTime
                ' Both date columns use a 24-hour clock, e.g. 14:05:09 rather than 2:05:09.
                GridColumn_DateAdded.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                GridColumn_DateAlt.DisplayFormat.FormatType = FormatType.DateTime
                GridColumn_DateAlt.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"


                Dim GridBand_Basika_stoixeia As New GridBand With {
                    .Caption = "Βασικά Στοιχεία",
                    .Name = "Βασικά Στοιχεία",
                    .VisibleIndex = 0
                }

                ' The band for record metadata starts hidden, so the added and changed dates and
                ' users appear only once the band is shown or a stored layout makes it visible.
                Dim GridBand_Stoixeia_Eggrafis As New GridBand With {
                    .Caption = "Στοιχεία Εγγραφής",
                    .Name = "Στοιχεία Εγγραφής",
                    .VisibleIndex = 2,
                    .Visible = False
                }

                GridBand_Basika_stoixeia.ImageOptions.Image = My.Resources.tag_16x16
                GridBand_Stoixeia_Eggrafis.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view is put back into the grid before bands and columns are attached to it.
                Me.Grid_List.ViewCollection.Add(GRID)
                GRID.Bands.AddRange(New GridBand() {GridBand_Basika_stoixeia, GridBand_Stoixeia_Eggrafis})
                GridBand_Basika_stoixeia.Columns.Add(GridColumn_ΜΚ)
                GridBand_Basika_stoixeia.Columns.Add(GridColumn_Enabled)
                GridBand_Basika_stoixeia.Columns.Add(GridColumn)
                GridBand_Basika_stoixeia.Columns.Add(GridColumn_ID)
                GridBand_Basika_stoixeia.Columns.Add(GridColumn_Name)
                GridBand_Basika_stoixeia.Columns.Add(GridColumn_KwdMtrias)
                GridBand_Basika_stoixeia.Columns.Add(GridColumn_Serial_Number)
                GridBand_Basika_stoixeia.Columns.Add(GridColumn_Timh_Agoras)

                GridBand_Stoixeia_Eggrafis.Columns.Add(GridColumn_DateAdded)
                GridBand_Stoixeia_Eggrafis.Columns.Add(GridColumn_UserAdded)
                GridBand_Stoixeia_Eggrafis.Columns.Add(GridColumn_DateAlt)
                GridBand_Stoixeia_Eggrafis.Columns.Add(GridColumn_UserAlt)

                'RESTORE
                'RESTORE GRID LAYOUT FROM DATABASE, BASED ON FORM NAME AND GRID NAME
                Dim bytes As Byte() = Load_Grid_Layout(Me.Name, .Name)
                ' Nothing returned means no stored layout, so the defaults below are applied. When
                ' bytes do come back, the restored layout replaces the appearance, widths and
                ' summaries, and none of the defaults are set.
                If bytes IsNot Nothing Then
                    'APO DB
                    Dim ms As MemoryStream = New MemoryStream(bytes)
                    ' Stored settings are matched onto the columns and bands just created, which
                    ' is why they must exist before this call.
                    GRID.RestoreLayoutFromStream(ms)
                Else
                    'DEFAULT GRID LAYOUT
                    GridBand_Basika_stoixeia.AppearanceHeader.BackColor = Color.Aquamarine
                    ' These colours must be set before the loop, which copies each band's colour
                    ' onto its column headers.
                    GridBand_Stoixeia_Eggrafis.AppearanceHeader.BackColor = Color.SkyBlue

                    ' Centres and bolds each band header, then gives every column header its
                    ' band's colour and centred text. Basic columns get Aquamarine and record
                    ' columns get SkyBlue.
                    For COUNTER = 0 To (.Bands.Count) - 1
                        .Bands(COUNTER).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(COUNTER).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For COUNTER2 = 0 To (.Bands(COUNTER).Columns.Count) - 1
                            .Bands(COUNTER).Columns(COUNTER2).AppearanceHeader.BackColor = .Bands(COUNTER).AppearanceHeader.BackColor
                            .Bands(COUNTER).Columns(COUNTER2).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    'WIDTH
                    .Columns("ΜΚ").Width = 60 * MainForm.X_Ratio
                    ' Widths are scaled by MainForm.X_Ratio. For example, with a ratio of 1.5 this
                    ' 50-pixel column becomes 75 wide.
                    .Columns("Ενεργό").Width = 50 * MainForm.X_Ratio
                    .Columns("Παρακολουθεί Serial Number").Width = 110 * MainForm.X_Ratio
                    .Columns("Κωδικός").Width = 70 * MainForm.X_Ratio
                    .Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = 220 * MainForm.X_Ratio
                    .Columns("Περιγραφή").Width = 220 * MainForm.X_Ratio
                    .Columns("Τιμή Αγοράς").Width = 100 * MainForm.X_Ratio
                    .Columns("Serial Number").Width = 100 * MainForm.X_Ratio

                    .Columns("ΜΚ").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδικός").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    ' The hidden band's columns get widths too, so they look right once the band
                    ' is shown.
                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' Footer totals: a row count under ΜΚ, e.g. "# 12 # ", and the summed price,
                    ' e.g. 1234.5 shown as "1,234.50 € ".
                    .Columns("ΜΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))
                    .Columns("Τιμή Αγοράς").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τιμή Αγοράς", "{0:0,#.00} € "))

                    ' Clearing first keeps a rebuild from stacking duplicate group summaries. The
                    ' two items passed with a column appear under that column in group footers.
                    .GroupSummary.Clear()
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", .Columns("ΜΚ"), "# {0} # "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τιμή Αγοράς", .Columns("Τιμή Αγοράς"), "{0:0,#.00} € "))

                    ' This extra item has no column, so its count appears in the group row text,
                    ' e.g. " [Τεμάχια = 3 ] ". ΜΚ is therefore counted twice per group.
                    Dim item1 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
                    item1.FieldName = "ΜΚ"
                    item1.DisplayFormat = " [Τεμάχια = {0} ] "
                    item1.SummaryType = DevExpress.Data.SummaryItemType.Count
                    Dim items As DevExpress.XtraGrid.GridSummaryItem() = New DevExpress.XtraGrid.GridSummaryItem() {item1}
                    .GroupSummary.AddRange(items)
                End If

                'DISALLOW MERGE
                For int_counter = 0 To .Columns.Count - 1
                    ' All columns are first barred from merging, then only the listed ones are
                    ' allowed. Because this runs after the restore, it overrides any merge
                    ' settings a stored layout carried. Serial numbers, dates and users never
                    ' merge.
                    .Columns(int_counter).OptionsColumn.AllowMerge = DefaultBoolean.False
                Next

                'ALLOW MERGE
                .Columns("ΜΚ").OptionsColumn.AllowMerge = DefaultBoolean.True
                .Columns("Ενεργό").OptionsColumn.AllowMerge = DefaultBoolean.True
                .Columns("Κωδικός").OptionsColumn.AllowMerge = DefaultBoolean.True
                .Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").OptionsColumn.AllowMerge = DefaultBoolean.True
                .Columns("Περιγραφή").OptionsColumn.AllowMerge = DefaultBoolean.True
                .Columns("Τιμή Αγοράς").OptionsColumn.AllowMerge = DefaultBoolean.True
                .Columns("Παρακολουθεί Serial Number").OptionsColumn.AllowMerge = DefaultBoolean.True
            End With
        Catch ex As Exception
            ' Failures during the rebuild are reported here and do not reach the calling handler's
            ' Catch.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid to its default look by deleting the stored layout of every view in the grid
    ''' and rebuilding the view.
    ''' </summary>
    Private Sub BTN_Layout_Restore_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Layout_Restore.ItemClick
        Try
            ' The wait form is shown only when it is not already on screen, so a second click
            ' while it is up does not open it twice.
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' Lets the wait form paint its description before the deletes and the rebuild run.
            Application.DoEvents()


            ' The find option is switched off as part of the reset.
            Chk_Show_Find.Checked = False

            'DELETE LAYOUT FROM DATABASE, BASED ON FORM NAME AND GRID NAME
            For Each Mini_GRID As BandedGridView In Grid_List.ViewCollection
                ' Every view in the collection is cast to BandedGridView. Deleting before the
                ' rebuild lets the layout lookup in Fr_Arxikopoihsh_View_Main come back empty, so
                ' the defaults branch is applied.
                Delete_Grid_Layout(Me.Name, Mini_GRID.Name)
            Next

            Fr_Arxikopoihsh_View_Main()

        Catch ex As Exception
            ' The wait form is closed before the message box so the error is not left behind it.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and after the Catch; the visibility check stops a second close when
            ' the Catch has already closed the form.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub


End Class
