' Shows a read-only list of employee salary records, one row per enabled employee, with benefit,
' salary and insurance amounts and the totals and yearly, monthly and hourly costs that the SQL
' query derives from them. On load the form reads the benefit captions, loads the user's saved row
' filters, builds the banded grid view (from a stored layout when one exists) and then runs the
' main query through the refresh button. Adding, editing and deleting go through a separate dialog
' form and record locks. After each change only the affected record is re-queried and merged into
' the cached View_Main table, so the full list is not reloaded. Saved row filters live in a
' settings table per user and form, the grid layout is stored when the form closes and dropped by
' the restore-layout button, and the grid can be exported to XLSX, DOCX or PDF.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports MySql.Data.MySqlClient
Imports SelteVel_ERP_Manager.Mod_Functions
Imports SelteVel_ERP_Manager.Mod_SQL_Functions
''' <summary>
''' Form behind the salary list; all grid work targets one banded view, GV_List, named View_Main,
''' whose rows sit in TMP_DataSet.
''' </summary>
Public Class Misthos_Ergazomenou

    ' Α. Global_Χαρακτηριστικά.

    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Holds every table this form loads: View_Main for the grid, Filters for the saved-filter
    ''' lookup and View_Main_Edited_Rows for the single record re-read after an add or edit. Each
    ''' loader removes its old table by name before adding the new one, because a DataSet does not
    ''' accept two tables with the same name.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Remembers the state of the header-copy check item, because the row context menu is rebuilt
    ''' from scratch each time it opens and would otherwise lose the tick.
    ''' </summary>
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' Template of the main query with [%%WHERE%%], [%%HAVING%%], [%%GROUP%%] and [%%ORDER%%]
    ''' placeholders. It stays empty until the first refresh, and the edit and remove routines treat
    ''' an empty value as no list loaded.
    ''' </summary>
    Private Query_GV_List As String = ""
    ''' <summary>
    ''' Table named in the record lock, unlock and delete calls, so all three act on the same salary
    ''' table.
    ''' </summary>
    Private SQL_Table_Name As String = "m0_ergazomenoi_misthos"
    ''' <summary>
    ''' Captions for the three benefit columns. Fr_Load_Defaults fills them and the columns read
    ''' them when they are created, so the defaults must load before the view is built.
    ''' </summary>
    Private Paroxh1_Caption As String
    Private Paroxh2_Caption As String
    Private Paroxh3_Caption As String
    ''' <summary>
    ''' Multi-line memo editor for the remarks column; together with RowAutoHeight it lets rows grow
    ''' to show remarks that contain line breaks.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo As New RepositoryItemMemoEdit With {.AcceptsReturn = True}
    ' Β. Load_Φόρμας_Κυριας.
    Private Sub Misthos_Ergazomenou_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Order matters here: captions and filters load first, then the view is built using those
        ' captions, and only then does the query run to fill it.
        Try

            ' Τα παρακάτω γίνονται μια φορά στην αρχή εδώ.
            Fr_Load_Defaults()
            ' Loads the saved filters so the lookup already has its list when the user turns the
            ' filter bar on.
            Fr_Load_Row_Filters()

            ' Fill main Grid's
            Fr_Arxikopoihsh_View_Main()
            ' Raises the refresh handler, which builds and executes the main query.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' Any failure during setup is shown with the exception message and the inner exception
            ' text, and the form still opens.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Misthos_Ergazomenou_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Fr_Load_Defaults()
        Try

            ' Hides the ribbon's toolbar customization item.
            RibbonControl1.ShowToolbarCustomizeItem = False

            ' The memo editor must be registered in the grid's repository before the remarks
            ' column refers to it.
            Grid_List.RepositoryItems.Add(Col_Grid_Memo)

            ' Reads the benefits settings row with nr01 = 1. Each caption is "Παροχή N" alone when
            ' its name field is empty. Otherwise it is "Παροχή N", a line break and the name in
            ' brackets, so a name X in paroxh1 gives a two-line header whose second line is (X).
            Dim Paroxes_dataRow As DataRow = RETURN_TABLE("SELECT * FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1", "Paroxes").AsEnumerable.ElementAtOrDefault(0)
            ' When there is no settings row, the three captions stay Nothing and the benefit
            ' columns are created with no caption set.
            If Paroxes_dataRow Is Nothing = False Then
                Paroxh1_Caption = If(Paroxes_dataRow.Item("paroxh1").ToString = "", "Παροχή 1", "Παροχή 1" & vbCrLf & "(" & Paroxes_dataRow.Item("paroxh1").ToString & ")")
                Paroxh2_Caption = If(Paroxes_dataRow.Item("paroxh2").ToString = "", "Παροχή 2", "Παροχή 2" & vbCrLf & "(" & Paroxes_dataRow.Item("paroxh2").ToString & ")")
                Paroxh3_Caption = If(Paroxes_dataRow.Item("paroxh3").ToString = "", "Παροχή 3", "Παροχή 3" & vbCrLf & "(" & Paroxes_dataRow.Item("paroxh3").ToString & ")")
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds View_Main from scratch. It clears the data source and views, defines the columns
    ''' and bands, and then either restores the user's stored layout or applies the default colours,
    ''' widths and footer summaries. It runs at load and again after the stored layout is deleted.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try

            ' The data source is detached first so the grid does not bind the old table while
            ' columns are cleared and recreated.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            With GV_List

                ' This name is the key under which the layout is stored and loaded, and the
                ' context menu checks it to decide which items to add.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()

                ' Makes the stored layout carry appearance, data settings such as summaries, and
                ' format rules, so a restored layout needs none of the defaults set in the Else
                ' branch below.
                With .OptionsLayout
                    .StoreAllOptions = True
                    .Columns.StoreAppearance = True
                    .StoreVisualOptions = True
                    .StoreAppearance = True
                    .StoreDataSettings = True
                    .StoreFormatRules = True
                End With
                ' The focused row is shown in blue text.
                .Appearance.FocusedRow.ForeColor = Color.Blue

                ' Filtering starts disabled; the row-filter check item turns it on and off.
                With .OptionsCustomization ' Grid Has Permmision to customize View by user or not?
                    .AllowSort = True
                    .AllowFilter = False
                    .AllowGroup = True
                End With

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                ' Rows grow in height so multi-line remarks stay readable.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer holds the count and sum summaries added in the default branch.
                .OptionsView.ShowFooter = True

                ' Users can group by dragging headers to the group panel, and group footers show
                ' only for expanded groups.
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded

                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                ' The footer and summary menus are hidden so users cannot change the summaries
                ' through the grid.
                With .OptionsMenu
                    .ShowGroupSummaryEditorItem = False
                    .ShowAddNewSummaryItem = DefaultBoolean.False
                    .ShowSummaryItemMode = DefaultBoolean.False
                    .EnableFooterMenu = False
                End With

                ' The find panel is hidden at start and the find check item shows it. Filter
                ' behaviour here matches value "1" of Find_Type.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Filter
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And

                ' The grid is read-only; all changes go through the add/edit dialog.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                ' Cell selection across rows allows rectangular blocks to be copied through the
                ' context menu.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                ' Headers are not copied by default; the context-menu check item switches this.
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Field names must match the column aliases of the main query exactly, because
                ' binding is by name. The benefit columns use Latin aliases and take their display
                ' text from the loaded captions.
                Dim Col_Code As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                Dim Col_Ergazomenou_Code As New BandedGridColumn With {.FieldName = "Κωδικός Εργαζόμενου", .Visible = True}
                Dim Col_Ergazomenou_Name As New BandedGridColumn With {.FieldName = "Ονοματεπώνυμο Εργαζόμενου", .Visible = True}
                Dim Col_Wres_Ergasias As New BandedGridColumn With {.FieldName = "Ώρες Εργασίας", .Visible = True}
                Dim Col_Katasthma As New BandedGridColumn With {.FieldName = "Κατάστημα Εργασίας", .Visible = True}
                Dim Col_Paroxh1 As New BandedGridColumn With {.FieldName = "Paroxh1", .Visible = True, .Caption = Paroxh1_Caption}
                Dim Col_Paroxh2 As New BandedGridColumn With {.FieldName = "Paroxh2", .Visible = True, .Caption = Paroxh2_Caption}
                Dim Col_Paroxh3 As New BandedGridColumn With {.FieldName = "Paroxh3", .Visible = True, .Caption = Paroxh3_Caption}
                Dim Col_Bonus As New BandedGridColumn With {.FieldName = "Bonus", .Visible = True}
                Dim Col_Misthos As New BandedGridColumn With {.FieldName = "Μισθός", .Visible = True}
                ' The IKA columns keep the single-line field name used by the query but show a
                ' two-line caption.
                Dim Col_IKA_Ergazomenou As New BandedGridColumn With {.FieldName = "Ι.Κ.Α (Ποσό Εργαζόμενου)", .Caption = "Ι.Κ.Α" & vbCrLf & "(Ποσό Εργαζόμενου)", .Visible = True}
                Dim Col_IKA_Ergodoth As New BandedGridColumn With {.FieldName = "Ι.Κ.Α (Ποσό Εργοδότη)", .Caption = "Ι.Κ.Α" & vbCrLf & "(Ποσό Εργοδότη)", .Visible = True}
                Dim Col_EFKA As New BandedGridColumn With {.FieldName = "Ε.Φ.Κ.Α", .Visible = True}
                Dim Col_FMY As New BandedGridColumn With {.FieldName = "Φ.Μ.Υ", .Visible = True}
                ' Remarks use the memo editor registered in Fr_Load_Defaults.
                Dim Col_Info As New BandedGridColumn With {.FieldName = "Παρατηρήσεις", .Visible = True, .ColumnEdit = Col_Grid_Memo}
                ' Money columns use thousands grouping, two decimals and a euro sign, so 1234.5
                ' shows as 1,234.50 €, with the separators following the current culture.
                Col_Paroxh1.DisplayFormat.FormatType = FormatType.Numeric : Col_Paroxh1.DisplayFormat.FormatString = "#,0.00 €"
                Col_Paroxh2.DisplayFormat.FormatType = FormatType.Numeric : Col_Paroxh2.DisplayFormat.FormatString = "#,0.00 €"
                Col_Paroxh3.DisplayFormat.FormatType = FormatType.Numeric : Col_Paroxh3.DisplayFormat.FormatString = "#,0.00 €"
                Col_Bonus.DisplayFormat.FormatType = FormatType.Numeric : Col_Bonus.DisplayFormat.FormatString = "#,0.00 €"
                Col_Misthos.DisplayFormat.FormatType = FormatType.Numeric : Col_Misthos.DisplayFormat.FormatString = "#,0.00 €"
                Col_IKA_Ergazomenou.DisplayFormat.FormatType = FormatType.Numeric : Col_IKA_Ergazomenou.DisplayFormat.FormatString = "#,0.00 €"
                Col_IKA_Ergodoth.DisplayFormat.FormatType = FormatType.Numeric : Col_IKA_Ergodoth.DisplayFormat.FormatString = "#,0.00 €"
                Col_EFKA.DisplayFormat.FormatType = FormatType.Numeric : Col_EFKA.DisplayFormat.FormatString = "#,0.00 €"
                Col_FMY.DisplayFormat.FormatType = FormatType.Numeric : Col_FMY.DisplayFormat.FormatString = "#,0.00 €"

                ' Columns of the second band hold the per-row totals computed in SQL.
                Dim Band2_Col_Synolo_Paroxwn As New BandedGridColumn With {.FieldName = "Σύνολο Παροχών", .Visible = True}
                Dim Band2_Col_Synolo_Misthou As New BandedGridColumn With {.FieldName = "Σύνολο Μισθού", .Visible = True}
                Dim Band2_Col_Synolo_Asfalishs As New BandedGridColumn With {.FieldName = "Σύνολο Ασφάλισης", .Visible = True}
                Dim Band2_Col_Synolo As New BandedGridColumn With {.FieldName = "Σύνολο", .Visible = True}
                Band2_Col_Synolo_Paroxwn.DisplayFormat.FormatType = FormatType.Numeric : Band2_Col_Synolo_Paroxwn.DisplayFormat.FormatString = "#,0.00 €"
                Band2_Col_Synolo_Misthou.DisplayFormat.FormatType = FormatType.Numeric : Band2_Col_Synolo_Misthou.DisplayFormat.FormatString = "#,0.00 €"
                Band2_Col_Synolo_Asfalishs.DisplayFormat.FormatType = FormatType.Numeric : Band2_Col_Synolo_Asfalishs.DisplayFormat.FormatString = "#,0.00 €"
                Band2_Col_Synolo.DisplayFormat.FormatType = FormatType.Numeric : Band2_Col_Synolo.DisplayFormat.FormatString = "#,0.00 €"

                ' Cost columns; their field names contain the formula text that the query uses as
                ' alias, so any change must be made in both places.
                Dim Band3_Col_Kostos_Etous As New BandedGridColumn With {.FieldName = "Κόστος Ανά Έτος (Παροχές x12, Μισθός-Ασφάλειες x14)", .Visible = True}
                Dim Band3_Col_Kostos_Mina As New BandedGridColumn With {.FieldName = "Κόστος Ανά Μήνα (Έτος / 11)", .Visible = True}
                Dim Band3_Col_Kostos_Wra As New BandedGridColumn With {.FieldName = "Κόστος Ανά Ώρα (Μήνας / Ώρες)", .Visible = True}
                Band3_Col_Kostos_Etous.DisplayFormat.FormatType = FormatType.Numeric : Band3_Col_Kostos_Etous.DisplayFormat.FormatString = "#,0.00 €"
                Band3_Col_Kostos_Mina.DisplayFormat.FormatType = FormatType.Numeric : Band3_Col_Kostos_Mina.DisplayFormat.FormatString = "#,0.00 €"
                Band3_Col_Kostos_Wra.DisplayFormat.FormatType = FormatType.Numeric : Band3_Col_Kostos_Wra.DisplayFormat.FormatString = "#,0.00 €"

                ' Record-info columns; the query casts the dates to DATETIME and they are shown
                ' here to the second.
                Dim Band4_Col_Input_Date As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Band4_Col_Input_User As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Band4_Col_Update_Date As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Band4_Col_Update_User As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                Band4_Col_Input_Date.DisplayFormat.FormatType = FormatType.DateTime : Band4_Col_Input_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Band4_Col_Update_Date.DisplayFormat.FormatType = FormatType.DateTime : Band4_Col_Update_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' Bands appear in VisibleIndex order. Band4 starts hidden and can be brought back
                ' from the customization form.
                Dim Band1 As New GridBand With {.Caption = "Βασικά Στοιχεία", .Name = "Βασικά Στοιχεία", .VisibleIndex = 0}
                Dim Band2 As New GridBand With {.Caption = "Οικονομικά Σύνολα", .Name = "Οικονομικά Σύνολα", .VisibleIndex = 1}
                Dim Band3 As New GridBand With {.Caption = "Στοιχεία Υπολογισμού", .Name = "Στοιχεία Υπολογισμού", .VisibleIndex = 2}
                Dim Band4 As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = False}
                ' Each band header gets a 16×16 icon from the project resources.
                Band1.ImageOptions.Image = My.Resources.grid_16x16 : Band2.ImageOptions.Image = My.Resources.currency_16x16 : Band3.ImageOptions.Image = My.Resources.calculatenow_16x16 : Band4.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view is added back to the grid, then the bands are attached, then columns
                ' are placed in their bands. The Columns.Item lookups below find these columns
                ' through the view by field name.
                Grid_List.ViewCollection.Add(GV_List)
                .Bands.AddRange({Band1, Band2, Band3, Band4})

                Band1.Columns.Add(Col_Code)
                Band1.Columns.Add(Col_Ergazomenou_Code)
                Band1.Columns.Add(Col_Ergazomenou_Name)
                Band1.Columns.Add(Col_Wres_Ergasias)
                Band1.Columns.Add(Col_Katasthma)
                Band1.Columns.Add(Col_Paroxh1)
                Band1.Columns.Add(Col_Paroxh2)
                Band1.Columns.Add(Col_Paroxh3)
                Band1.Columns.Add(Col_Bonus)
                Band1.Columns.Add(Col_Misthos)
                Band1.Columns.Add(Col_IKA_Ergazomenou)
                Band1.Columns.Add(Col_IKA_Ergodoth)
                Band1.Columns.Add(Col_EFKA)
                Band1.Columns.Add(Col_FMY)
                Band1.Columns.Add(Col_Info)

                Band2.Columns.Add(Band2_Col_Synolo_Paroxwn)
                Band2.Columns.Add(Band2_Col_Synolo_Misthou)
                Band2.Columns.Add(Band2_Col_Synolo_Asfalishs)
                Band2.Columns.Add(Band2_Col_Synolo)
                Band3.Columns.Add(Band3_Col_Kostos_Etous)
                Band3.Columns.Add(Band3_Col_Kostos_Mina)
                Band3.Columns.Add(Band3_Col_Kostos_Wra)

                Band4.Columns.Add(Band4_Col_Input_Date)
                Band4.Columns.Add(Band4_Col_Input_User)
                Band4.Columns.Add(Band4_Col_Update_Date)
                Band4.Columns.Add(Band4_Col_Update_User)

                ' Load_Grid_Layout returns stored bytes for this form and view, or Nothing. The
                ' layout is applied only after all columns and bands exist, so it has them to act
                ' on.
                Dim TMP_Layout() As Byte = Load_Grid_Layout(Me.Name, .Name)
                If TMP_Layout Is Nothing = False Then
                    Dim ms As New IO.MemoryStream(TMP_Layout)
                    .RestoreLayoutFromStream(ms)
                Else
                    ' No stored layout: default colours, widths, alignment and summaries apply.
                    ' With a stored layout, all of these come from the stream instead.
                    Band1.AppearanceHeader.BackColor = Color.Aquamarine
                    Band2.AppearanceHeader.BackColor = Color.SkyBlue
                    Band3.AppearanceHeader.BackColor = Color.LightBlue
                    Band4.AppearanceHeader.BackColor = Color.PaleTurquoise
                    ' Εδώ θέτουμε rule ώστε όλες οι επικεφαλίδες που μας έρχονται να έχουν την κεντρική στοίχιση ανεξαρτήτως του τι περιέχουν οι δικές τους ρυθμίσεις.
                    For i = 0 To .Bands.Count - 1
                        ' Each band header is centred and bold. Each column header takes its
                        ' band's back colour, so the columns read as part of their band, and
                        ' CustomDrawColumnHeader reuses that colour in the customization form.
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold
                        For j = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next
                    ' Widths are design values multiplied by MainForm.X_Ratio, so at a ratio of
                    ' 1.5 the 60-unit code column becomes 90 wide.
                    .Columns.Item("Κωδ.").Width = 60 * MainForm.X_Ratio
                    .Columns.Item("Κωδικός Εργαζόμενου").Width = 70 * MainForm.X_Ratio
                    .Columns.Item("Ονοματεπώνυμο Εργαζόμενου").Width = 150 * MainForm.X_Ratio
                    .Columns.Item("Ώρες Εργασίας").Width = 60 * MainForm.X_Ratio
                    .Columns.Item("Κατάστημα Εργασίας").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Paroxh1").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Paroxh2").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Paroxh3").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Bonus").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Μισθός").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Ι.Κ.Α (Ποσό Εργαζόμενου)").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Ι.Κ.Α (Ποσό Εργοδότη)").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Ε.Φ.Κ.Α").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Φ.Μ.Υ").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Παρατηρήσεις").Width = 300 * MainForm.X_Ratio
                    ' Hours are centred in their cells.
                    .Columns.Item("Ώρες Εργασίας").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    .Columns.Item("Σύνολο Παροχών").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Σύνολο Μισθού").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Σύνολο Ασφάλισης").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Σύνολο").Width = 100 * MainForm.X_Ratio

                    .Columns.Item("Κόστος Ανά Έτος (Παροχές x12, Μισθός-Ασφάλειες x14)").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Κόστος Ανά Μήνα (Έτος / 11)").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Κόστος Ανά Ώρα (Μήνας / Ώρες)").Width = 120 * MainForm.X_Ratio

                    .Columns.Item("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Χρήστης Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Χρήστης Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' The footer shows a row count under the code column as "# n # " and a sum
                    ' under each money column.
                    .Columns.Item("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    .Columns.Item("Paroxh1").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Paroxh1", "{0:#,0.00} € "))
                    .Columns.Item("Paroxh2").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Paroxh2", "{0:#,0.00} € "))
                    .Columns.Item("Paroxh3").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Paroxh3", "{0:#,0.00} € "))
                    .Columns.Item("Bonus").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Bonus", "{0:#,0.00} € "))
                    .Columns.Item("Μισθός").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Μισθός", "{0:#,0.00} € "))
                    .Columns.Item("Ι.Κ.Α (Ποσό Εργαζόμενου)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ι.Κ.Α (Ποσό Εργαζόμενου)", "{0:#,0.00} € "))
                    .Columns.Item("Ι.Κ.Α (Ποσό Εργοδότη)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ι.Κ.Α (Ποσό Εργοδότη)", "{0:#,0.00} € "))
                    .Columns.Item("Ε.Φ.Κ.Α").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ε.Φ.Κ.Α", "{0:#,0.00} € "))
                    .Columns.Item("Φ.Μ.Υ").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Μ.Υ", "{0:#,0.00} € "))

                    .Columns.Item("Σύνολο Παροχών").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Παροχών", "{0:#,0.00} € "))
                    .Columns.Item("Σύνολο Μισθού").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Μισθού", "{0:#,0.00} € "))
                    .Columns.Item("Σύνολο Ασφάλισης").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Ασφάλισης", "{0:#,0.00} € "))
                    .Columns.Item("Σύνολο").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο", "{0:#,0.00} € "))

                    .Columns.Item("Κόστος Ανά Έτος (Παροχές x12, Μισθός-Ασφάλειες x14)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κόστος Ανά Έτος (Παροχές x12, Μισθός-Ασφάλειες x14)", "{0:#,0.00} € "))
                    ' Monthly and hourly totals show three decimals, one more than their cells.
                    .Columns.Item("Κόστος Ανά Μήνα (Έτος / 11)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κόστος Ανά Μήνα (Έτος / 11)", "{0:#,0.000} € "))
                    .Columns.Item("Κόστος Ανά Ώρα (Μήνας / Ώρες)").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κόστος Ανά Ώρα (Μήνας / Ώρες)", "{0:#,0.000} € "))

                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Γ. Ανανέωση Λίστας.
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        ' Refresh always rebuilds and reruns the full query.
        Fr_Load_SQL_Query()
    End Sub
    ''' <summary>
    ''' Builds the main query from the template and reloads View_Main. The SET at its start resets
    ''' the MySQL user variables to 0 on each run, because such variables keep their values across
    ''' statements of the same session.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        Try
            ' Within each row the select list assigns @Synolo_Paroxwn, @Synolo_Misthou and
            ' @Synolo_Asfalishs and then reads them for Σύνολο and the cost columns, so those
            ' columns must stay after the ones that assign. Worked case: benefits 100, salary plus
            ' bonus 1000 and insurance 300 give a yearly cost of 100×12 + 1300×14 = 19400. The
            ' monthly cost is then 19400 / 11 = 1763.64, and at 40 hours the hourly cost is 44.09.
            ' With 0 hours the hourly cost is 0.
            Query_GV_List =
                "SET @Synolo_Paroxwn=0, @Synolo_Misthou=0, @Synolo_Asfalishs=0, @Kostos_Etous=0, @Kostos_Mhna=0;
                SELECT
                    Misthos.nr01                                            AS `Κωδ.`,
                    Ergazomenoi.nr01                                        AS `Κωδικός Εργαζόμενου`,
                    CONCAT(Ergazomenoi.epwnymo, ' ', Ergazomenoi.onoma)     AS `Ονοματεπώνυμο Εργαζόμενου`,
                    IFNULL(Ergazomenoi.wres_ergasias, 0)                    AS `Ώρες Εργασίας`,
                    Katasthmata.p02                                         AS `Κατάστημα Εργασίας`,
                    IFNULL(Misthos.paroxh1, 0)                              AS `Paroxh1`,
                    IFNULL(Misthos.paroxh2, 0)                              AS `Paroxh2`,
                    IFNULL(Misthos.paroxh3, 0)                              AS `Paroxh3`,
                    IFNULL(Misthos.bonus, 0)                                AS `Bonus`,
                    IFNULL(Misthos.misthos, 0)                              AS `Μισθός`,
                    IFNULL(Misthos.ika_ergazomenou, 0)                      AS `Ι.Κ.Α (Ποσό Εργαζόμενου)`,
                    IFNULL(Misthos.ika_ergodoth, 0)                         AS `Ι.Κ.Α (Ποσό Εργοδότη)`,
                    IFNULL(Misthos.efka, 0)                                 AS `Ε.Φ.Κ.Α`,
                    IFNULL(Misthos.fmy, 0)                                  AS `Φ.Μ.Υ`,
                    IFNULL(Misthos.info, '')                                AS `Παρατηρήσεις`,
                    
                    @Synolo_Paroxwn := IFNULL(Misthos.paroxh1, 0) + IFNULL(Misthos.paroxh2, 0) + IFNULL(Misthos.paroxh3, 0)                                         AS `Σύνολο Παροχών`,
                    @Synolo_Misthou := IFNULL(Misthos.bonus, 0) + IFNULL(Misthos.misthos, 0)                                                                        AS `Σύνολο Μισθού`,
                    @Synolo_Asfalishs := IFNULL(Misthos.ika_ergazomenou, 0) + IFNULL(Misthos.ika_ergodoth, 0) + IFNULL(Misthos.efka, 0) + IFNULL(Misthos.fmy, 0)    AS `Σύνολο Ασφάλισης`,
                    @Synolo_Paroxwn + @Synolo_Misthou + @Synolo_Asfalishs                                                                                           AS `Σύνολο`,

                    @Kostos_Etous := ROUND((@Synolo_Paroxwn * 12) + ((@Synolo_Misthou + @Synolo_Asfalishs) * 14), 2)                                                AS `Κόστος Ανά Έτος (Παροχές x12, Μισθός-Ασφάλειες x14)`,
                    @Kostos_Mhna := ROUND(@Kostos_Etous / 11, 2)                                                                                                    AS `Κόστος Ανά Μήνα (Έτος / 11)`,
                    ROUND(IF(Ergazomenoi.wres_ergasias = 0, 0, @Kostos_Mhna / Ergazomenoi.wres_ergasias), 2)                                                        AS `Κόστος Ανά Ώρα (Μήνας / Ώρες)`,

                    CAST(CONCAT(Misthos.remfdate, ' ', Misthos.remftime) AS DATETIME)                           AS `Ημ. Καταχώρησης`,
                    Misthos.remfuser                                                                            AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(Misthos.remdate, ' ', Misthos.remtime) AS DATETIME)                             AS `Ημ. Τελευταίας Τροποποίησης`,
                    Misthos.remuser                                                                             AS `Χρήστης Τελευταίας Τροποποίησης`

                FROM [DEM_DB].m0_ergazomenoi_misthos AS `Misthos`
                LEFT JOIN [DEM_DB].m0_ergazomenoi    AS `Ergazomenoi` ON Misthos.ergazomenos_nr01 = Ergazomenoi.nr01
                LEFT JOIN [PEG_DB].t07               AS `Katasthmata` ON Ergazomenoi.katasthma_id = Katasthmata.p01

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

            ' The template is copied and its placeholders are filled, so Query_GV_List keeps its
            ' placeholders for the single-record reload.
            Dim TMP_Query As String = Query_GV_List
            ' Only enabled employees are listed. Because this WHERE tests an employee column,
            ' salary rows with no matching employee through the LEFT JOIN are left out as well.
            TMP_Query = TMP_Query.Replace("[%%WHERE%%]", "WHERE Ergazomenoi.enabled = TRUE")
            TMP_Query = TMP_Query.Replace("[%%HAVING%%]", "")
            ' Grouping by the employee key yields at most one row per employee.
            TMP_Query = TMP_Query.Replace("[%%GROUP%%]", "GROUP BY Ergazomenoi.nr01")
            TMP_Query = TMP_Query.Replace("[%%ORDER%%]", "")

            ' The previous table is removed before the new one is added under the same name.
            If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query, "View_Main"))

            ' Binding the fresh table replaces whatever the grid showed before.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
        Catch ex As Exception

            ' Query failures are reported and the grid keeps its previous data source.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Δ. Επαναφορά Layout.
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            ' The wait form is shown only if it is not already visible, and DoEvents lets it paint
            ' before the rebuild blocks the UI thread.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            ' Turning these off first runs their handlers, which hide the find panel and filter
            ' bar and clear their filters, so the rebuilt view starts unfiltered.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            For Each ActiveGridView As BandedGridView In Grid_List.ViewCollection
                ' Each view's stored layout is deleted so that the rebuild below can take its
                ' default branch.
                Delete_Grid_Layout(Me.Name, ActiveGridView.Name)
            Next

            Fr_Arxikopoihsh_View_Main()
            ' Reloads the data into the rebuilt view.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed here and again in Finally; the visibility check in both
            ' places avoids closing a form that is not shown.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub


    ' Ε.1. Αναζήτηση.
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case True
                ' Showing the find panel also shows the filter/search choice.
                Case Chk_Show_Find.Checked = True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case Else
                    ' Hiding the panel clears its text first, so no hidden search keeps filtering
                    ' rows.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        ' Find_Type value "1" hides non-matching rows and value "2" only highlights matches; any
        ' other value leaves the behaviour as it is.
        Select Case Find_Type.EditValue.ToString

            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
        End Select
    End Sub

    ' Ε.2. Φίλτρα.
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case True
                ' When turned on, the filter UI appears and the lookup's selected saved filter is
                ' applied again. When turned off, the UI hides and all column filters are cleared,
                ' while the lookup keeps its selection for the next time the bar is turned on.
                Case Chk_Show_Row_Filters.Checked = True

                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always

                    GV_List.OptionsCustomization.AllowFilter = True
                    ' The auto filter row gives a filter cell above each column.
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' Αν υπάρχει αποθηκευμένο φίλτρο στο LookUp, φόρτωσέ το.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' GetDataSourceRowByKeyValue finds the Filters row by its Κωδ. key; the
                        ' row's hidden Filter column holds the filter string stored in the
                        ' database.
                        Dim REP_LUE_Data As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = REP_LUE_Data("Filter").ToString
                    End If

                Case Else

                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False

                    ' Clearing here also removes any filter the user typed in the auto filter row.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Fr_Load_Row_Filters()
        Try
            ' Selects only rows of type 'Filter' for the current user and this form's name, with
            ' the user name and form name run through EscapeSTR.
            Dim TMP_StrSQL As String =
                "SELECT nr01 AS 'Κωδ.', name AS `Όνομα Φίλτρου`, Value AS `Filter` FROM [DEM_DB].m0_settings_layout_filters WHERE Type = 'Filter' AND User = '" & EscapeSTR(MainForm.Username) & "' AND Form_Name = '" & EscapeSTR(Name) & "'"

            If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_StrSQL, "Filters"))

            With REP_LUE_Row_Filter
                ' Κωδ. is the key and the name column is what the lookup displays.
                .DisplayMember = "Όνομα Φίλτρου"
                .ValueMember = "Κωδ."
                .DataSource = TMP_DataSet.Tables("Filters")
                ' PopulateColumns creates one lookup column per table column. Searching then uses
                ' the name column at index 1, and the Filter column is hidden.
                .PopulateColumns()
                .AutoSearchColumnIndex = 1
                .Columns("Κωδ.").Width = 15
                .Columns("Filter").Visible = False
            End With

            ' Clearing the selection raises EditValueChanged, which clears the grid's filter.
            ' Callers that want a filter kept must set EditValue again after calling this.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the chosen saved filter string to the grid, or clears the grid filter when nothing
    ''' is chosen.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim REP_LUE_Data As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = REP_LUE_Data("Filter").ToString
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' Saving needs an active filter string; with none, the user is told and nothing is
            ' stored.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Text_Box_Input As New TextEdit() : Dim InputBoxArgs As New XtraInputBoxArgs
            With InputBoxArgs
                .Caption = "Νέο Φίλτρο" : .Prompt = "Όνομα Φίλτρου:" : .Editor = Text_Box_Input : .DefaultButtonIndex = 0
            End With
            ' XtraInputBox returns Nothing when the user cancels, and the next check treats that
            ' as no name given.
            Dim ΑpodexiΌnοματοςΦίλτρου = XtraInputBox.Show(InputBoxArgs)

            If ΑpodexiΌnοματοςΦίλτρου Is Nothing Then
                XtraMessageBox.Show("Θα πρέπει να συμπληρώσετε όνομα για την αποθήκευση του φίλτρου.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else
                ΑpodexiΌnοματοςΦίλτρου = Mod_Functions.String_Limit(ΑpodexiΌnοματοςΦίλτρου.ToString, 50)

                ' The name goes through Mod_Functions.String_Limit with 50, and every text value
                ' goes through EscapeSTR before it is placed in the INSERT. The row is stored with
                ' Type 'Filter', the value that Fr_Load_Row_Filters selects on.
                DATABASE_UPDATE(
                    "INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (" & vbNewLine &
                    "'" & EscapeSTR(MainForm.Username) & "', " & vbNewLine &
                    "'" & EscapeSTR(Name) & "', " & vbNewLine &
                    "'Filter', " & vbNewLine &
                    "'" & EscapeSTR(ΑpodexiΌnοματοςΦίλτρου.ToString) & "', " & vbNewLine &
                    "'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' Reloading clears the lookup selection and with it the grid filter, so the new
                ' row has to be selected afterwards to bring the filter back.
                Fr_Load_Row_Filters()
                ' Names are not unique, so the new filter is the row with this name and the highest key.
                Dim New_Filter_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), ΑpodexiΌnοματοςΦίλτρου)
                ' When no matching row comes back, the key becomes 0UL.
                Dim NewFilterID As ULong = If(New_Filter_Row Is Nothing, 0UL, CULng(New_Filter_Row("Κωδ.")))
                ' Setting the key raises EditValueChanged, which puts the saved filter string back
                ' on the grid.
                LUE_Row_Filter.EditValue = NewFilterID

                XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            ' Delete, update and rename all need a selected saved filter and stop with a message
            ' otherwise.
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The row is read before the delete so that the confirmation can show the filter's
            ' name.
            Dim REP_LUE_Data As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)

            Dim FilterName As String = REP_LUE_Data("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & FilterName & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Deletes by key, then clears the grid filter and reloads the list, which also
                ' clears the lookup selection.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is kept as text for the SQL and converted back when it is reselected below.
            Dim SelectedFilterID As String = LUE_Row_Filter.EditValue.ToString

            ' Overwrites the stored string of the selected filter with the grid's current filter,
            ' escaped, and keeps its name.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbNewLine &
                       "Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & SelectedFilterID & "'")

            Fr_Load_Row_Filters()
            ' The reload cleared the selection and the filter, so selecting the same key again
            ' applies the updated filter string.
            LUE_Row_Filter.EditValue = CULng(SelectedFilterID)

            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim SelectedFilterID As String = LUE_Row_Filter.EditValue.ToString

            Dim Text_Box_Input As New TextEdit() : Dim InputBoxArgs As New XtraInputBoxArgs
            With InputBoxArgs
                .Caption = "Μετονομασία Φίλτρου" : .Prompt = "Νέο Όνομα Φίλτρου:" : .Editor = Text_Box_Input : .DefaultButtonIndex = 0
            End With
            Dim ΑpodexiΌnοματοςΦίλτρου = XtraInputBox.Show(InputBoxArgs)

            ' Cancelling the input box changes nothing. A given name is handled as when saving:
            ' String_Limit with 50, then EscapeSTR.
            If ΑpodexiΌnοματοςΦίλτρου Is Nothing = False Then
                ΑpodexiΌnοματοςΦίλτρου = Mod_Functions.String_Limit(ΑpodexiΌnοματοςΦίλτρου.ToString, 50)
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(ΑpodexiΌnοματοςΦίλτρου.ToString) & "' WHERE nr01 = '" & SelectedFilterID & "'")
                Fr_Load_Row_Filters()
                ' Reselecting the renamed filter reapplies it after the reload cleared it.
                LUE_Row_Filter.EditValue = CULng(SelectedFilterID)
                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' ΣΤ. Εξαγωγή δεδομένων σε Excel.
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            ' Export is refused only when the view has no data source; an empty bound table still
            ' exports.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim MessageControl As New MessageControl
            ' More than one view in Grid_List.Views means detail views are open, so the user
            ' chooses between the parent list only (value "1") and the list with its details
            ' (value "2"). With a single view no dialog appears and the control's default "1" is
            ' used.
            If Grid_List.Views.Count > 1 Then
                ' The dialog gets its own look and feel, set to the Bezier skin.
                Dim UserLook As New DevExpress.LookAndFeel.UserLookAndFeel(Me) : UserLook.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                Dim TMP_Show = XtraDialog.Show(UserLook, MessageControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
                ' Any answer other than OK cancels the export.
                If TMP_Show <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If

            Dim μήνυμα As XtraSaveFileDialog
            μήνυμα = New XtraSaveFileDialog With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If μήνυμα.ShowDialog = DialogResult.OK Then
                    Dim ExportOptions As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                    ' PrintDetails is switched on so that expanded detail views can be written to
                    ' the file.
                    GV_List.OptionsPrint.PrintDetails = True

                    ' "1" selects data-aware export and any other value WYSIWYG. DefaultExportType
                    ' is a static setting of DevExpress.Export.ExportSettings, so the choice stays
                    ' in effect for later exports in the process.
                    If MessageControl.RDG_Value = "1" Then
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If
                    ' The whole grid control is exported, not only GV_List, so detail views can be
                    ' included.
                    Grid_List.ExportToXlsx(μήνυμα.FileName, ExportOptions)

                    ' Opening the file is offered only when it is found after the export.
                    If Check_File_Exists(μήνυμα.FileName) = True Then
                        If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' The quoted path is started through the shell, which opens it in the
                            ' program associated with its extension.
                            Process.Start(Chr(34) & μήνυμα.FileName & Chr(34))
                        End If
                    End If
            End If

        Catch ex As Exception
            ' Export failures show only the exception message, as a warning.
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim μήνυμα As XtraSaveFileDialog
            μήνυμα = New XtraSaveFileDialog With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If μήνυμα.ShowDialog = DialogResult.OK Then
                ' The grid goes into one DOCX file, and the grid's row heights are kept so that
                ' multi-line remarks are not cut.
                Dim DocxOptions As New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(μήνυμα.FileName, DocxOptions)

                If Check_File_Exists(μήνυμα.FileName) = True Then

                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Process.Start(Chr(34) & μήνυμα.FileName & Chr(34))
                    End If

                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim μήνυμα As XtraSaveFileDialog
            μήνυμα = New XtraSaveFileDialog With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If μήνυμα.ShowDialog = DialogResult.OK Then
                ' The PDF export uses default options.
                GV_List.ExportToPdf(μήνυμα.FileName)

                If Check_File_Exists(μήνυμα.FileName) = True Then

                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Process.Start(Chr(34) & μήνυμα.FileName & Chr(34))
                    End If

                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ' Ζ. Συμπεριφορά Κουμπιών Λίστας.
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Only in the quick access toolbar's menu, the item whose caption equals the localized
            ' "show above ribbon" text is hidden, so the toolbar cannot be moved above the ribbon.
            ' Other items stay visible, and errors are ignored so the menu still opens.
            If e.HitInfo.HitTest = RibbonHitTest.QAT Then
                For Each itemLink As BarItemLink In e.CustomizationMenu.ItemLinks
                    itemLink.Visible = itemLink.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.ShowAboveRibbon)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ' Ζ. Συμπεριφορά Λίστας.
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' Only in the column customization form is a band header painted with its own back
            ' colour; AllowColoring lets the skin draw that colour.
            If e.Info.CustomizationForm AndAlso e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            ' The same is done for column headers, using the colour copied from their band.
            If e.Info.CustomizationForm AndAlso e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        ' The sender's name decides which record items are added, so the same handler can serve
        ' more than one view.
        Dim View As GridView = TryCast(sender, GridView)
        Try
            ' The row menu is replaced only when the click lands on a cell of a data row; group
            ' rows have negative handles and keep the default menu.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                e.Menu.Items.Clear()

                ' The check item starts from Copy_Headers_Enabled so it shows the last choice.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf OnHeaders_Enabled_ItemCheck)))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", New EventHandler(AddressOf OnCopy_PainText_ItemClick), My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", New EventHandler(AddressOf OnCopy_Formated_ItemClick), My.Resources.copy_16x16))

                Dim ActiveGridView As String = View.Name.ToString
                Select Case ActiveGridView

                    Case "View_Main"
                        ' Record actions are added only for View_Main and start a new menu group.
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Προεπιλεγμένων Τιμών Μισθού", New EventHandler(AddressOf On_add_GV_List), My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Προεπιλεγμένων Τιμών Μισθού", New EventHandler(AddressOf On_Edit_GV_List), My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Προεπιλεγμένων Τιμών Μισθού", New EventHandler(AddressOf On_Remove_GV_List), My.Resources.remove_16x16))

                End Select
            End If

            ' In View_Main's column-header menu, the column chooser and best-fit items are
            ' removed.
            If e.MenuType = GridMenuType.Column Then
                Dim ActiveGridView As String = View.Name.ToString
                Select Case ActiveGridView

                    Case "View_Main"
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                        e.Menu.Remove(GridStringId.MenuColumnBestFit)
                        e.Menu.Remove(GridStringId.MenuColumnBestFitAllColumns)
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomizationText)

                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' Gives the column chooser a light yellow background and a Greek title when it opens.
        GV_List.CustomizationForm.BackColor = Color.LightYellow : GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            ' Hidden columns and any column not in the list below keep the default footer drawing;
            ' the list holds the columns that receive summaries.
            If e.Column.Visible = False Then Exit Sub

            If {"Κωδ.", "Paroxh1", "Paroxh2", "Paroxh3", "Bonus", "Μισθός", "Ι.Κ.Α (Ποσό Εργαζόμενου)", "Ι.Κ.Α (Ποσό Εργοδότη)", "Ε.Φ.Κ.Α", "Φ.Μ.Υ", "Σύνολο Παροχών", "Σύνολο Μισθού", "Σύνολο Ασφάλισης", "Σύνολο", "Κόστος Ανά Έτος (Παροχές x12, Μισθός-Ασφάλειες x14)", "Κόστος Ανά Μήνα (Έτος / 11)", "Κόστος Ανά Ώρα (Μήνας / Ώρες)"}.Contains(e.Column.FieldName) = False Then Exit Sub

            ' The default drawing runs first and then the cell is painted over. The whole bounds
            ' are filled blue, then an area one pixel smaller on each side is filled with the
            ' header colour, leaving a one-pixel blue frame. For example, bounds of 100×20 at
            ' (0,0) give an inner area of 98×18 at (1,1).
            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            ' The bold Tahoma 10 font is used only while the text is drawn and is disposed at the
            ' end of the Using block.
            Using TMP_Font As New Font("Tahoma", 10, FontStyle.Bold)

                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)
                e.Appearance.Font = TMP_Font
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using

            ' Handled stops the grid from drawing its default footer over this one.
            e.Handled = True

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Marks hours and hourly-cost cells equal to 0 with an error icon whose tooltip says no
    ''' working hours are declared. The query sets the hourly cost to 0 when hours are 0, so such a
    ''' row gets the icon in both cells.
    ''' </summary>
    Private Sub GV_List_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        Try
            If e.Column.Visible = False Then Exit Sub

            If {"Ώρες Εργασίας", "Κόστος Ανά Ώρα (Μήνας / Ώρες)"}.Contains(e.Column.FieldName) = False Then Exit Sub

            ' A value that cannot convert to Decimal raises an exception that the empty Catch
            ' absorbs, and that cell is drawn without the icon.
            If CDec(e.CellValue) = 0 Then
                Dim cellInfo As GridCellInfo = CType(e.Cell, GridCellInfo)
                cellInfo.ViewInfo.ErrorIconText = "Δεν έχετε δηλώσει ώρες εργασίας"
                cellInfo.ViewInfo.ShowErrorIcon = True
            End If

        Catch
        End Try
    End Sub
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick

        Try
            ' The DoubleClick event carries DXMouseEventArgs, which supplies the click location
            ' needed for the hit test.
            Dim MM As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim HI As GridHitInfo = TryCast(sender, GridView).CalcHitInfo(MM.Location)
            ' Only double-clicks on a row or cell open the edit dialog; headers, footers and empty
            ' space do nothing.
            If HI.InRow OrElse HI.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If
        Catch
        End Try
    End Sub

    ' Η. Conext MenoS.
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        ' The check item's state at click time decides whether headers go to the clipboard, and
        ' the field keeps that state for the next time the menu is built.
        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try

            ' Copies from whichever view has focus, so a focused detail view is copied instead of
            ' the main one.
            Dim TMP_View = TryCast(Grid_List.FocusedView, GridView)
            ' Plain text mode copies the selected cells without formatting.
            TMP_View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            TMP_View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try

            Dim TMP_View = TryCast(Grid_List.FocusedView, GridView)
            ' Formatted mode copies the selected cells together with their display formatting.
            TMP_View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            TMP_View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        ' Context-menu items call the same record routines as the ribbon buttons.
        Fr_Add_Record_GV_List()
    End Sub
    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub
    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

    ' Θ. Διαχείρηση Εγγραφής.

    ' Θ.1. Προσθήκη Εγγραφής.
    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Opens the dialog in add mode. On OK with a new key above 0, it re-reads only that record,
    ''' appends it to View_Main and selects it.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            ' Do_Edit must be set before ShowDialog so the dialog knows it is adding.
            Misthos_Ergazomenou_Add_Edit.Do_Edit = False

            With Misthos_Ergazomenou_Add_Edit
                If .ShowDialog() = DialogResult.OK AndAlso .Last_Inserted_ID > 0 Then

                    Dim Last_Inserted_ID As Integer = Misthos_Ergazomenou_Add_Edit.Last_Inserted_ID
                    Dim Search_Field_Index As Integer = -1

                    ' Loads only the new record into View_Main_Edited_Rows, using the key the
                    ' dialog reports.
                    Fr_Search_After_Add_Edit_GV_List(Last_Inserted_ID)

                    For Each DTR As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' ImportRow copies each re-read row into View_Main, so the list grows
                        ' without rerunning the full query.
                        TMP_DataSet.Tables("View_Main").ImportRow(DTR)
                    Next

                    ' The new row is found by the display text of its code column, searching from
                    ' row 0. A negative result means the row is not shown, for example because an
                    ' active filter hides it, and then nothing is selected.
                    Search_Field_Index = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Last_Inserted_ID.ToString)
                    If Search_Field_Index >= 0 Then
                        ' Any earlier selection is cleared so that only the new row is selected
                        ' and focused.
                        GV_List.ClearSelection() : GV_List.SelectRow(Search_Field_Index) : GV_List.FocusedRowHandle = Search_Field_Index
                    End If
                End If
            End With
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbNewLine & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Disposing the default form instance makes the next access create a new one, so each
            ' add or edit starts from a fresh dialog.
            Misthos_Ergazomenou_Add_Edit.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Runs the main query template for one salary key into View_Main_Edited_Rows, with no
    ''' enabled-employee filter and no grouping.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)
        Dim TMP_Query As String = Query_GV_List
        ' ID is an Integer, so concatenation puts a plain number into the WHERE clause.
        TMP_Query = TMP_Query.Replace("[%%WHERE%%]", "WHERE Misthos.nr01 = " & ID)
        TMP_Query = TMP_Query.Replace("[%%HAVING%%]", "")
        TMP_Query = TMP_Query.Replace("[%%GROUP%%]", "")
        TMP_Query = TMP_Query.Replace("[%%ORDER%%]", "")
        ' The previous single-record table is removed before the new one is added under the same
        ' name.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query, "View_Main_Edited_Rows"))
    End Sub

    ' Θ.2. Επεξεργασία Εγγραφής.
    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub
    Private Sub Fr_Edit_Record_GV_List()
        Dim RecordID As Integer = -1
        Try
            ' Refuses when no query has run, the list is empty, no row is focused or the focused
            ' row has no code.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
            End If

            Dim FocusedRowIndex As Integer = GV_List.FocusedRowHandle
            ' The code cell's value is converted to Integer on assignment.
            RecordID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            ' If the record lock cannot be taken, the edit stops here, and Finally still runs.
            If Lock_Record_For_Edit(SQL_Table_Name, RecordID) = False Then
                Exit Sub
            End If

            ' Edit mode and the record key must both be set before ShowDialog.
            Misthos_Ergazomenou_Add_Edit.Do_Edit = True
            With Misthos_Ergazomenou_Add_Edit
                .Do_Edit_ID = RecordID
                If .ShowDialog() = DialogResult.OK Then

                    ' After OK, the edited record is re-read from the database so the grid shows
                    ' the values as stored, including the recomputed totals.
                    Fr_Search_After_Add_Edit_GV_List(RecordID)

                    For Each DTR As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' The column name is in brackets because it contains a dot. Each row with
                        ' that code has its values overwritten in place, which keeps the row where
                        ' it was in the list.
                        Dim TMP_Rows() As DataRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & RecordID)
                        For Each Del_Row As DataRow In TMP_Rows
                            Dim TMP_Row_Index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(Del_Row)
                            If TMP_Row_Index >= 0 Then TMP_DataSet.Tables("View_Main").Rows.Item(TMP_Row_Index).ItemArray = DTR.ItemArray
                        Next
                    Next
                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally runs on every exit, including the early Exit Sub paths, so Unlock is called
            ' with whatever RecordID holds at that moment, -1 if no row was read.
            Unlock_Record_After_Edit(SQL_Table_Name, RecordID)
            Misthos_Ergazomenou_Add_Edit.Dispose()
        End Try
    End Sub

    ' Θ.3. Διαγραφή Εγγραφής.
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Deletes the focused record after two confirmations, under the same record lock as editing.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        Dim RecordID As Integer = -1
        Try
            ' Same selection checks as editing.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
            End If

            Dim FocusedRowIndex As Integer = GV_List.FocusedRowHandle
            RecordID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            ' The record is locked before the questions, so no other edit can start on it while
            ' the user decides.
            If Lock_Record_For_Edit(SQL_Table_Name, RecordID) = False Then
                Exit Sub
            End If

            If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του επιστήμονα [Κωδ. " & RecordID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Deletes from the database first, then removes the matching rows from
                    ' View_Main so the list changes without a reload.
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & RecordID & "'")

                    Dim TMP_Rows() As DataRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & RecordID)
                    For Each Del_Row As DataRow In TMP_Rows
                        TMP_DataSet.Tables("View_Main").Rows.Remove(Del_Row)
                    Next
                    ' Success is reported only after both the database and the local table are
                    ' updated.
                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & RecordID & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Unlocks in Finally with the same rule as editing.
            Unlock_Record_After_Edit(SQL_Table_Name, RecordID)
        End Try
    End Sub

    ' Ι. Φόρμα... Αποθηκεύσεις.
    Private Sub Misthos_Ergazomenou_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The find panel and filter bar are turned off first, which clears their filters, so the
        ' stored layout does not carry them.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each ActiveGridView As BandedGridView In Grid_List.ViewCollection
            Try

                ' Each view's layout is written to memory and stored as a byte array under this
                ' form's name and the view's name, the same keys Load_Grid_Layout reads at the
                ' next load.
                Dim MyMemoryStream = New IO.MemoryStream
                ActiveGridView.SaveLayoutToStream(MyMemoryStream)
                Save_Grid_Layout(Me.Name, ActiveGridView.Name, MyMemoryStream.ToArray())
            Catch ex As Exception
                ' A failure for one view is reported and the loop goes on with the others.
                XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Misthos_Ergazomenou_FormClosing). // Αδύνατη αποθήκευση View Layout [" & ActiveGridView.Name & "]" & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next

        ' The form is disposed once the layouts are stored.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Content of the export dialog: a question, a two-item radio group ("1" for the parent list
    ''' only, "2" for parent and details) and notes, laid out top to bottom in a LayoutControl.
    ''' </summary>
    Public Class MessageControl : Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl

        Private ReadOnly RDG_Type As New RadioGroup
        ''' <summary>
        ''' Returns the radio group's value as text; it starts at "1".
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
        Public Sub New()
            Dim LC As New LayoutControl With {.Dock = DockStyle.Fill}
            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            ' The empty labels work as spacers between the question, the choices and the notes.
            Question_Label2 = New LabelControl With {.Text = ""}
            RDG_Type = New RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = ""}
            ' The note labels size themselves vertically to fit their text.
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            Dim RDG_Item_1 As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim RDG_Item_2 As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange({RDG_Item_1, RDG_Item_2})
            ' A single column puts the two choices one under the other.
            RDG_Type.Properties.Columns = 1

            LC.AddItem(String.Empty, Question_Label1)
            LC.AddItem(String.Empty, Question_Label2)
            ' Each control is added to the layout in display order, with blank or empty item
            ' labels so that no caption text is shown.
            LC.AddItem(" ", RDG_Type)
            LC.AddItem(String.Empty, Question_Label3)
            LC.AddItem("  ", Question_Label4)
            Controls.Add(LC)

            ' The size is scaled by the same MainForm ratios the grid uses for its column widths.
            Height = 150 * MainForm.Y_Ratio
            Width = 500 * MainForm.X_Ratio
        End Sub
    End Class
End Class
