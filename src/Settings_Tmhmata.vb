' Shows the rows of m0_users_tmhmata in a read-only banded DevExpress grid, with the users linked
' to each row gathered into one text column, and lets the user refresh, filter, export, copy, and
' add, edit or remove rows through the Settings_Tmhmata_Add_Edit dialog. On load the view is
' rebuilt from scratch, then a stored layout is restored or defaults are applied, and only then
' does the refresh run the SQL into the "View_Main" table of TMP_DataSet, which the grid is bound
' to. The refresh stores the SQL template in Query_GV_List. After a dialog closes with OK, add and
' edit reuse that template to fetch just the affected row and patch the bound table in place
' rather than reloading everything. Named row filters are kept per user and per form in
' m0_settings_layout_filters. Each view's layout is saved under its view name when the form closes
' and deleted by Restore Layout.
#Region "Imports"

Imports System.ComponentModel
Imports System.IO
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen

#End Region

Public Class Settings_Tmhmata
#Region "Dim"
    '/// ----------------------------
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Culture objects built once per form instance, one for the "el-GR" culture and one for
    ''' "En-Us".
    ''' </summary>
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Holds every table the form works with, each under a fixed name: "View_Main" for the grid,
    ''' "Filters" for the saved row filters and "View_Main_Edited_Rows" for the single row re-read
    ''' after an add or edit.
    ''' </summary>
    Private ReadOnly TMP_DataSet As DataSet = New DataSet()
    ''' <summary>
    ''' Remembers the "copy headers" check state, because the row popup menu and its check item are
    ''' rebuilt each time the menu opens.
    ''' </summary>
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' Stays empty until the first refresh stores the SQL template here; edit and remove refuse to
    ''' run while it is empty, and Fr_Search_After_Add_Edit_GV_List fills its placeholders again.
    ''' </summary>
    Private Query_GV_List As String = ""

    ''' <summary>
    ''' Table name passed to the record lock and unlock calls and used in the DELETE statement, so
    ''' all three act on the same table.
    ''' </summary>
    Private SQL_Table_Name As String = "m0_users_tmhmata"

    ''' <summary>
    ''' Check editor that maps the stored text "T" to checked, "F" to unchecked and "Pending" to the
    ''' grayed third state, because AllowGrayed is on.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As RepositoryItemCheckEdit = New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}
    '/// ----------------------------

#End Region

    ''' <summary>
    ''' The designer builds the controls first; only then can handlers be attached to GV_List.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' The filter panel handler is attached here by AddHandler, while every other grid event is
        ' bound with a Handles clause.
        AddHandler GV_List.CustomDrawFilterPanel, AddressOf GV_List_CustomDrawFilterPanel

    End Sub

#Region "Form Load"
    ''' <summary>
    ''' Runs the setup steps in a fixed order: ribbon defaults, the saved filter list (so the lookup
    ''' has data before it can be shown), the grid view build (which clears the data source and
    ''' columns), and finally the refresh that binds data to the freshly built columns. An exception
    ''' in any step stops the rest and is shown in one message box.
    ''' </summary>
    Private Sub Settings_Tmhmata_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Lets pending window messages run so the form can paint before the slower setup and
            ' SQL work.
            System.Windows.Forms.Application.DoEvents()

            Fr_Load_Defaults()

            Fr_Load_Row_Filters()

            Fr_Arxikopoihsh_View_Main()

            '/// KALESMA TOY BTN_Refresh GIA NA EMFANISTOYN TA DEDOMENA SE OLOYS TOYS GRIDS.
            BTN_Refresh.PerformClick()
            '/// KALESMA TOY BTN_Refresh GIA NA EMFANISTOYN TA DEDOMENA SE OLOYS TOYS GRIDS.

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_Tmhmata_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fr_Load_Defaults()

        Try

            ' Hides the ribbon's toolbar customise item; RibbonControl1_ShowCustomizationMenu also
            ' hides the matching menu entry.
            RibbonControl1.ShowToolbarCustomizeItem = False

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the single banded view from nothing, so the same call serves the first load and
    ''' Restore Layout. It clears the old binding, views, columns and bands, sets the view options,
    ''' creates two bands with four columns each, and then either restores the user's stored layout
    ''' for this form and view name or applies the hard-coded widths, colours and summaries. The
    ''' column FieldName values must match the SQL aliases in Fr_Load_SQL_Query exactly, or the
    ''' columns stay empty.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try

            '/// ----------------------------------------------------------------------------------------------------------
            Grid_List.DataSource = Nothing                                      '/// To Reset Correct
            ' Clearing the binding and the view collection first means no columns or bands from an
            ' earlier build are left behind when Restore Layout calls this again.
            Grid_List.ViewCollection.Clear()                                    '/// To Reset Correct
            Dim Grid_View_Temp As BandedGridView = GV_List
            ' "View_Main" serves as the key for the stored layout and as the case tested in
            ' GV_List_PopupMenuShowing; renaming it orphans saved layouts and drops the custom
            ' menu items.
            Grid_View_Temp.Name = "View_Main"                                        '/// <---

            ' Columns and bands are cleared on the view object itself, since the view instance is
            ' reused rather than recreated.
            Grid_View_Temp.Columns.Clear()
            Grid_View_Temp.Bands.Clear()

            ' Turning on all these Store flags makes SaveLayoutToStream at closing include
            ' appearance, visual, data and format-rule settings, so RestoreLayoutFromStream can
            ' bring back band colours and summaries as well as positions.
            Grid_View_Temp.OptionsLayout.StoreAllOptions = True                 '/// Save Layout Default = false
            Grid_View_Temp.OptionsLayout.Columns.StoreAppearance = True         '/// Save Layout Default = false
            Grid_View_Temp.OptionsLayout.StoreVisualOptions = True              '/// Save Layout Default = false
            Grid_View_Temp.OptionsLayout.StoreAppearance = True                 '/// Save Layout Default = false
            Grid_View_Temp.OptionsLayout.StoreDataSettings = True               '/// Save Layout Default = false
            Grid_View_Temp.OptionsLayout.StoreFormatRules = True                '/// Save Layout Default = false

            Grid_View_Temp.Appearance.FocusedRow.ForeColor = Color.Blue

            ' With PrintDetails on, printing and exporting also include detail rows.
            Grid_View_Temp.OptionsPrint.PrintDetails = True     '/// Option otan ano<ixei to masteredit to eswteriko griid na emfanistei

            Grid_View_Temp.OptionsCustomization.AllowColumnMoving = True       '/// Allow Moving Columns Ο χρήστης μπορεί να αλλάξει την θέση μιας στήλης σύροντας με το mouse στο καινούριο σημείο.
            Grid_View_Temp.OptionsCustomization.AllowSort = True                '/// True Allow user to change source.
            ' Filtering starts off; Chk_Show_Row_Filters_CheckedChanged switches it on together
            ' with the auto filter row.
            Grid_View_Temp.OptionsCustomization.AllowFilter = False             '/// True Allow user to change filter.
            Grid_View_Temp.OptionsCustomization.AllowGroup = True               '/// Ο χρήστης μπορεί να τραβήξει μια επικεφαλίδα στο group panel για να ομαδοποίησει.

            ' Editor buttons are always drawn, not only in the focused cell.
            Grid_View_Temp.OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
            ' Column widths are fixed values, either from the stored layout or from the defaults
            ' set further down, instead of being stretched to fill the grid.
            Grid_View_Temp.OptionsView.ColumnAutoWidth = False                  '/// True: The column's width will be calculated in accordance with the column's caption, values or the appearance settings (font size, image, etc.).
            Grid_View_Temp.OptionsView.RowAutoHeight = True
            Grid_View_Temp.OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

            Grid_View_Temp.OptionsView.ShowFooter = True                        '/// <--
            Grid_View_Temp.OptionsView.ShowGroupPanel = True                    '/// <--
            Grid_View_Temp.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded

            Grid_View_Temp.OptionsView.AllowCellMerge = False
            '/// ----------------------------------------------------------------------------------------------------------

            Grid_View_Temp.OptionsView.EnableAppearanceEvenRow = True           '/// o ηχωρισμος των γραμμμων -zebra pattern -

            Grid_View_Temp.OptionsMenu.ShowGroupSummaryEditorItem = False       '/// To disapear option of delete sumary
            Grid_View_Temp.OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False

            Grid_View_Temp.OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False

            Grid_View_Temp.OptionsMenu.EnableFooterMenu = False                 '/// Αφαιρώ το menu από τα footer του master και των details
            Grid_View_Temp.OptionsMenu.ShowConditionalFormattingItem = False    '/// απενερχεται το conditional formating

            Grid_View_Temp.OptionsFind.ShowFindButton = False                   '/// Show the "Find" button within the Find Panel to ensure the Find Panel will be visible even when .ShowCloseButton is set to True
            ' The find panel is off at build time; Chk_Show_Find_CheckedChanged shows it by
            ' setting AlwaysVisible.
            Grid_View_Temp.OptionsFind.AllowFindPanel = False                   '/// Use the View.AllowFindPanel to allow the Find Panel. Use the structure's  Visible property to show or hide the Find Panel.

            Grid_View_Temp.OptionsFind.ShowCloseButton = False                  '/// True: This enables the close button.
            Grid_View_Temp.OptionsFind.Behavior = FindPanelBehavior.Search
            Grid_View_Temp.OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And

            Grid_View_Temp.OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused '/// EditorShowMode on focused row
            ' The grid never edits data itself; every change goes through the add/edit dialog and
            ' the grid's table is then patched from the database.
            Grid_View_Temp.OptionsBehavior.Editable = False  '/// Use the View.OptionsBehavior.Editable option to get the View editor to be always read-only.
            Grid_View_Temp.OptionsBehavior.ReadOnly = False     '/// True: Users cannot modify any View cell value

            ' Cell-range multi-selection lets the copy menu items copy a rectangle of cells
            ' instead of whole rows.
            Grid_View_Temp.OptionsSelection.MultiSelect = True  '/// # Enables copy command.
            Grid_View_Temp.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect    '/// # Enables copy command.

            '/// Copy and Paste.
            Grid_View_Temp.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            ' Headers are left out of copies until the user ticks the "copy headers" menu item
            ' handled by OnHeaders_Enabled_ItemCheck.
            Grid_View_Temp.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
            '/// Copy and Paste.

            Dim Tmhma_Grid_Band_Column As BandedGridColumn = New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
            ' Each FieldName repeats a column alias from the SELECT in Fr_Load_SQL_Query; the text
            ' is both the binding key and the lookup name used by Columns.Item below.
            Dim Description_Grid_Band_Column As BandedGridColumn = New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
            Dim Color_Grid_Band_Column As BandedGridColumn = New BandedGridColumn With {.FieldName = "Χρώμα", .Visible = True}
            Dim Tmhma_Users_Grid_Band_Column As BandedGridColumn = New BandedGridColumn With {.FieldName = "Χρήστες Τμήματος", .Visible = True}

            Dim Remfdate_Band_Column As BandedGridColumn = New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
            Dim Remfuser_Band_Column As BandedGridColumn = New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
            Dim Remdate_Band_Column As BandedGridColumn = New BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
            Dim Remuser_Band_Column As BandedGridColumn = New BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}

            '/// Format of columns.
            Remfdate_Band_Column.DisplayFormat.FormatType = FormatType.DateTime
            ' Both date columns come from CAST(... AS DATETIME) in the SQL, so they show here as
            ' day/month/year with 24-hour time, e.g. 07/03/2024 14:05:09.
            Remfdate_Band_Column.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            Remdate_Band_Column.DisplayFormat.FormatType = FormatType.DateTime
            Remdate_Band_Column.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            '/// Format of columns.

            Dim Data_Band As GridBand = New GridBand With {.Caption = "Στοιχεία Τμημάτων", .Name = "Στοιχεία Τμημάτων", .VisibleIndex = 0}
            ' Two bands: the data columns first (VisibleIndex 0), then the record stamp columns
            ' (VisibleIndex 1).
            Dim Record_Info_Band As GridBand = New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 1, .Visible = True}

            Data_Band.ImageOptions.Image = My.Resources.colors_16x16
            Record_Info_Band.ImageOptions.Image = My.Resources.Record_Info_16x16

            ' The view is put back into the collection cleared above before bands and columns are
            ' attached.
            Grid_List.ViewCollection.Add(Grid_View_Temp)
            ' Bands must belong to the view before columns are added to them, so that each column
            ' joins this view's column collection and Columns.Item can find it by field name.
            Grid_View_Temp.Bands.AddRange(New GridBand() {Data_Band, Record_Info_Band})

            '/// Λειτουργία αυτού, είναι πως στην αρχή θα φορτωθούν όλες, μερικές βγάζει μερικές.
            Data_Band.Columns.Add(Tmhma_Grid_Band_Column)
            ' The first four columns go in the data band and the four entry/modification stamps in
            ' the record info band.
            Data_Band.Columns.Add(Description_Grid_Band_Column)
            Data_Band.Columns.Add(Color_Grid_Band_Column)
            Data_Band.Columns.Add(Tmhma_Users_Grid_Band_Column)

            Record_Info_Band.Columns.Add(Remfdate_Band_Column)
            Record_Info_Band.Columns.Add(Remfuser_Band_Column)
            Record_Info_Band.Columns.Add(Remdate_Band_Column)
            Record_Info_Band.Columns.Add(Remuser_Band_Column)
            '/// Λειτουργία αυτού, είναι πως στην αρχή θα φορτωθούν όλες, μερικές βγάζει μερικές.

            '/// --- Apply Current Users Layout Options From Data_Base.
            Dim Layout_Stream_Bytes As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, Grid_View_Temp.Name)
            ' A stored layout for this form and view name wins over all the defaults below; when
            ' none is returned (Nothing), the defaults are applied instead, and they are later
            ' saved at closing as the first stored layout.
            If Layout_Stream_Bytes IsNot Nothing Then
                Dim MemoryStream_View_Main As MemoryStream = New MemoryStream(Layout_Stream_Bytes)
                ' The stored bytes come from SaveLayoutToStream at closing, so they carry the
                ' appearance and summaries stored there as well as column order and widths.
                Grid_View_Temp.RestoreLayoutFromStream(MemoryStream_View_Main)

            Else

                ' Default band header colours; the column loop below copies them to each column
                ' header, and the footer drawing handlers paint with the column header colour.
                Data_Band.AppearanceHeader.BackColor = Color.Aquamarine
                Record_Info_Band.AppearanceHeader.BackColor = Color.LightBlue

                ' Each band header is centred and bolded, then each column header in that band
                ' takes the band's colour and centring, so a column's header colour always matches
                ' the band it sits in by default.
                For i As Integer = 0 To Grid_View_Temp.Bands.Count - 1
                    Grid_View_Temp.Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Grid_View_Temp.Bands(i).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold

                    For e As Integer = 0 To Grid_View_Temp.Bands(i).Columns.Count - 1
                        ' GV_List_CustomDrawColumnHeader reuses this copied colour when the column
                        ' is shown in the customisation form.
                        Grid_View_Temp.Bands(i).Columns.Item(e).AppearanceHeader.BackColor = Grid_View_Temp.Bands(i).AppearanceHeader.BackColor
                        Grid_View_Temp.Bands(i).Columns.Item(e).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Next
                Next i

                ' Default widths are scaled by MainForm.X_Ratio; for example a ratio of 1.25 turns
                ' the 80 of "Κωδ." into 100.
                Grid_View_Temp.Columns.Item("Κωδ.").Width = 80 * MainForm.X_Ratio
                Grid_View_Temp.Columns.Item("Περιγραφή").Width = 200 * MainForm.X_Ratio
                Grid_View_Temp.Columns.Item("Χρώμα").Width = 110 * MainForm.X_Ratio
                Grid_View_Temp.Columns.Item("Χρήστες Τμήματος").Width = 500 * MainForm.X_Ratio
                Grid_View_Temp.Columns.Item("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                Grid_View_Temp.Columns.Item("Χρήστης Καταχώρησης").Width = 120 * MainForm.X_Ratio
                Grid_View_Temp.Columns.Item("Ημ. Τροποποίησης").Width = 120 * MainForm.X_Ratio
                Grid_View_Temp.Columns.Item("Χρήστης Τροποποίησης").Width = 120 * MainForm.X_Ratio

                Grid_View_Temp.Columns.Item("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Grid_View_Temp.Columns.Item("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                '/// --- des default paramaters.

                '/// Summary of grid.
                Grid_View_Temp.Columns.Item("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                '/// out group summary.
                Grid_View_Temp.GroupSummary.Clear()
                ' The group summary is cleared first so a rebuild never adds a second counter;
                ' like the total summary, it counts "Κωδ." values, so a group of 12 rows shows "#
                ' 12 # " in its footer.
                Grid_View_Temp.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", Grid_View_Temp.Columns.Item("Κωδ."), "# {0} # "))
                '/// out group summary.
                '/// Summary of grid.    

            End If
            '/// --- Apply Current Users Layout Options From Data_Base.

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Ribbon | BarButtonItem | Refresh Grid."
    ''' <summary>
    ''' Shows the wait form only if none is up yet, so this also works when called through
    ''' PerformClick from load or from Restore Layout while their wait form is showing. The Finally
    ''' block closes it whether or not the load fails, which means a caller's wait form is already
    ''' gone when this returns.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick

        Try
            If Me.SplashScreenManager1.IsSplashFormVisible = False Then
                Me.SplashScreenManager1.ShowWaitForm()
            End If
            Me.SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' The query runs synchronously on the UI thread; the wait form is the only feedback
            ' during it.
            Fr_Load_SQL_Query()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closed here in Finally, so an exception inside Fr_Load_SQL_Query (which shows its
            ' own message) still leaves no wait form hanging.
            If Me.SplashScreenManager1.IsSplashFormVisible = True Then
                Me.SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds the list query as a template with [%%WHERE%%], [%%HAVING%%], [%%GROUP%%] and
    ''' [%%ORDER%%] tokens, keeps the template in Query_GV_List for the add/edit re-query, fills the
    ''' tokens for the full list, and swaps the result in as the "View_Main" table bound to the
    ''' grid. The LEFT JOINs keep rows that have no linked users, and GROUP_CONCAT joins the users'
    ''' nicknames with " / ", e.g. two linked users A and B give "A / B", while no users give NULL.
    ''' A stored colour of 0 comes back as an empty string, which GV_List_RowCellStyle then leaves
    ''' unpainted.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()

        Try

            '/// ----------------------------------------------------------------------------------------------------------
            '/// SQL Statement.
            Query_GV_List = "SELECT
                    tmhmata.nr01                                                        AS `Κωδ.`,
                    tmhmata.perigrafh                                                   AS `Περιγραφή`,
                    IF(tmhmata.xrwma=0, '', tmhmata.xrwma)                              AS `Χρώμα`,
                    GROUP_CONCAT(users.nickname SEPARATOR ' / ')                        AS `Χρήστες Τμήματος`,
                    CAST(CONCAT(tmhmata.remfdate, ' ', tmhmata.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                    tmhmata.remfuser                                                    AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(tmhmata.remdate, ' ', tmhmata.remtime) AS DATETIME)     AS `Ημ. Τροποποίησης`,
                    tmhmata.remuser                                                     AS `Χρήστης Τροποποίησης`

                FROM [DEM_DB].m0_users_tmhmata          AS `tmhmata`
                LEFT JOIN [DEM_DB].m0_users_per_tmhma   AS `users_per_tmhma` ON tmhmata.nr01                  = users_per_tmhma.m0_tmhmata_nr01
                LEFT JOIN [DEM_DB].m0_users             AS `users`           ON users_per_tmhma.m0_users_nr01 = users.nr01 
                
                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"
            '/// SQL Statement.
            '/// ----------------------------------------------------------------------------------------------------------

            '/// ----------------------------------------------------------------------------------------------------------
            '/// Replace statement words with actual values.
            Dim Grid_List_SQL_Query_TEMP As String = Query_GV_List

            ' The full list has no WHERE, HAVING or ORDER; only the grouping is filled in.
            Grid_List_SQL_Query_TEMP = Grid_List_SQL_Query_TEMP.Replace("[%%WHERE%%]", "")
            Grid_List_SQL_Query_TEMP = Grid_List_SQL_Query_TEMP.Replace("[%%HAVING%%]", "")
            ' Grouping by the key collapses the joined user rows back to one row per key, which
            ' GROUP_CONCAT needs to build the user list.
            Grid_List_SQL_Query_TEMP = Grid_List_SQL_Query_TEMP.Replace("[%%GROUP%%]", "GROUP BY tmhmata.nr01")
            Grid_List_SQL_Query_TEMP = Grid_List_SQL_Query_TEMP.Replace("[%%ORDER%%]", "")
            '/// Replace statement words with actual values.
            '/// ----------------------------------------------------------------------------------------------------------

            '/// SQL Load.
            If TMP_DataSet.Tables.Contains("View_Main") = True Then
                ' DataSet.Tables.Add throws on a duplicate table name, so the previous "View_Main"
                ' is removed before the new one is added.
                TMP_DataSet.Tables.Remove("View_Main")
            End If

            ' The new table is looked up by the name "View_Main" on the next line and by Select
            ' calls in edit and remove, so the name given to RETURN_TABLE must stay the same.
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Grid_List_SQL_Query_TEMP, "View_Main"))
            ' Rebinding to the new table replaces the previous rows wholesale.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
            '/// SQL Load.

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "Ribbon | BarButtonItem | Restore_Layout."
    ''' <summary>
    ''' Resets the form to its built-in layout: turns off find and row filters, deletes the stored
    ''' layout of every view in the grid, rebuilds the view (which then finds no stored layout
    ''' unless the loader still returns one) and reloads the data. The nested refresh closes the
    ''' wait form itself, so both the Catch and the Finally check visibility before closing it.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

        Try

            If Me.SplashScreenManager1.IsSplashFormVisible = False Then
                Me.SplashScreenManager1.ShowWaitForm()
            End If
            Me.SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            ' Lets the wait form paint before the layout work starts.
            Application.DoEvents()

            ' Unchecking raises the CheckedChanged handlers, which clear the find text, hide the
            ' filter row and clear column filters before the rebuild.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Layouts are deleted per view name, matching the per-view keys saved at closing.
            For Each tmp_GView As BandedGridView In Grid_List.ViewCollection
                Mod_SQL_Functions.Delete_Grid_Layout(Me.Name, tmp_GView.Name)
            Next

            '/// Εφαρμόζει το default layout, βάζοντας από την αρχή τις μεταβλητές αρχικοποίησης της φόρμας.
            Fr_Arxikopoihsh_View_Main()

            '/// Αφού εφαμοσστεί το default layout, ξαναφτιάχνω τα δεδομένα.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the error box so the message is not shown while the
            ' wait form is still up.
            If Me.SplashScreenManager1.IsSplashFormVisible = True Then
                Me.SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.SplashScreenManager1.IsSplashFormVisible = True Then
                Me.SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub

#End Region

#Region "Search - (Show/Hide - Mark/Filter) || Behavior - (Find In / Mark All)."
    ''' <summary>
    ''' Shows or hides the find panel together with the Find_Type selector; hiding also clears the
    ''' search text, so rows hidden by a filter-mode search come back.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged

        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case False
                    ' The text is cleared before hiding, so a search left active cannot keep
                    ' filtering the grid with the panel gone.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Switches the find panel between highlighting matches ("1", Search) and hiding non-matching
    ''' rows ("2", Filter); any other value leaves the behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        ' EditValue.ToString() assumes a value is set; the keys compared are the strings "1" and
        ' "2".
        Select Case Find_Type.EditValue.ToString()
            Case "1"    '/// Mark.
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"    '/// Filter.
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

#End Region

#Region "Show - Hide | Row_FIlters."
    ''' <summary>
    ''' Shows or hides the saved-filter lookup, its menu and the grid's auto filter row together.
    ''' Showing re-applies the filter still selected in the lookup, because the lookup's value is
    ''' kept while it is hidden; hiding clears all column filters but keeps the lookup's selection.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged

        Try

            Select Case Chk_Show_Row_Filters.Checked
                Case True

                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                    ' User filtering is only allowed while the filter row is visible, matching
                    ' AllowFilter = False from the view build.
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' A selection of "-1" maps to the empty filter text of the "[Χωρίς Φίλτρο]"
                    ' row, so re-showing with that choice leaves the grid unfiltered.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        '/// Apply Row Filter.
                        Dim Dt_Row As Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = Dt_Row("Filter").ToString()
                        '/// Apply Row Filter.
                    End If

                Case False
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

                    ' Hiding turns user filtering back off, so no filter can stay in effect with
                    ' the filter tools hidden.
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()

            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the saved filters of the current user for this form into the lookup's data source.
    ''' The UNION adds a fixed first row with key "-1" and an empty Filter string, which works as a
    ''' "no filter" choice and is refused by update and rename. The selection is reset to Nothing
    ''' each time, so callers that want a row selected set it again afterwards.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()

        Try

            ' Filters are scoped by user name and by Me.Name, so each form keeps its own list; the
            ' "Filter" column holds the grid's ActiveFilterString text as saved.
            Dim SQL_Stmt As String = "
				SELECT
					'-1' AS `Κωδ.`,
					'[Χωρίς Φίλτρο]' AS `Όνομα Φίλτρου`,
					'' AS `Filter`
				UNION SELECT
					nr01 AS `Κωδ.`,
					name AS `Όνομα Φίλτρου`,
					Value AS `Filter`
				FROM [DEM_DB].m0_settings_layout_filters
				WHERE Type = 'Filter'
				  AND User = '" & Mod_Functions.EscapeSTR(MainForm.Username) & "'
				  AND Form_Name = '" & Me.Name & "'"

            ' As with "View_Main", the old "Filters" table must be removed before a table with the
            ' same name can be added.
            If TMP_DataSet.Tables.Contains("Filters") = True Then
                TMP_DataSet.Tables.Remove("Filters")
            End If

            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SQL_Stmt, "Filters"))

            ' The lookup shows the filter name but its EditValue is the "Κωδ." key, which edit,
            ' rename and delete send back to the database.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' Columns are generated from the table, then adjusted: the list searches as the user
            ' types on the name column (index 1), the key column is narrowed and the raw filter
            ' text is hidden.
            REP_LUE_Row_Filter.PopulateColumns()

            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' Clearing the selection raises LUE_Row_Filter_EditValueChanged, which removes the
            ' active filter from the grid.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the filter text stored in the selected lookup row to the grid, or removes the grid
    ''' filter when the selection is cleared.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged

        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                ' The row is found through the lookup's own data source by key, so it reflects the
                ' "Filters" table loaded last.
                Dim Dt_Row As Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = Dt_Row("Filter").ToString()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the grid's current filter under a name the user types, reloads the list and selects
    ''' the new entry. Nothing is written when no filter is set or when the input box returns
    ''' Nothing. The stored value is ActiveFilterString, the same text
    ''' LUE_Row_Filter_EditValueChanged later assigns back to the grid.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick

        Try

            '/// Validation.
            If GV_List.ActiveFilterString.ToString() = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            '/// Validation.

            Dim Edit_Box As TextEdit = New TextEdit()
            Dim Input_Box_Args As New XtraInputBoxArgs
            Input_Box_Args.Caption = "Νέο Φίλτρο"
            Input_Box_Args.Prompt = "Όνομα Φίλτρου:"
            Input_Box_Args.Editor = Edit_Box
            Input_Box_Args.DefaultButtonIndex = 0

            ' XtraInputBox.Show returns the editor's value, or Nothing when the box is dismissed
            ' without confirming.
            Dim Result As Object = XtraInputBox.Show(Input_Box_Args)

            If Result IsNot Nothing Then

                ' The entered name goes through Mod_Functions.String_Limit with a limit of 50, and
                ' that result is both stored and used below to find the row again.
                Result = Mod_Functions.String_Limit(Result.ToString(), 50)

                ' The user, name and filter text go through EscapeSTR before being placed in the
                ' SQL; Me.Name and the 'Filter' type are literal values.
                Mod_SQL_Functions.DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & Mod_Functions.EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & Mod_Functions.EscapeSTR(Result.ToString()) & "', 
'" & Mod_Functions.EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' The list is reloaded so the new row and its key exist in the lookup before it is
                ' selected.
                Fr_Load_Row_Filters()

                ' The new filter is found again by its stored name, since its id is not known
                ' here. If two filters share that name, the one with the highest key, the
                ' newest, is selected.
                Dim Dt_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                ' Setting the key raises LUE_Row_Filter_EditValueChanged, which re-applies the
                ' same filter text to the grid.
                LUE_Row_Filter.EditValue = CULng(Dt_Row("Κωδ."))

                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter after a Yes/No confirmation naming it, clears the grid's
    ''' column filters and reloads the list, which also resets the selection to Nothing.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick

        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            ' The displayed name for the confirmation comes from the lookup's data row for the
            ' selected key.
            Dim Dr_Filter As Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            Dim Filter_String As String = Dr_Filter("Όνομα Φίλτρου").ToString()

            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_String & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Deletion is by the selected key, so two filters with the same name never affect
                ' each other.
                Mod_SQL_Functions.DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString() & "'")
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the stored text of the selected filter with the grid's current filter, then
    ''' reloads the list and selects the same key again, since the reload clears the selection.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick

        Try

            ' Nothing selected and the built-in "-1" row are both refused, because the "-1" row
            ' has no stored record to update.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            Dim ID As String = LUE_Row_Filter.EditValue.ToString()

            ' Only the Value column changes; the name and owner stay as they were.
            Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & Mod_Functions.EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & ID & "'")

            Fr_Load_Row_Filters()

            ' Reselecting by key raises LUE_Row_Filter_EditValueChanged, which applies the updated
            ' text to the grid.
            LUE_Row_Filter.EditValue = CULng(ID)

            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Renames the selected saved filter; the same guard as update excludes the "-1" row, an input
    ''' box returning Nothing changes nothing, and the list is reloaded and the key reselected
    ''' afterwards.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            Dim ID As String = LUE_Row_Filter.EditValue.ToString()

            Dim Edit_Box As TextEdit = New TextEdit()
            Dim Input_Box_Args As New XtraInputBoxArgs
            Input_Box_Args.Caption = "Μετονομασία Φίλτρου"
            Input_Box_Args.Prompt = "Νέο Όνομα Φίλτρου:"
            Input_Box_Args.Editor = Edit_Box
            Input_Box_Args.DefaultButtonIndex = 0

            Dim Result As Object = XtraInputBox.Show(Input_Box_Args)

            If Result IsNot Nothing Then

                Result = Mod_Functions.String_Limit(Result.ToString(), 50)

                ' Only the Name column changes, so the stored filter text and the key stay the
                ' same.
                Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & Mod_Functions.EscapeSTR(Result.ToString()) & "' WHERE nr01 = '" & ID & "'")

                Fr_Load_Row_Filters()

                LUE_Row_Filter.EditValue = CULng(ID)

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Export to xlsx."
    ''' <summary>
    ''' Exports the whole grid to an .xlsx file chosen by the user. When more than one view exists
    ''' in the grid, meaning detail views have been created, a MessageControl dialog asks whether to
    ''' export only the main list or the details too; Cancel stops the export. Afterwards it offers
    ''' to open the file if it exists.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        Try

            '/// Validation.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            '/// Validation.

            Dim Msg_Control As MessageControl = New MessageControl
            ' With one view the dialog is skipped, and RDG_Value keeps its default "1", so the
            ' export is data-aware.
            If Grid_List.Views.Count > 1 Then
                Dim Dialog_Look As UserLookAndFeel = New UserLookAndFeel(Me)
                Dialog_Look.SetSkinStyle(SkinStyle.Bezier)
                If XtraDialog.Show(Dialog_Look, Msg_Control, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> Windows.Forms.DialogResult.OK Then
                    Return
                End If
            End If

            '/// -----------------------------------------------------------------------------------------------------------------------
            Dim FileSaveDialog_Temp As XtraSaveFileDialog = New XtraSaveFileDialog
            FileSaveDialog_Temp.Filter = "Excel Documents (.xlsx)|*.xlsx"
            FileSaveDialog_Temp.Title = "Αποθήκευση Αρχείου"
            FileSaveDialog_Temp.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If FileSaveDialog_Temp.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim XlsxExportOptions_Temp As XlsxExportOptions = New XlsxExportOptions
                XlsxExportOptions_Temp.SheetName = "Δεδομένα Λίστας"

                ' ExportSettings.DefaultExportType is a static DevExpress setting, so the mode
                ' chosen here also stays in effect for later grid exports in the same process.
                If Msg_Control.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' The export is taken from Grid_List, not GV_List, so expanded detail views can be
                ' written along with the main view.
                Grid_List.ExportToXlsx(FileSaveDialog_Temp.FileName, XlsxExportOptions_Temp)

                ' The success prompt depends on the file existing after export, not on the export
                ' call alone.
                If Mod_Functions.Check_File_Exists(FileSaveDialog_Temp.FileName) = True Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The path is wrapped in quotes so a folder or file name with spaces is
                        ' passed to the shell as one argument.
                        System.Diagnostics.Process.Start("""" & FileSaveDialog_Temp.FileName & """")
                    End If
                End If

            End If
            '/// -----------------------------------------------------------------------------------------------------------------------

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

#Region "Export to docx."
    ''' <summary>
    ''' Exports only the main view to a single .docx file, keeping row heights, and then offers to
    ''' open the file if it exists.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

        Try

            '/// Validation.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            '/// Validation.

            '/// -----------------------------------------------------------------------------------------------------------------------
            Dim FileSaveDialog_Temp As XtraSaveFileDialog = New XtraSaveFileDialog
            FileSaveDialog_Temp.Filter = "Word Documents (.docx)|*.docx"
            FileSaveDialog_Temp.Title = "Αποθήκευση Αρχείου"
            FileSaveDialog_Temp.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If FileSaveDialog_Temp.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' SingleFile mode writes one continuous document instead of one per page;
                ' KeepRowHeight keeps the grid's auto-sized row heights.
                Dim Docx_Export_Options As DocxExportOptions = New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}

                GV_List.ExportToDocx(FileSaveDialog_Temp.FileName, Docx_Export_Options)

                If Mod_Functions.Check_File_Exists(FileSaveDialog_Temp.FileName) = True Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        System.Diagnostics.Process.Start("""" & FileSaveDialog_Temp.FileName & """")
                    End If
                End If

            End If
            '/// -----------------------------------------------------------------------------------------------------------------------

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#End Region

#Region "Export to pdf."
    ''' <summary>
    ''' Exports the main view to a .pdf with default PDF options and then offers to open the file if
    ''' it exists.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try

            '/// Validation.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            '/// Validation.

            '/// -----------------------------------------------------------------------------------------------------------------------
            Dim FileSaveDialog_Temp As XtraSaveFileDialog = New XtraSaveFileDialog
            FileSaveDialog_Temp.Filter = "PDF Documents (.pdf)|*.pdf"
            FileSaveDialog_Temp.Title = "Αποθήκευση Αρχείου"
            FileSaveDialog_Temp.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If FileSaveDialog_Temp.ShowDialog() = Windows.Forms.DialogResult.OK Then
                GV_List.ExportToPdf(FileSaveDialog_Temp.FileName)

                If Mod_Functions.Check_File_Exists(FileSaveDialog_Temp.FileName) = True Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        System.Diagnostics.Process.Start("""" & FileSaveDialog_Temp.FileName & """")
                    End If
                End If

            End If
            '/// -----------------------------------------------------------------------------------------------------------------------

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#End Region

#Region "Function Changes."
    ''' <summary>
    ''' Hides the "Add or Remove Buttons" entry from the ribbon customisation menu when it opens
    ''' over the mini toolbar. The entry is matched by its localised caption, so it is found under
    ''' whatever language BarLocalizer is using; any error is swallowed so the menu still opens.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.MiniToolbarArea Then
                For Each tmp_BarItem As BarItemLink In e.CustomizationMenu.ItemLinks
                    tmp_BarItem.Visible = If(tmp_BarItem.Caption = BarLocalizer.Active.GetLocalizedString(BarString.AddOrRemoveButtons), False, True)
                Next tmp_BarItem
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' In the column customisation form only, draws each band header with the band's own header
    ''' colour, which the default drawing there would otherwise not use; errors are ignored so
    ''' drawing goes on.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the band handler, for column headers listed in the customisation form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs)
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Replaces the row context menu and trims the column menu. The row menu is only rebuilt when
    ''' the click lands on a real data row and column (RowHandle above -1 excludes group and special
    ''' rows); its items are copy-headers, plain copy, formatted copy, and for the "View_Main" view
    ''' add, edit and a disabled delete. Errors are swallowed so a failing menu does not stop the
    ''' grid.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Dim View_GV_List As GridView = TryCast(sender, GridView)

        Try

            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                Dim Grid_View_Menu As DXSubMenuItem = e.Menu
                ' The default row menu is cleared first, so only the items added below appear.
                Grid_View_Menu.Items.Clear()
                ' The check state comes from Copy_Headers_Enabled, because this item is a new
                ' object each time the menu opens.
                Grid_View_Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                Grid_View_Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                Grid_View_Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                '/// Add Item Conditioning.
                Dim Current_Grid_Name As String = View_GV_List.Name
                ' The record items depend on the view name set in Fr_Arxikopoihsh_View_Main, so
                ' other views would get only the copy items.
                Select Case Current_Grid_Name
                    Case "View_Main"
                        Grid_View_Menu.Items.Add(New DXMenuItem("Προσθήκη Εγγραφής", New EventHandler(AddressOf On_add_GV_List), My.Resources.add_16x16) With {.BeginGroup = True})
                        Grid_View_Menu.Items.Add(New DXMenuItem("Διαχείριση Εγγραφής", New EventHandler(AddressOf On_Edit_GV_List), My.Resources.edit_16x16))
                        ' Deletion is offered here but disabled; it remains reachable through
                        ' BTN_Remove_Record.
                        Grid_View_Menu.Items.Add(New DXMenuItem("Διαγραφή Εγγραφής", New EventHandler(AddressOf On_Remove_GV_List), My.Resources.remove_16x16) With {.Enabled = False})
                End Select
                '/// Add Item Conditioning.

            End If

            If e.MenuType = GridMenuType.Column Then

                Dim Current_Grid_Name As String = View_GV_List.Name
                Select Case Current_Grid_Name
                    Case "View_Main"
                        ' Column chooser and best-fit are taken out of the column header menu for
                        ' the main view.
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                        e.Menu.Remove(GridStringId.MenuColumnBestFit)
                End Select

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives the column customisation form its own background colour and title each time it opens.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        Dim GV_List_custom_form As XtraForm = GV_List.CustomizationForm
        GV_List_custom_form.BackColor = Color.LightYellow
        GV_List_custom_form.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Draws the "Κωδ." total footer cell with a blue 1-pixel frame, the column header colour
    ''' inside and bold 10 pt Tahoma text; all other and hidden columns keep the default drawing.
    ''' Setting Handled stops the grid from drawing over it.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If e.Column.Visible = False Then
                Return
            End If
            ' Only the column that carries the count summary gets the custom look.
            If {"Κωδ."}.Contains(e.Column.FieldName) = False Then
                Return
            End If

            ' Default drawing runs first; the fills below then paint over it.
            e.DefaultDraw()

            '/// Make Bold and FontSize On Custom Summary Cells.
            Dim R As Rectangle = e.Bounds
            ' Shrinking by one pixel on every side leaves a frame; for a 120×20 cell the inner
            ' rectangle is 118×18, so the blue fill shows only as a 1-pixel border.
            R.Inflate(-1, -1)
            Using HighlightItemFont As New Font("Tahoma", 10, FontStyle.Bold), HighlightBackBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)

                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(HighlightBackBrush, R)

                e.Appearance.Font = HighlightItemFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, R)
            End Using
            ' Without Handled the grid would paint its own footer after this one.
            e.Handled = True
            '/// Make Bold and FontSize On Custom Summary Cells.

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the total footer drawing, for the group footer cell of "Κωδ.", with a red frame
    ''' instead of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If e.Column.Visible = False Then
                Return
            End If
            If {"Κωδ."}.Contains(e.Column.FieldName) = False Then
                Return
            End If

            e.DefaultDraw()

            '/// Make Bold and FontSize On Custom Summary Cells.
            Dim R As Rectangle = e.Bounds
            R.Inflate(-1, -1)
            Using HighlightItemFont As New Font("Tahoma", 10, FontStyle.Bold), HighlightBackBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)

                e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                e.Graphics.FillRectangle(HighlightBackBrush, R)

                e.Appearance.Font = HighlightItemFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, R)
            End Using
            e.Handled = True
            '/// Make Bold and FontSize On Custom Summary Cells.

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints the colour column's cell background with the colour whose ARGB integer is stored in
    ''' the cell. The SQL turns a stored 0 into an empty string, which is not numeric, so such cells
    ''' keep the normal background; for example -65536 is 0xFFFF0000 and paints opaque red.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            If e.Column.Visible = False Then
                Return
            End If
            If {"Χρώμα"}.Contains(e.Column.FieldName) = False Then
                Return
            End If

            Select Case e.Column.FieldName

                Case "Χρώμα"

                    If IsNumeric(e.CellValue) Then
                        ' Color.FromArgb(Integer) reads alpha, red, green and blue from the four
                        ' bytes of the number, so the alpha byte must be set for the colour to
                        ' show.
                        e.Appearance.BackColor = Color.FromArgb(CInt(e.CellValue))
                    End If

            End Select

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Blanks the text of the colour column so the cell shows only the colour painted by
    ''' GV_List_RowCellStyle instead of the raw number.
    ''' </summary>
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try
            If {"Χρώμα"}.Contains(e.Column.FieldName) = False Then
                Return
            End If

            ' Only a value of Nothing keeps its display text; any other value, including a
            ' database null, is shown as an empty string.
            If e.Value Is Nothing Then
                Return
            End If

            e.DisplayText = ""

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on a row or a cell opens the edit dialog for the focused row; clicks on
    ''' headers, footers and empty space are ignored.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick

        Try
            Dim Me_E As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            ' The hit test uses the mouse position carried by the event, so it reflects where the
            ' double-click happened.
            Dim Hi_Info As GridHitInfo = TryCast(sender, GridView).CalcHitInfo(Me_E.Location)

            If Hi_Info.InRow OrElse Hi_Info.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Toggles whether copies include column headers and stores the choice in Copy_Headers_Enabled
    ''' so the next rebuilt popup menu shows the same check state.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)

        Dim menuCheckItem_Temp As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)

        If (menuCheckItem_Temp.Checked) Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected cells of the focused view as plain text.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, e As EventArgs)

        Try

            Dim Grid_View_Temp As GridView = TryCast(Grid_List.FocusedView, GridView)

            ' The clipboard mode is set on each copy because the two copy items share the same
            ' view option.
            Grid_View_Temp.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            Grid_View_Temp.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the selected cells of the focused view with formatting.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, e As EventArgs)

        Try

            Dim Grid_View_Temp As GridView = TryCast(Grid_List.FocusedView, GridView)

            Grid_View_Temp.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            Grid_View_Temp.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "Add - Edit - Remove | Record from Grid List."
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

    ''' <summary>
    ''' The ribbon add button and the row menu's add item both lead to Fr_Add_Record_GV_List.
    ''' </summary>
    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Opens the dialog in add mode; on OK with a positive new key, re-reads just that row with the
    ''' stored SQL template, appends it to the bound "View_Main" table and selects and focuses it.
    ''' The dialog is disposed in Finally whatever the outcome.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()

        Try
            ' Do_Edit is set before showing, so the dialog is in add mode.
            Settings_Tmhmata_Add_Edit.Do_Edit = False

            If Settings_Tmhmata_Add_Edit.ShowDialog() = DialogResult.OK Then

                ' Last_Inserted_ID is read from the dialog after it closes with OK; a value of 0
                ' or less skips the grid update.
                Dim New_ID As Long = Settings_Tmhmata_Add_Edit.Last_Inserted_ID

                If New_ID > 0 Then

                    Dim Row_Search_Result As Integer = -1

                    ' The row comes back with the same aliases as the full list, so it fits the
                    ' "View_Main" columns.
                    Fr_Search_After_Add_Edit_GV_List(New_ID.ToString())

                    '/// Insert Updated Row into grid main data source and locate (view) on it.
                    For Each Dtr As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' ImportRow copies the row into the bound table, so the grid shows it
                        ' without a full refresh.
                        TMP_DataSet.Tables("View_Main").ImportRow(Dtr)
                    Next

                    '/// Locate.
                    Row_Search_Result = CType(GV_List, BandedGridView).LocateByDisplayText(0, GV_List.Columns("Κωδ."), New_ID.ToString())

                    ' LocateByDisplayText searches from row 0 on the "Κωδ." column's display text
                    ' and returns a negative handle when nothing matches, e.g. when an active
                    ' filter hides the new row; then no row is selected.
                    If Row_Search_Result >= 0 Then

                        CType(GV_List, BandedGridView).ClearSelection()
                        CType(GV_List, BandedGridView).SelectRow(Row_Search_Result)
                        CType(GV_List, BandedGridView).FocusedRowHandle = Row_Search_Result

                    End If
                    '/// Locate.

                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbNewLine & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Disposing in Finally also runs when the dialog is cancelled or an error occurs.
            Settings_Tmhmata_Add_Edit.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the stored list template for a single key and loads the result into
    ''' "View_Main_Edited_Rows", replacing any earlier one. It depends on Query_GV_List having been
    ''' set by a refresh; with the template empty the query would be empty.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ByVal ID As String)

        Dim Grid_List_SQL_Query_TEMP As String = Query_GV_List

        ' The key is placed inside IN (...), so a key of 15 becomes WHERE tmhmata.nr01 IN (15).
        Grid_List_SQL_Query_TEMP = Grid_List_SQL_Query_TEMP.Replace("[%%WHERE%%]", "WHERE tmhmata.nr01 IN (" & ID & ")")
        Grid_List_SQL_Query_TEMP = Grid_List_SQL_Query_TEMP.Replace("[%%HAVING%%]", "")
        Grid_List_SQL_Query_TEMP = Grid_List_SQL_Query_TEMP.Replace("[%%GROUP%%]", "GROUP BY tmhmata.nr01")
        Grid_List_SQL_Query_TEMP = Grid_List_SQL_Query_TEMP.Replace("[%%ORDER%%]", "")

        ' The old table must go before the new one with the same name can be added.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then
            TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        End If

        TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Grid_List_SQL_Query_TEMP, "View_Main_Edited_Rows"))

    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Opens the dialog in edit mode for the focused row after taking a record lock; on OK it
    ''' re-reads that row and copies its values over the matching rows of the bound table, so the
    ''' grid updates in place without a full refresh. Finally releases the lock and disposes the
    ''' dialog.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()

        Dim Record_ID As Long = -1

        Try

            ' Refuses when no refresh has run, the grid has no rows, no data row is focused, or
            ' the focused key is empty.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString() = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            Record_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            ' When the lock cannot be taken the dialog is not opened.
            If Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, Record_ID) = False Then
                Return
            End If

            ' Do_Edit and Do_Edit_ID tell the dialog which record to load before it is shown.
            Settings_Tmhmata_Add_Edit.Do_Edit = True
            Settings_Tmhmata_Add_Edit.Do_Edit_ID = Record_ID

            ' Only OK triggers the re-read; cancelling leaves the grid row untouched.
            If Settings_Tmhmata_Add_Edit.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Fr_Search_After_Add_Edit_GV_List(Record_ID.ToString())

                '/// Insert Updated Row into grid main data source and locate (view) on it.
                For Each Dtr As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows

                    ' Matching rows are found by key through DataTable.Select; the key is numeric,
                    ' so no quotes are needed in the expression.
                    Dim Finds As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Record_ID)

                    For Each Fnd As DataRow In Finds

                        Dim IndexFind As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(Fnd)

                        If IndexFind >= 0 Then
                            ' Replacing ItemArray changes the values of the existing row, so its
                            ' position and focus in the grid stay; if the re-read returned no row,
                            ' this loop never runs.
                            TMP_DataSet.Tables("View_Main").Rows(IndexFind).ItemArray = Dtr.ItemArray
                        End If

                    Next
                Next

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The lock is released in Finally, after both OK and Cancel.
            Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, Record_ID) '/// To unlock record in DB
            Settings_Tmhmata_Add_Edit.Dispose()
        End Try

    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Deletes the focused record after locking it and asking twice for confirmation, then removes
    ''' its rows from the bound table. The warning text mentions related entries too.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()

        Dim Record_ID As Long = -1

        Try

            '/// Validation.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString() = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            ' The key read here is also shown in the confirmation text and in the error message.
            Record_ID = CLng(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            ' A lock failure stops the deletion before any confirmation is shown.
            If Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, Record_ID) = False Then
                Return
            End If

            ' Two Yes answers are needed; the second one warns that the deletion cannot be undone.
            If XtraMessageBox.Show("Θέλετε να διαγράψετε το Τμήμα [Κωδ. " & Record_ID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' The record is deleted by key from the table named in SQL_Table_Name.
                    Mod_SQL_Functions.DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & Record_ID & "'")

                    '/// Delete record from DataSet of grid.
                    Dim Finds As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Record_ID)
                    ' The matching rows are removed from the bound table, so the grid updates
                    ' without a refresh.
                    For Each Fnd As DataRow In Finds
                        TMP_DataSet.Tables("View_Main").Rows.Remove(Fnd)
                    Next
                    '/// Delete record from DataSet of grid.

                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' On either No answer the lock taken above is released.
                    Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, Record_ID)
                End If
            Else
                Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, Record_ID)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & Record_ID & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Form Closing."
    ''' <summary>
    ''' Turns off find and row filters, then saves each view's layout to the database under this
    ''' form's name and the view's name, and finally disposes the form. Unchecking first runs the
    ''' CheckedChanged handlers, so the saved layout carries no find text, filter row or column
    ''' filter. The layout must be saved while the views still exist, before Dispose.
    ''' </summary>
    Private Sub Settings_Tmhmata_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Unchecking raises the CheckedChanged handlers, which clear the find text and column
        ' filters before the layout is captured.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        '/// Auto Save Layout Form by Form.
        For Each tmp_GView In Grid_List.ViewCollection
            Try

                ' Each view gets its own stream and save call; an error on one view is swallowed
                ' so the rest are still saved.
                Dim Layout_MemoryStream As MemoryStream = New MemoryStream
                TryCast(tmp_GView, BandedGridView).SaveLayoutToStream(Layout_MemoryStream)

                ' The key pair (form name, view name) matches the one used by Load_Grid_Layout at
                ' load and Delete_Grid_Layout on restore.
                Mod_SQL_Functions.Save_Grid_Layout(Me.Name, TryCast(tmp_GView, BandedGridView).Name, Layout_MemoryStream.ToArray())
            Catch ex As Exception
            End Try
        Next
        '/// Auto Save Layout Form by Form.

        '/// Remove All Components from RAM Memory.
        Me.Dispose()
        '/// Remove All Components from RAM Memory.

    End Sub
#End Region

#Region "MessageControl"
    ''' <summary>
    ''' Dialog content used by the xlsx export to ask whether to export only the main list ("1") or
    ''' the main list with its detail lists ("2"). RDG_Value returns the selected value as text; the
    ''' default is "1".
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        ''' <summary>
        ''' Builds a layout that fills the control and stacks the question text, the two-choice
        ''' radio group and a blue note, then sizes the control from MainForm's scaling ratios.
        ''' </summary>
        Public Sub New()

            Dim Layout As New DevExpress.XtraLayout.LayoutControl With {
                .Dock = DockStyle.Fill
            }

            Question_Label1 = New LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }

            Question_Label2 = New LabelControl With {
                .Text = ""
            }

            ' The radio group starts on "1", so closing with OK and no change gives a
            ' main-list-only export.
            RDG_Type = New RadioGroup With {
                .EditValue = "1"
            }

            Question_Label3 = New LabelControl With {
                .Text = ""
            }

            Question_Label4 = New LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine,
                .AutoSizeMode = LabelAutoSizeMode.Vertical,
                .ForeColor = System.Drawing.Color.Blue
            }

            Dim radioItem_1 As New DevExpress.XtraEditors.Controls.RadioGroupItem
            Dim radioItem_2 As New DevExpress.XtraEditors.Controls.RadioGroupItem

            radioItem_1.Description = "Γονική Λίστα"
            radioItem_2.Description = "Γονική και Θυγατρικές Λίστες"

            radioItem_1.Value = "1"
            radioItem_2.Value = "2"

            ' A single column places the two choices one above the other.
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {radioItem_1, radioItem_2})
            RDG_Type.Properties.Columns = 1

            ' The layout items are added in display order; their captions are empty or blank so no
            ' label text shows beside them.
            Layout.AddItem(String.Empty, Question_Label1)
            Layout.AddItem(String.Empty, Question_Label2)
            Layout.AddItem(" ", RDG_Type)
            Layout.AddItem(String.Empty, Question_Label3)
            Layout.AddItem("  ", Question_Label4)

            Me.Controls.Add(Layout)

            ' The size is scaled like the grid widths, e.g. ratios of 1.25 give 188 by 625.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio

        End Sub

        ''' <summary>
        ''' Returns the radio group's EditValue as text, "1" or "2" for the two choices.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString()
            End Get
        End Property

        ''' <summary>
        ''' These field initialisers run before the constructor body, which then replaces each with
        ''' the configured control.
        ''' </summary>
        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

    End Class
#End Region

End Class
