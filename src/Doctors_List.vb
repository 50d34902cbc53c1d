' Shows the doctors table in a banded grid with credit, debit and balance totals for each doctor,
' and lets the user add, edit, delete, filter, export and copy rows. On load the form fills its
' saved-filter lookup, builds the view's bands and columns, restoring a stored layout when one
' exists, and then clicks Refresh. Refresh runs the grouped SQL query into the "View_Main" table
' of TMP_DataSet, which is bound to the grid. Add and edit re-query a single doctor through the
' same SQL template kept in Query_GV_List and patch that one row into "View_Main" instead of
' reloading the list. Edit, delete and the economics card take a row lock in the database before
' working and release it afterwards. On closing, find text and row filters are cleared and each
' view's layout is saved under the form and view names, which the next build reads back.
Imports System.IO
Imports DevExpress.Data
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraExport
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Utils
Imports System.Drawing

''' <summary>
''' Most handlers here catch their own exceptions and show them in a message box, so a failure in
''' one step reports an error and leaves the form open.
''' </summary>
Public Class Doctors_List

    ' DEFINE CULTURE NAME TO CONVERT DATES FROM GREEK FORMAT
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ' DEFINE A DATASET TO LOAD THE DATA GRID
    Private ReadOnly TMP_DataSet As New DataSet

    ' DECLARE COPY/PASTE VARIABLES
    Private Copy_Headers_Enabled As Boolean = False

    ' DECLARE MAIN GRID QUERY
    Private Query_GV_List As String = ""
    ''' <summary>
    ''' Table name used for the row-lock calls and for the final delete of a doctor; the SQL query
    ''' text names the table directly, so changing this value alone does not point the list at
    ''' another table.
    ''' </summary>
    Private SQL_Table_Name As String = "m1_doctors"

    ''' <summary>
    ''' The filter-panel handler is attached here with AddHandler instead of a Handles clause; it is
    ''' attached once for each form instance, before the first paint.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler GV_List.CustomDrawFilterPanel, AddressOf GV_List_CustomDrawFilterPanel
    End Sub

#Region " MAIN FORM "

    ''' <summary>
    ''' The order of the steps matters: the filter lookup is filled first, then the view's columns
    ''' are built, and only then does Refresh bind data. Binding last lets the loaded table's
    ''' columns meet the prepared banded columns by FieldName.
    ''' </summary>
    Private Sub Doctors_List_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' CALL ALL DOEVENTS
            Application.DoEvents()

            ' CALL defaults
            Fr_Load_Defaults()

            ' CALL Row Filter Load
            Fr_Load_Row_Filters()

            ' CALL EMPTY layouts
            Fr_Arxikopoihsh_View_Main()

            ' SEARCH
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The message appends the inner exception's full ToString, including its stack trace,
            ' when there is one.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Doctors_List_Load)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs once, from Load. The ButtonClick handler is attached here and not in the view build, so
    ''' it is not attached a second time when Restore Layout rebuilds the view.
    ''' </summary>
    Private Sub Fr_Load_Defaults()

        Try

            ' SUPPRESS RIBBON CUSTOMIZMEN
            RibbonControl1.ShowToolbarCustomizeItem = False

            ' ECONOMICS BUTTON
            AddHandler ButtonEdit_Economics.ButtonClick, AddressOf ButtonEdit_Economics_ButtonClick
            ' Buttons.Clear drops whatever buttons the repository item starts with, leaving only
            ' the left-hand glyph button from Economics_Button; the item becomes the editor of the
            ' "Επώνυμο" column in the view build.
            Economics_Button.ImageOptions.Image = My.Resources.currency_16x16 : ButtonEdit_Economics.Buttons.Clear() : ButtonEdit_Economics.Buttons.Add(Economics_Button)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region " GRID VIEWS "
    '----------------------------------------------------------------------------------------------------------------------------------
    '                                                      GRID VIEWS
    '----------------------------------------------------------------------------------------------------------------------------------

    Private Sub Fr_Arxikopoihsh_View_Main()
        ' Rebuilds GV_List from scratch: it unbinds the grid, clears columns and bands, re-creates
        ' them, then either restores the stored layout or applies the default colours, widths and
        ' summaries. It is called at load and again from Restore Layout, so it must leave the view
        ' in the same state on every call; data is bound afterwards by Refresh.
        Try
            ' KANOUME FRESH INITIALIZE
            Grid_List.DataSource = Nothing : Grid_List.ViewCollection.Clear()

            ' VIEWS DEFINITIONS -----------------------------------------------------------------------------------------------------------------

            ' VIEW - 1 MAIN ----------------------------------------------------------------------------

            With GV_List

                ' CLEAR GRID
                .Name = "View_Main"
                ' Clearing columns and bands first keeps a second call, from Restore Layout, from
                ' leaving duplicate columns with the same FieldName.
                .Columns.Clear()
                .Bands.Clear()

                ' LAYOUT BASIC OPTIONS
                .OptionsLayout.StoreAllOptions = True
                ' These Store flags decide what SaveLayoutToStream writes when the form closes and
                ' what RestoreLayoutFromStream reads back. As a result, appearance, visual
                ' options, data settings such as sorting, grouping and filters, and format rules
                ' all carry over between sessions.
                .OptionsLayout.Columns.StoreAppearance = True

                ' LAYOUT VISUAL OPTIONS
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True

                ' LAYOUT DATA OPTIONS
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                ' APPEARENCE
                .Appearance.FocusedRow.ForeColor = Color.Blue

                ' PRINT PDF XLS OPTIONS
                .OptionsPrint.PrintDetails = True

                ' COLUMN CUSTOMIZATION/SELCTION FORM OPTIONS
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Column filtering starts off; the row-filter checkbox turns it on together with
                ' the auto-filter row, and turns both off again when unchecked.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                ' VIEW OPTIONS
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' Columns keep their own widths and the grid scrolls sideways, so the scaled
                ' widths set below are used as given and are not squeezed to fit the grid.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                ' The footer must stay visible because the row count and money totals set up below
                ' are shown there and repainted by GV_List_CustomDrawFooterCell.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                ' FOOTER MENU OPTIONS
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                ' The summary and footer menus are switched off, so users cannot change the
                ' summaries defined in this method.
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                ' FIND PANEL OPTIONS
                .OptionsFind.ShowFindButton = False
                ' The find panel is hidden by default and shown only through Chk_Show_Find, which
                ' sets AlwaysVisible; Find_Type later switches its behaviour between Search and
                ' Filter.
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And

                ' BEHAVIOR OPTIONS
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' Editable together with ReadOnly is needed: the view must be editable for the
                ' "Επώνυμο" column's button editor to open and take clicks, while ReadOnly stops
                ' any cell value from being changed.
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = True

                ' SELECTION OPTIONS
                .OptionsSelection.MultiSelect = True
                ' Cell selection with multi-select lets users mark a block of cells, which is what
                ' the copy items in the row context menu put on the clipboard.
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

                ' CLIPBOARD OPTIONS
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                ' Column headers stay out of copies until the user ticks the headers item in the
                ' row context menu.
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' CREATE COLUMNS
                Dim col_nr01 As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' Each FieldName must equal an AS alias in the main query exactly, because the
                ' bound DataTable's columns are matched to these columns by name. Renaming an
                ' alias without renaming its column leaves that column empty.
                Dim col_adt02 As New BandedGridColumn With {.FieldName = "Α.Φ.Μ", .Visible = True}
                ' The "Επώνυμο" column carries the economics button editor, so pressing its button
                ' opens the focused doctor's economics card.
                Dim col_op01 As New BandedGridColumn With {.FieldName = "Επώνυμο", .Visible = True, .ColumnEdit = ButtonEdit_Economics}
                Dim col_op02 As New BandedGridColumn With {.FieldName = "Όνομα", .Visible = True}
                Dim col_op03 As New BandedGridColumn With {.FieldName = "Διακριτικό", .Visible = False}
                Dim col_op04 As New BandedGridColumn With {.FieldName = "Ειδικότητα", .Visible = True}
                Dim col_op001 As New BandedGridColumn With {.FieldName = "Κατάστημα Εξυπηρέτησης", .Visible = True}
                Dim col_nos01 As New BandedGridColumn With {.FieldName = "Πόλη", .Visible = True}
                Dim col_nos02 As New BandedGridColumn With {.FieldName = "Περιοχή", .Visible = True}
                Dim col_nos03 As New BandedGridColumn With {.FieldName = "Τ.Κ", .Visible = True}
                Dim col_nos04 As New BandedGridColumn With {.FieldName = "Διεύθυνση", .Visible = True}
                Dim col_op09 As New BandedGridColumn With {.FieldName = "Τηλέφωνο (1)", .Visible = True}
                Dim col_op10 As New BandedGridColumn With {.FieldName = "Τηλέφωνο (2)", .Visible = False}
                Dim col_op11 As New BandedGridColumn With {.FieldName = "Κινητό (1)", .Visible = True}
                Dim col_op12 As New BandedGridColumn With {.FieldName = "Κινητό (2)", .Visible = False}
                Dim col_op13 As New BandedGridColumn With {.FieldName = "Email (1)", .Visible = True}
                Dim col_op14 As New BandedGridColumn With {.FieldName = "Email (2)", .Visible = False}
                Dim col_Poso_C As New BandedGridColumn With {.FieldName = "Σύνολο Πίστωσης", .Visible = True}
                Dim col_Poso_D As New BandedGridColumn With {.FieldName = "Σύνολο Χρέωσης", .Visible = True}
                Dim col_Poso_B As New BandedGridColumn With {.FieldName = "Υπόλοιπο", .Visible = True}
                ' A money value of 1234.5 is shown as 1,234.50 €, with group and decimal
                ' separators taken from the current culture.
                col_Poso_C.DisplayFormat.FormatType = FormatType.Numeric : col_Poso_C.DisplayFormat.FormatString = "#,0.00 €"
                col_Poso_D.DisplayFormat.FormatType = FormatType.Numeric : col_Poso_D.DisplayFormat.FormatString = "#,0.00 €"
                col_Poso_B.DisplayFormat.FormatType = FormatType.Numeric : col_Poso_B.DisplayFormat.FormatString = "#,0.00 €"
                Dim col_note_01 As New BandedGridColumn With {.FieldName = "Σημειώσεις", .Visible = True}
                Dim col_record_enter_date As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim col_record_enter_user As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim col_record_update_date As New BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
                Dim col_record_update_user As New BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}
                ' Entry and change timestamps come from the CAST(... AS DATETIME) expressions in
                ' the query and are shown day first, with a four-digit year and 24-hour time with
                ' seconds.
                col_record_enter_date.DisplayFormat.FormatType = FormatType.DateTime : col_record_enter_date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                col_record_update_date.DisplayFormat.FormatType = FormatType.DateTime : col_record_update_date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' CREATE BANDS
                Dim band_Main As New GridBand With {.Caption = "Βασικά Στοιχεία", .Name = "Βασικά Στοιχεία", .VisibleIndex = 0}
                ' VisibleIndex values 0 to 4 fix the order of the bands from left to right; the
                ' record-info band starts hidden, and the user can show it from the column
                ' customization form.
                Dim band_Communication As New GridBand With {.Caption = "Στοιχεία Επικοινωνίας", .Name = "Στοιχεία Επικοινωνίας", .VisibleIndex = 1}
                Dim band_Economics As New GridBand With {.Caption = "Στοιχεία Οικονομικά", .Name = "Στοιχεία Οικονομικά", .VisibleIndex = 2}
                Dim band_Notes As New GridBand With {.Caption = "Σημειώσεις", .Name = "Σημειώσεις", .VisibleIndex = 3}
                Dim band_Record As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 4, .Visible = False}

                band_Main.ImageOptions.Image = My.Resources.Doctor_16x16
                band_Communication.ImageOptions.Image = My.Resources.phone_16x16
                band_Economics.ImageOptions.Image = My.Resources.currency_16x16
                band_Notes.ImageOptions.Image = My.Resources.bofileattachment_16x16
                band_Record.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' ADD VIEWS TO GRID
                Grid_List.ViewCollection.Add(GV_List)
                ' The view joins the grid's collection before its bands and columns are filled,
                ' and the bands are added in the same order as their VisibleIndex values.
                .Bands.AddRange({band_Main, band_Communication, band_Economics, band_Notes, band_Record})

                ' ADD COLUMNS TO BANDS
                band_Main.Columns.Add(col_nr01)
                ' Each column goes into exactly one band. The band decides the heading it sits
                ' under and, in the default branch below, the header colour the column inherits.
                band_Main.Columns.Add(col_adt02)
                band_Main.Columns.Add(col_op01)
                band_Main.Columns.Add(col_op02)
                band_Main.Columns.Add(col_op03)
                band_Main.Columns.Add(col_op04)
                band_Main.Columns.Add(col_op001)
                band_Communication.Columns.Add(col_nos01)
                band_Communication.Columns.Add(col_nos02)
                band_Communication.Columns.Add(col_nos03)
                band_Communication.Columns.Add(col_nos04)
                band_Communication.Columns.Add(col_op09)
                band_Communication.Columns.Add(col_op10)
                band_Communication.Columns.Add(col_op11)
                band_Communication.Columns.Add(col_op12)
                band_Communication.Columns.Add(col_op13)
                band_Communication.Columns.Add(col_op14)
                band_Economics.Columns.Add(col_Poso_C)
                band_Economics.Columns.Add(col_Poso_D)
                band_Economics.Columns.Add(col_Poso_B)
                band_Notes.Columns.Add(col_note_01)
                band_Record.Columns.Add(col_record_enter_date)
                band_Record.Columns.Add(col_record_enter_user)
                band_Record.Columns.Add(col_record_update_date)
                band_Record.Columns.Add(col_record_update_user)

                ' Looks up a layout saved at closing under this form's Name and the view name
                ' "View_Main"; Nothing means no layout is stored yet, either on a first run or
                ' after Restore Layout deleted it.
                Dim MAIN_LayoutStream As Byte() = Load_Grid_Layout(Me.Name, .Name)

                ' When a layout is stored, colours, widths and summaries come from it and the
                ' whole default branch is skipped. Changes to the defaults below therefore take
                ' effect only for users without a stored layout, or after Restore Layout.
                If MAIN_LayoutStream IsNot Nothing Then
                    ' OUR STREAM WITH LAYOUT
                    Dim MAIN_LayoutMemoryStream As New System.IO.MemoryStream(MAIN_LayoutStream)
                    ' RESTORE LAYOUT
                    .RestoreLayoutFromStream(MAIN_LayoutMemoryStream)
                Else
                    ' DEFINE BANDS APPEARENCE
                    band_Main.AppearanceHeader.BackColor = Color.Aquamarine
                    ' These band colours become the header colour of each column in the band, and
                    ' from there the fill colour of its footer cells.
                    band_Communication.AppearanceHeader.BackColor = Color.SkyBlue
                    band_Economics.AppearanceHeader.BackColor = Color.Yellow
                    band_Notes.AppearanceHeader.BackColor = Color.PaleTurquoise
                    band_Record.AppearanceHeader.BackColor = Color.LightBlue

                    ' CENTER BANDS HEADERS
                    For band_counter As Integer = 0 To .Bands.Count - 1
                        ' Every band header is centred and bold, and each column header in it is
                        ' centred and takes the band's colour.
                        .Bands(band_counter).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(band_counter).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For column_counter As Integer = 0 To .Bands(band_counter).Columns.Count - 1
                            ' CustomDrawFooterCell and CustomDrawRowFooterCell read the colour
                            ' copied here, so a column's footer cell follows its band's colour.
                            .Bands(band_counter).Columns(column_counter).AppearanceHeader.BackColor = .Bands(band_counter).AppearanceHeader.BackColor
                            .Bands(band_counter).Columns(column_counter).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    ' DEFINE COLUMNS WIDTH
                    .Columns("Κωδ.").Width = CInt(60 * MainForm.X_Ratio)
                    ' Widths are given at a base size and multiplied by MainForm.X_Ratio. With a
                    ' ratio of 1.25 this column's 70 becomes 87.5, which CInt rounds to 88, and
                    ' the 200 of the name columns becomes 250.
                    .Columns("Α.Φ.Μ").Width = CInt(70 * MainForm.X_Ratio)
                    .Columns("Επώνυμο").Width = CInt(200 * MainForm.X_Ratio)
                    .Columns("Όνομα").Width = CInt(200 * MainForm.X_Ratio)
                    .Columns("Διακριτικό").Width = CInt(130 * MainForm.X_Ratio)
                    .Columns("Ειδικότητα").Width = CInt(130 * MainForm.X_Ratio)
                    .Columns("Κατάστημα Εξυπηρέτησης").Width = CInt(130 * MainForm.X_Ratio)
                    .Columns("Πόλη").Width = CInt(130 * MainForm.X_Ratio)
                    .Columns("Περιοχή").Width = CInt(130 * MainForm.X_Ratio)
                    .Columns("Τ.Κ").Width = CInt(50 * MainForm.X_Ratio)
                    .Columns("Διεύθυνση").Width = CInt(160 * MainForm.X_Ratio)
                    .Columns("Τηλέφωνο (1)").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Τηλέφωνο (2)").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Κινητό (1)").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Κινητό (2)").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Email (1)").Width = CInt(170 * MainForm.X_Ratio)
                    .Columns("Email (2)").Width = CInt(170 * MainForm.X_Ratio)
                    .Columns("Σύνολο Πίστωσης").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns("Σύνολο Χρέωσης").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns("Υπόλοιπο").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns("Σημειώσεις").Width = CInt(280 * MainForm.X_Ratio)
                    .Columns("Ημ. Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                    .Columns("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                    .Columns("Ημ. Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)
                    .Columns("Χρήστης Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)
                    ' Only the two date columns have centred cell text; every other column keeps
                    ' its default alignment.
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' FIND DEFAULT FOOTER
                    .Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem With {.SummaryType = SummaryItemType.Count, .FieldName = "Κωδ.", .DisplayFormat = "# {0} # "})
                    ' Footer totals: "Κωδ." counts the rows shown, so 42 rows appear as "# 42 # ",
                    ' and the three money columns are summed over the rows that remain after
                    ' filtering.
                    .Columns("Σύνολο Πίστωσης").Summary.Add(New GridColumnSummaryItem With {.SummaryType = SummaryItemType.Sum, .FieldName = "Σύνολο Πίστωσης", .DisplayFormat = "{0:0,#.00} € "})
                    .Columns("Σύνολο Χρέωσης").Summary.Add(New GridColumnSummaryItem With {.SummaryType = SummaryItemType.Sum, .FieldName = "Σύνολο Χρέωσης", .DisplayFormat = "{0:0,#.00} € "})
                    .Columns("Υπόλοιπο").Summary.Add(New GridColumnSummaryItem With {.SummaryType = SummaryItemType.Sum, .FieldName = "Υπόλοιπο", .DisplayFormat = "{0:0,#.00} € "})

                    ' MAIN GROUP SUMMARY
                    .GroupSummary.Clear()
                    ' GroupSummary is cleared first so a rebuild does not add duplicates. The four
                    ' items tied to a column appear under that column in the group footer when the
                    ' group is expanded, and the three items without a column appear in the group
                    ' row's own text.
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Σύνολο Πίστωσης", .Columns("Σύνολο Πίστωσης"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Σύνολο Χρέωσης", .Columns("Σύνολο Χρέωσης"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Υπόλοιπο", .Columns("Υπόλοιπο"), "{0:0,#.00} € "))
                    Dim CL_GroupSummaryItem_01 As New GridGroupSummaryItem With {.FieldName = "Σύνολο Πίστωσης", .DisplayFormat = " [Σύνολο Πίστωσης = {0:0,#.00} € ] ", .SummaryType = SummaryItemType.Sum}
                    Dim CL_GroupSummaryItem_02 As New GridGroupSummaryItem With {.FieldName = "Σύνολο Χρέωσης", .DisplayFormat = " [Σύνολο Χρέωσης = {0:0,#.00} € ] ", .SummaryType = SummaryItemType.Sum}
                    Dim CL_GroupSummaryItem_03 As New GridGroupSummaryItem With {.FieldName = "Υπόλοιπο", .DisplayFormat = " [Υπόλοιπο = {0:0,#.00} € ] ", .SummaryType = SummaryItemType.Sum}
                    .GroupSummary.AddRange({CL_GroupSummaryItem_01, CL_GroupSummaryItem_02, CL_GroupSummaryItem_03})
                End If

                ' LOCK COLUMN READ ONLY
                For box_counter As Integer = 0 To .Columns.Count - 1
                    ' This loop runs after the layout restore as well as after the defaults.
                    ' Whatever the stored layout holds, every column is locked except "Επώνυμο",
                    ' which must stay editable for its economics button to work.
                    .Columns(box_counter).OptionsColumn.AllowEdit = False
                Next

                ' ENABLE EDITING FOR COLUMN
                .Columns("Επώνυμο").OptionsColumn.AllowEdit = True

            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The wait form is shown only if it is not already up, because Restore Layout calls this
    ''' through PerformClick while its own wait form is open; the Finally block then closes that
    ''' shared wait form.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' SHOW WAIT FORM
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            ' The description text is set even when the wait form was opened by another handler,
            ' replacing that handler's text.
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' CALL NEW QUERY
            Fr_Load_SQL_Query()

        Catch ex As Exception
            ' The wait form is closed before the message box and again, harmlessly, in Finally,
            ' since the visibility check makes the second close do nothing.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' CLOSE WAIT FORM
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the main query template and stores it in Query_GV_List for the single-row re-queries
    ''' after add and edit. It then fills the template's four bracketed markers with plain string
    ''' Replace calls, here an empty WHERE, HAVING and ORDER and a GROUP BY m1_doctors.nr01, and
    ''' rebinds the grid to a freshly loaded "View_Main" table.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        ' Each doctor row is LEFT JOINed to its store and to all its economics movements, then
        ' collapsed by GROUP BY nr01. Category 2 movements add to the credit column and category 1
        ' movements to the debit column, and the balance is credit minus debit: movements (2,
        ' 100), (2, 50) and (1, 30) give 150, 30 and 120. A doctor with no movements gets NULL
        ' categories, so every IF falls to 0. Other categories count in neither column.
        Try

            ' DEFINE MAIN QUERY
            Query_GV_List = "SELECT
                    m1_doctors.nr01         AS `Κωδ.`,
                    m1_doctors.afm          AS `Α.Φ.Μ`,
                    m1_doctors.epwnymo      AS `Επώνυμο`,
	                m1_doctors.onoma        AS `Όνομα`,
                    m1_doctors.diakritiko   AS `Διακριτικό`,
                    m1_doctors.eidikothta   AS `Ειδικότητα`,
                    Katasthmata.p02         AS `Κατάστημα Εξυπηρέτησης`,
                    m1_doctors.polh         AS `Πόλη`,
                    m1_doctors.perioxh      AS `Περιοχή`,
                    m1_doctors.tk           AS `Τ.Κ`, 
                    m1_doctors.dieythinsh   AS `Διεύθυνση`, 
                    m1_doctors.thlefwno1    AS `Τηλέφωνο (1)`, 
                    m1_doctors.thlefwno2    AS `Τηλέφωνο (2)`,
                    m1_doctors.kinhto1      AS `Κινητό (1)`,
                    m1_doctors.kinhto2      AS `Κινητό (2)`,
                    m1_doctors.Email1       AS `Email (1)`,
                    m1_doctors.Email2       AS `Email (2)`,
                    m1_doctors.info         AS `Σημειώσεις`,
                    SUM(IF(Economics.Kathgoria_Kinhshs = 2, IFNULL(Economics.poso, 0), 0))                                                                          AS `Σύνολο Πίστωσης`,
                    SUM(IF(Economics.Kathgoria_Kinhshs = 1, IFNULL(Economics.poso, 0), 0))                                                                          AS `Σύνολο Χρέωσης`,
                    SUM(IF(Economics.Kathgoria_Kinhshs = 2, IFNULL(Economics.poso, 0), 0)) - SUM(IF(Economics.Kathgoria_Kinhshs = 1, IFNULL(Economics.poso, 0), 0)) AS `Υπόλοιπο`,

                    CAST(CONCAT(m1_doctors.remfdate, ' ', m1_doctors.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
                    m1_doctors.remfuser                                                     AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(m1_doctors.remdate, ' ', m1_doctors.remtime) AS DATETIME)   AS `Ημ. Τροποποίησης`,
                    m1_doctors.remuser                                                      AS `Χρήστης Τροποποίησης`

                FROM [DEM_DB].m1_doctors
                LEFT JOIN [PEG_DB].t07                  AS `Katasthmata`    ON m1_doctors.katasthma_id  = Katasthmata.p01
                LEFT JOIN [DEM_DB].m1_doctors_economics AS `Economics`      ON m1_doctors.nr01          = Economics.doctor_nr01

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

            ' APPLY WHERE CONDITIONS IF NEEDED
            Dim TMP_Q01 As String = Query_GV_List : TMP_Q01 = TMP_Q01.Replace("[%%WHERE%%]", "") : TMP_Q01 = TMP_Q01.Replace("[%%HAVING%%]", "") : TMP_Q01 = TMP_Q01.Replace("[%%GROUP%%]", "GROUP BY m1_doctors.nr01") : TMP_Q01 = TMP_Q01.Replace("[%%ORDER%%]", "")

            ' LOAD MAIN VIEW
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            ' The old "View_Main" is removed before the new one is added, because a DataSet cannot
            ' hold two tables with the same name.
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Q01, "View_Main"))
            ' Binding the DataTable itself means later ImportRow, ItemArray and Rows.Remove calls
            ' on "View_Main" appear in the grid without a reload, while a refresh replaces the
            ' whole table and every row patched into it.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            ' CLOSE FORM IF NEEDED
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid to its built-in defaults. The two toggles are unchecked, each view's stored
    ''' layout is deleted, and the view is rebuilt; with no stored layout the default branch runs,
    ''' and Refresh then reloads the data.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try

            ' SHOW WAIT FORM
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            ' Setting Checked raises the two CheckedChanged handlers, which hide the find panel
            ' and the row-filter controls and clear their filters before the view is rebuilt.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Each view is cast to BandedGridView; after Fr_Arxikopoihsh_View_Main the collection
            ' holds only GV_List.
            For Each MyView As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, MyView.Name)
            Next

            ' CALL EMPTY layouts
            Fr_Arxikopoihsh_View_Main()

            ' SEARCH
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' CLOSE WAIT FORM
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Checking shows the find panel permanently together with the Find_Type selector. Unchecking
    ''' first empties FindFilterText, so no hidden search keeps narrowing or highlighting rows, and
    ''' then hides both.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    ' FindFilterText is emptied before the panel is hidden; the order keeps a
                    ' search typed earlier from staying in effect while the panel is out of sight.
                    GV_List.FindFilterText = "" : GV_List.OptionsFind.AlwaysVisible = False : Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Find_Type "1" makes the find panel only highlight matches (Search), and "2" hides rows that
    ''' do not match (Filter); any other value leaves the behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1" : GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    ''' <summary>
    ''' Checking shows the saved-filter lookup and its menu, allows column filtering with the
    ''' auto-filter row, and re-applies the stored filter of the entry still selected in the lookup,
    ''' since unchecking had cleared it from the view. Unchecking hides those controls and clears
    ''' every column filter.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always : Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True : GV_List.OptionsView.ShowAutoFilterRow = True
                    ' The selected key is turned back into its lookup row to read the stored
                    ' filter string; the "[Χωρίς Φίλτρο]" row holds an empty string, which leaves
                    ' the view unfiltered.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim TMP_DataRowView As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = TMP_DataRowView("Filter").ToString
                    End If
                ' Hiding the controls alone would leave the grid filtered with no visible way to
                ' see why, so the column filters are cleared as well.
                Case False
                    ' HIDE OPTIONS
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never : Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    ' CLEAR PREVIOUS ROW FILTER
                    GV_List.OptionsCustomization.AllowFilter = False : GV_List.OptionsView.ShowAutoFilterRow = False : GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " FILTERS MANAGEMENT "
    '----------------------------------------------------------------------------------------------------------------------------------
    '                                                      FILTERS MANAGEMENT
    '----------------------------------------------------------------------------------------------------------------------------------

    Private Sub Fr_Load_Row_Filters()
        ' Reloads the saved-filter lookup from the settings table, taking only entries for the
        ' current user and this form, with a fixed first row whose key is '-1' and whose filter is
        ' empty so the user can always pick the unfiltered list. It ends by clearing the
        ' selection, which through LUE_Row_Filter_EditValueChanged also clears the grid's active
        ' filter; callers that want a filter kept re-select it afterwards.
        Try

            ' QUERY FOR ROW FILTERS
            Dim TMP_Q01 As String = "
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
				  AND User = '" & EscapeSTR(MainForm.Username) & "'
				  AND Form_Name = '" & Me.Name & "'"

            ' Like "View_Main", the "Filters" table is dropped and re-added, because the DataSet
            ' rejects a second table with the same name.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Q01, "Filters"))
            ' DisplayMember shows the name, while ValueMember "Κωδ." is the key kept in EditValue;
            ' the other handlers look the row back up with GetDataSourceRowByKeyValue on that key.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns builds the dropdown columns from the table, so the "Filter" column
            ' can be hidden only after this call; AutoSearchColumnIndex 1 makes typing search the
            ' name column.
            REP_LUE_Row_Filter.PopulateColumns() : REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            ' ΑΠΟΚΡΥΨΗ COLUMNS
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15 : REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' ΕΠΑΝΑΦΟΡΑ ΤΙΜΗΣ
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the chosen saved filter's stored string to the grid, and clearing the lookup removes
    ''' the active filter instead. This runs for the user's own picks and also when code sets
    ''' EditValue, as Fr_Load_Row_Filters and the save, update and rename handlers do.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then GV_List.ActiveFilterString = Nothing : Exit Sub
            ' The lookup row is read through its key, and the "Filter" column holds the filter
            ' text that was saved from GV_List.ActiveFilterString.
            Dim TMP_DataRowView As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            GV_List.ActiveFilterString = TMP_DataRowView("Filter").ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' ΕΛΕΓΧΟΣ ΑΝ ΕΧΕΙ ΔΗΛΩΘΕΙ FILTER
            If GV_List.ActiveFilterString.ToString = "" Then
                ' An empty filter is refused, so the settings table gets no entries that filter
                ' nothing.
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' DEFINE NEW FILTER NAME INPUT BOX
            Dim TextEditor As New TextEdit
            ' The input box is built from a plain TextEdit; DefaultButtonIndex 0 makes the first
            ' button the default one.
            Dim TMP_Input_Args As DevExpress.XtraEditors.XtraInputBoxArgs = New DevExpress.XtraEditors.XtraInputBoxArgs
            TMP_Input_Args.Caption = "Νέο Φίλτρο" : TMP_Input_Args.Prompt = "Όνομα Φίλτρου:" : TMP_Input_Args.Editor = TextEditor : TMP_Input_Args.DefaultButtonIndex = 0
            Dim TMP_Result As Object = XtraInputBox.Show(TMP_Input_Args)

            ' A Nothing result is treated as cancel, and nothing is saved.
            If TMP_Result IsNot Nothing Then
                ' ΟΡΙΟ ΟΝΟΜΑΤΟΣ ΣΕ 50 ΧΑΡΑΚΤΗΡΕΣ
                TMP_Result = String_Limit(TMP_Result.ToString, 50)

                ' SQL SAVE
                Dim TMP_Q01 As String = "INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(TMP_Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')"
                ' The entry is stored with this user, this form's Name and Type 'Filter', the same
                ' three values Fr_Load_Row_Filters selects on, so it shows only in this form and
                ' only for this user.
                DATABASE_UPDATE(TMP_Q01)

                ' UPDATE FILTERS + SELECT NEW
                Fr_Load_Row_Filters()
                ' The new row is found by its display name because the insert returns no id. Names
                ' are not checked for uniqueness, so of the rows with this name the highest id (the
                ' newest) is taken.
                LUE_Row_Filter.EditValue = CULng(Newest_Filter_Row(TMP_DataSet.Tables("Filters"), TMP_Result)("Κωδ."))

                ' OK MESSAGE
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter by its key after confirmation, clears the column filters
    ''' and reloads the lookup, which leaves nothing selected.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try

            ' With nothing selected there is no key to delete, so the user is told and the handler
            ' stops.
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' EXTRACT FILTER VALUES
            Dim TMP_DataRowView As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            ' The name is read only for the confirmation text.
            Dim Filter_Name As String = TMP_DataRowView("Όνομα Φίλτρου").ToString

            Dim TMP_Dialog_Result As DialogResult = XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Any answer other than Yes, including closing the box, keeps the filter.
            If TMP_Dialog_Result <> DialogResult.Yes Then Exit Sub

            ' DELETE FILTER
            DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")

            ' CLEAR PREVIOUS ROW FILTER
            GV_List.ClearColumnsFilter()

            ' UPDATE FILTERS
            Fr_Load_Row_Filters()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the selected saved filter's stored string with the grid's current filter, keeping
    ''' its name and key. The '-1' row cannot be updated, because it exists only in the lookup query
    ''' and not in the settings table.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' EXTRACT FILTER VALUES
            Dim SavedFilter_ID As String = LUE_Row_Filter.EditValue.ToString
            ' '-1' is the key of the built-in no-filter row added by the UNION in
            ' Fr_Load_Row_Filters.
            If SavedFilter_ID = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' UPDATE FILTER
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & SavedFilter_ID & "'")

            ' UPDATE FILTERS + SELECT NEW
            Fr_Load_Row_Filters()
            ' Fr_Load_Row_Filters has just cleared the selection and the grid filter; selecting
            ' the same key again re-applies the updated filter through EditValueChanged.
            LUE_Row_Filter.EditValue = CULng(SavedFilter_ID)

            ' OK MESSAGE
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the selected saved filter in the settings table, keeping its key and filter string,
    ''' and then re-selects it so its filter stays applied.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            ' CHECK IF FILTER EXISTS
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' DEFINE FILTER_ID A
            Dim SavedFilter_ID As String = LUE_Row_Filter.EditValue.ToString
            ' The built-in no-filter row has key '-1' and cannot be renamed, because it is not
            ' stored in the settings table.
            If SavedFilter_ID = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' DEFINE NEW FILTER NAME INPUT BOX
            Dim TextEditor As New TextEdit
            Dim TMP_Input_Args As DevExpress.XtraEditors.XtraInputBoxArgs = New DevExpress.XtraEditors.XtraInputBoxArgs
            TMP_Input_Args.Caption = "Μετονομασία Φίλτρου" : TMP_Input_Args.Prompt = "Νέο Όνομα Φίλτρου:" : TMP_Input_Args.Editor = TextEditor : TMP_Input_Args.DefaultButtonIndex = 0
            Dim TMP_Result As Object = XtraInputBox.Show(TMP_Input_Args)

            ' A Nothing result from the input box is treated as cancel, and the stored name stays
            ' as it was.
            If TMP_Result IsNot Nothing Then
                ' ΟΡΙΟ ΟΝΟΜΑΤΟΣ ΣΕ 50 ΧΑΡΑΚΤΗΡΕΣ
                TMP_Result = String_Limit(TMP_Result.ToString, 50)

                ' SQL UPDATE
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(TMP_Result.ToString) & "' WHERE nr01 = '" & SavedFilter_ID & "'")

                ' UPDATE FILTERS + SELECT RENAMED
                Fr_Load_Row_Filters()
                ' The reload cleared the selection and the grid filter, so the renamed entry is
                ' selected again, which re-applies its filter.
                LUE_Row_Filter.EditValue = CULng(SavedFilter_ID)

                ' OK MESSAGE
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " EXPORT DATA "
    '----------------------------------------------------------------------------------------------------------------------------------
    '                                                      EXPORT DATA
    '----------------------------------------------------------------------------------------------------------------------------------

    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        ' Exports the whole grid to an .xlsx file chosen by the user. Only when the grid holds
        ' more than one view is the user asked whether to include child lists, and the answer sets
        ' the export type.
        Try
            ' CHECK FOR EMPTY LIST
            If GV_List.DataSource Is Nothing Then
                ' A grid that has never been refreshed has no DataSource; a bound table with no
                ' rows still passes this check.
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' DEFINE NEW CONTROL WITH PRINT SELECTION OPTION
            Dim MyControl As New MessageControl

            ' CLONE FORM GRID NAVIGATION VIEWS CONTROL + SUBMIT AND ABORT
            If Grid_List.Views.Count > 1 Then
                ' ON MASTER/DETAIL PRINT QUESTION
                Dim TMP_Skin As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                ' A separate look-and-feel set to the Bezier skin is passed to the dialog, so the
                ' question is drawn with that skin whatever skin the form itself uses.
                TMP_Skin.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                Dim DialogResult As DialogResult = XtraDialog.Show(TMP_Skin, MyControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
                If DialogResult <> DialogResult.OK Then Exit Sub
            End If

            ' INITIALISE FILE DIALOG
            Dim SaveFileDialog1 As New XtraSaveFileDialog() With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)}
            ' When no question was shown, MyControl keeps its default "1" and the export is
            ' data-aware. ExportSettings.DefaultExportType is a static library setting, so the
            ' type chosen here stays in effect for later exports anywhere in the application until
            ' it is set again.
            With SaveFileDialog1
                ' OPEN DIALOG
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' CREATE NEW OPTION SHEET
                    Dim Count_Options As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                    ' ASK IF WE WANT CHILD LISTS AS WELL
                    If MyControl.RDG_Value = "1" Then
                        ' PUT FLAG FOR PARENT LIST AND IGNORE EXPANDED CHILD LISTS
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else
                        ' PUT FLAG TO EXPORT PARENT LIST AND ALL EXPANDED CHILD LISTS
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If

                    ' EXPORT EXCEL
                    Grid_List.ExportToXlsx(.FileName, Count_Options)

                    ' START EXE
                    If Check_File_Exists(.FileName) Then
                        ' Opening is offered only when the file exists after export; the path is
                        ' wrapped in double quotes and handed to Process.Start.
                        If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start(String.Concat("""", .FileName, """"))
                    End If
                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message(), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List alone to a single .docx file with row heights kept; unlike the Excel export,
    ''' there is no question about child lists.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            ' CHECK FOR EMPTY LIST
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' INITIALISE FILE DIALOG
            Dim SaveFileDialog1 As New XtraSaveFileDialog() With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)}
            ' The save dialog starts on the user's desktop, and cancelling it exports nothing.
            With SaveFileDialog1
                ' OPEN DIALOG
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' CREATE NEW OPTION SHEET
                    Dim Count_Options As New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                    ' EXPORT WORD
                    GV_List.ExportToDocx(.FileName, Count_Options)
                    ' START EXE
                    If Check_File_Exists(.FileName) Then
                        ' As with Excel, opening the file is offered only when Check_File_Exists
                        ' confirms it was written.
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start(String.Concat("""", .FileName, """"))
                    End If
                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message(), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List to PDF with the library's default options, after the same empty-list check
    ''' and save dialog as the other exports.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            ' CHECK FOR EMPTY LIST
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' INITIALISE FILE DIALOG
            Dim SaveFileDialog1 As New XtraSaveFileDialog() With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)}
            ' Only a confirmed save dialog leads to an export; cancelling ends the handler without
            ' writing anything.
            With SaveFileDialog1
                ' OPEN DIALOG
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' EXPORT PDF
                    GV_List.ExportToPdf(.FileName)
                    ' START EXE
                    If Check_File_Exists(.FileName) Then
                        ' Yes opens the exported PDF through Process.Start with the quoted path,
                        ' and No leaves it on disk.
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start(String.Concat("""", .FileName, """"))
                    End If
                End If
            End With
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message(), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#Region " RIBBON CONTROL CUSTOMIZATION "
    '--------------------------------------------------------------------------------------------------------------------------------
    '                                                   RIBBON CONTROL CUSTOMIZATION
    '--------------------------------------------------------------------------------------------------------------------------------

    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        ' When the ribbon's right-click menu opens over an item, the entry whose caption equals
        ' the localized add-to-toolbar text is hidden. Together with ShowToolbarCustomizeItem =
        ' False in Fr_Load_Defaults, this keeps users from changing the quick access toolbar.
        ' Comparing against BarLocalizer matches the caption in whatever language the ribbon is
        ' localized to, and errors are ignored.
        Try

            ' Menus opened over anything other than an item are left unchanged.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.Item Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' REMOVE BARITEM FROM CONTEXT MENU
                    link.Visible = link.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.AddCommandToToolBar)
                Next
            End If

        Catch ex As Exception : End Try
    End Sub

#End Region

#Region " CUSTOMIZE 'VIEW' UI "
    '--------------------------------------------------------------------------------------------------------------------------------
    '                                                   CUSTOMIZE UI VIEW
    '--------------------------------------------------------------------------------------------------------------------------------

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        ' Only headers painted inside the column customization form are changed. There the band's
        ' own header colour is applied and AllowColoring is set, so the band looks the same in the
        ' form as in the grid.
        Try
            ' Band headers in the grid itself keep the colours from their appearance, so nothing
            ' changes there.
            If e.Info.CustomizationForm Then
                ' Bands with no colour set (Color.Empty) keep the default look.
                If e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor : e.Info.AllowColoring = True
            End If
        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ''' <summary>
    ''' The same treatment for column headers listed in the customization form, so hidden columns
    ''' show their band's colour there.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm Then
                If e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor : e.Info.AllowColoring = True
            End If
        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ''' <summary>
    ''' Only the colours are changed; the grid still draws the panel's text and buttons.
    ''' </summary>
    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs)
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        ' Blue text on light yellow matches the focused-row text colour and the customization form
        ' background used elsewhere on this form.
        e.Appearance.ForeColor = Color.Blue
    End Sub

#End Region

#Region " CUSTOMIZE 'POPUP MENU' ACTIONS "
    '--------------------------------------------------------------------------------------------------------------------------------
    '                                                   CUSTOMIZE POPUP MENU ACTIONS
    '--------------------------------------------------------------------------------------------------------------------------------

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        ' CLONE OBJECT
        Dim view As GridView = TryCast(sender, GridView)

        ' The row context menu is rebuilt on every opening, so its header check item reads
        ' Copy_Headers_Enabled to show the current state. For column header menus, the handler
        ' only removes expand-all and collapse-all.
        Try

            ' DATA VIEW MENU
            If e.MenuType = GridMenuType.Row Then

                ' Only a right-click on a data cell replaces the menu; group rows have negative
                ' handles and clicks outside a column have no Column, and both keep the grid's
                ' default menu.
                If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                    ' The default items are cleared, so the copy commands below and the record
                    ' commands are the only entries.
                    e.Menu.Items.Clear()
                    ' The check item starts from Copy_Headers_Enabled, which
                    ' OnHeaders_Enabled_ItemCheck updates together with the clipboard option.
                    e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                    ' The add, edit and delete items are added only for the view named
                    ' "View_Main", the Name given to GV_List when it is built.
                    Dim MV_Name As String = view.Name.ToString
                    Select Case MV_Name
                        Case "View_Main"
                            e.Menu.Items.Add(New DXMenuItem("Προσθήκη Επιστήμονα", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
                            e.Menu.Items.Add(New DXMenuItem("Διαχείριση Επιστήμονα", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                            e.Menu.Items.Add(New DXMenuItem("Διαγραφή Επιστήμονα", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))
                    End Select

                End If
            End If

            ' COLUMNS HEADER MENU
            If e.MenuType = GridMenuType.Column Then
                ' The same name check limits the removal of expand-all and collapse-all to the
                ' main view's header menu.
                Dim MV_Name As String = view.Name.ToString
                Select Case MV_Name
                    Case "View_Main"
                        ' REMOVES SHOW DETAILS / EXPAND / COLLAPSE OPTIONS TO HIDE DETAIL CHILD
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuRowExpandAll)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuRowCollapseAll)
                End Select
            End If

        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ''' <summary>
    ''' Recolours and retitles the column customization form each time it opens; the band and column
    ''' header handlers above paint the headers shown inside it.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

#End Region

#Region " CUSTOMIZE GRID UI "
    '--------------------------------------------------------------------------------------------------------------------------------
    '                                                   CUSTOMIZE GRID  UI
    '--------------------------------------------------------------------------------------------------------------------------------

    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        ' Repaints the total footer cells of the count and money columns. The default drawing runs
        ' first, the whole cell is then filled blue, and a rectangle one pixel smaller on each
        ' side is refilled with the column's header colour, leaving a one-pixel blue frame, before
        ' the text is drawn again in bold. Hidden columns and all other columns keep the default
        ' drawing.
        Try
            ' SKIP NOT VISIBLE COLUMNS
            If e.Column.Visible = False Then Exit Sub

            ' DECLARE SELECTED COLUMNS
            Dim Selected_Names As String() = {"Κωδ.", "Σύνολο Πίστωσης", "Σύνολο Χρέωσης", "Υπόλοιπο"}

            ' CHECK CURRENT COLUMN & CHANGE APPEARANCE BASED ON NAME
            If Selected_Names.Contains(e.Column.FieldName) Then
                ' DefaultDraw paints the standard cell first, so whatever the fills below leave
                ' uncovered still looks normal.
                e.DefaultDraw()
                ' Inflate(-1, -1) shrinks the rectangle by one pixel on every side: bounds of 120
                ' by 20 at (10, 5) become 118 by 18 at (11, 6).
                Dim Rect As Rectangle = e.Bounds : Rect.Inflate(-1, -1)
                ' The Using block disposes the font and brush once the text is drawn, so the font
                ' set on e.Appearance is used only for this one paint.
                Using MV_Font As New System.Drawing.Font("Tahoma", 10, System.Drawing.FontStyle.Bold), MV_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                    e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                    e.Graphics.FillRectangle(MV_Brush, Rect)
                    e.Appearance.Font = MV_Font
                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Rect)
                End Using
                ' Handled = True stops the grid from drawing the cell again over this custom
                ' painting.
                e.Handled = True
            End If

        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ''' <summary>
    ''' Group footer cells get the same painting with a red frame instead of blue, which sets group
    ''' subtotals apart from the list totals.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            ' SKIP NOT VISIBLE COLUMNS
            If e.Column.Visible = False Then Exit Sub

            ' DECLARE SELECTED COLUMNS
            Dim Selected_Names As String() = {"Κωδ.", "Σύνολο Πίστωσης", "Σύνολο Χρέωσης", "Υπόλοιπο"}

            ' CHECK CURRENT COLUMN & CHANGE APPEARANCE BASED ON NAME
            If Selected_Names.Contains(e.Column.FieldName) Then
                e.DefaultDraw()
                Dim Rect As Rectangle = e.Bounds : Rect.Inflate(-1, -1)
                Using MV_Font As New System.Drawing.Font("Tahoma", 10, System.Drawing.FontStyle.Bold)
                    e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                    ' This brush comes from e.Cache, which manages it, so only the font needs a
                    ' Using block here.
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Rect)
                    e.Appearance.Font = MV_Font
                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Rect)
                End Using
                e.Handled = True
            End If

        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

#End Region

#Region " CUSTOMIZE GRID ACTIONS "
    '--------------------------------------------------------------------------------------------------------------------------------
    '                                                       CUSTOMIZE GRID ACTIONS
    '--------------------------------------------------------------------------------------------------------------------------------

    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        ' Opens the edit form only when the double-click lands on a row or a cell; hit-testing the
        ' mouse position keeps double-clicks on headers, footers and the group panel from opening
        ' it. Errors, such as an event that carries no mouse data, are ignored.
        Try
            Dim DXClickInfo As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim view As GridView = TryCast(TryCast(sender, GridView), GridView)
            ' CalcHitInfo takes the click point in grid coordinates and reports which grid element
            ' lies under it.
            Dim RowCell_Info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(DXClickInfo.Location)
            If RowCell_Info.InRow OrElse RowCell_Info.InRowCell Then
                ' CALL DOCTORS EDIT FORM WITH AUTO-SELECTION
                Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ' GRID COPY CONTEXT MENU COMMANDS
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        ' Copy_Headers_Enabled remembers the choice, because the menu and its check item are
        ' created again on every opening.
        Dim menuItem As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If menuItem.Checked Then
            Copy_Headers_Enabled = True : GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False : GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim TMP_GridView As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' The clipboard mode is set before every copy because both copy commands share the
            ' view's single ClipboardMode; without it, a plain copy made after a formatted one
            ' would stay formatted.
            TMP_GridView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            TMP_GridView.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current cell selection of the focused view with formatting kept, in the same way
    ''' as the plain-text copy.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim TMP_GridView As GridView = TryCast(Grid_List.FocusedView, GridView)
            TMP_GridView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            TMP_GridView.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' SELECT CORRECT ITEM FOR OPEN PARENT/CHILD GRID FORMS CONTEXT MENU COMMANDS
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        ' The context-menu entries forward to the same routines as the ribbon buttons, so menu and
        ' ribbon behave alike.
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

#End Region

#Region " GRID CRUD FROM RIBBON "
    '--------------------------------------------------------------------------------------------------------------------------------
    '                                                       CUSTOMIZE GRID ACTIONS
    '--------------------------------------------------------------------------------------------------------------------------------

    ' ADD NEW RECORD ON MAIN GRID
    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        ' The ribbon button and the context-menu item share Fr_Add_Record_GV_List.
        Fr_Add_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Opens Doctors_Add_Edit in add mode. When it returns OK with a positive Last_Inserted_ID,
    ''' that one doctor is queried, appended to "View_Main" and selected, so the new row appears
    ''' without reloading the list. The form is disposed in Finally on every path, cancel included.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            ' DECLARE VARIABLES
            Dim New_Rec_ID As Integer
            Dim Select_Rec_ID As Integer

            ' SET EDIT FLAG FALSE
            Doctors_Add_Edit.Do_Edit = False

            ' OPEN EDIT FORM
            If Doctors_Add_Edit.ShowDialog() <> DialogResult.OK Then Exit Sub

            ' CHECK NEW RECORD ID
            If Doctors_Add_Edit.Last_Inserted_ID <= 0 Then Exit Sub

            ' DEFINE NEW ID POINTER
            New_Rec_ID = Doctors_Add_Edit.Last_Inserted_ID
            Select_Rec_ID = -1

            ' CALL SEARCH AFTER ADD/EDIT FOR NEW RECORD
            Fr_Search_After_Add_Edit_GV_List(New_Rec_ID)
            ' ImportRow copies each re-queried row into "View_Main"; the query filters on one nr01
            ' and groups by it, so at most one row is appended.
            For Each myrow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                TMP_DataSet.Tables("View_Main").ImportRow(myrow)
            Next

            ' ΚΑΝΟΥΜΕ ΕΠΙΛΟΓΗ ΤΗΣ ΚΑΙΝΟΥΡΙΑΣ ΕΓΓΡΑΦΗΣ ΣΤΗΝ LISTA
            Select_Rec_ID = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), New_Rec_ID.ToString)
            ' LocateByDisplayText searches from row handle 0 for the "Κωδ." display text, so ID 57
            ' is found as the text "57". Only a non-negative handle counts as found.
            If Select_Rec_ID >= 0 Then
                ' The earlier selection is cleared first, so with multi-select on only the new row
                ' ends up selected and focused.
                GV_List.ClearSelection()
                GV_List.SelectRow(Select_Rec_ID)
                GV_List.FocusedRowHandle = Select_Rec_ID
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & ControlChars.NewLine & "Σφάλμα: " & " " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' DISPOSE CONTROL
            Doctors_Add_Edit.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the template stored by Fr_Load_SQL_Query with a WHERE on one doctor, so ID 57 gives
    ''' WHERE m1_doctors.nr01 = 57, and keeps the result in "View_Main_Edited_Rows". Query_GV_List
    ''' must already be set by a refresh. The result has the same columns as "View_Main", which the
    ''' row copies in add and edit rely on.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)

        ' WHERE CONDITION CONTROL
        Dim TMP_Q01 As String = Query_GV_List
        TMP_Q01 = TMP_Q01.Replace("[%%WHERE%%]", "WHERE m1_doctors.nr01 = " & ID) : TMP_Q01 = TMP_Q01.Replace("[%%HAVING%%]", "")
        TMP_Q01 = TMP_Q01.Replace("[%%GROUP%%]", "GROUP BY m1_doctors.nr01")
        TMP_Q01 = TMP_Q01.Replace("[%%ORDER%%]", "")

        ' SEARCH MAIN VIEW AFTER CHANGES
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        ' The previous result table is dropped first, because the DataSet rejects a second table
        ' with the same name.
        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Q01, "View_Main_Edited_Rows"))

    End Sub

    ' EDIT SELECTED RECORD FROM MAIN GRID
    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Edits the focused doctor: it checks that a list is loaded and a row with a code is focused,
    ''' takes a row lock, and opens Doctors_Add_Edit in edit mode. On OK it re-queries that doctor
    ''' and overwrites its row in "View_Main" in place instead of reloading the list. The Finally
    ''' block releases the lock and disposes the form.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        ' DECLARE VARIABLES
        Dim Rec_ID As Integer = -1

        ' OrElse evaluates these checks left to right and stops at the first true one, so
        ' GetRowCellValue runs only once a valid row is focused.
        Try
            ' CHECK FOR EMPTY LIST OR NO SELECTED ROW
            If (Query_GV_List = "") OrElse (GV_List.RowCount < 1) OrElse (GV_List.FocusedRowHandle < 0) OrElse (GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "") Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' DEFINE VARIABLES
            Dim CLG As Integer = GV_List.FocusedRowHandle
            Rec_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            ' CHECK FOR RECORD LOCK --------------------------------------------------------------------------------------------
            If Not Lock_Record_For_Edit(SQL_Table_Name, Rec_ID) Then Exit Sub
            ' CHECK FOR RECORD LOCK --------------------------------------------------------------------------------------------

            ' SET EDIT FLAG TRUE
            Doctors_Add_Edit.Do_Edit = True
            ' Do_Edit and Do_Edit_ID are set on the form's default instance before ShowDialog,
            ' which tells it which doctor to load.
            Doctors_Add_Edit.Do_Edit_ID = Rec_ID

            ' OPEN EDIT FORM
            If Doctors_Add_Edit.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' CALL SEARCH AFTER ADD/EDIT FOR NEW RECORD
            Fr_Search_After_Add_Edit_GV_List(Rec_ID)
            ' Copying ItemArray onto the existing row updates its values in place, keeping the row
            ' object the grid already shows. Select finds the row by code, and an empty re-query
            ' result changes nothing.
            For Each MyRow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                ' The code column is numeric in the query, so the Select expression compares
                ' numbers, for example [Κωδ.] = 57.
                For Each TargetRow As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Rec_ID)
                    Dim TargetIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(TargetRow)
                    If TargetIndex >= 0 Then TMP_DataSet.Tables("View_Main").Rows(TargetIndex).ItemArray = MyRow.ItemArray
                Next
            Next

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' UNLOCK RECORD
            Unlock_Record_After_Edit(SQL_Table_Name, Rec_ID)

            ' DISPOSE CONTROL
            Doctors_Add_Edit.Dispose()

        End Try
    End Sub

    ' DELETE SELECTED RECORD FROM MAIN GRID
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Deletes the focused doctor after two confirmations. With the row locked, the doctor's
    ''' economics movements are deleted first, then the doctor row, and finally the matching row in
    ''' "View_Main"; the lock is released in Finally.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        ' DECLARE VARIABLES
        Dim Rec_ID As Integer = -1

        Try

            ' CHECK FOR EMPTY LIST OR NO SELECTED ROW
            If (Query_GV_List = "") OrElse (GV_List.RowCount < 1) OrElse (GV_List.FocusedRowHandle < 0) OrElse (GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "") Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' DEFINE VARIABLES
            Dim CLG As Integer = GV_List.FocusedRowHandle
            ' The same code taken from the focused row is used for the lock, both deletes, the
            ' list update and the error text.
            Rec_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            ' ---------------------------------------------------------------------------------------------------------------
            ' CHECK FOR RECORD LOCK
            If Not Lock_Record_For_Edit(SQL_Table_Name, Rec_ID) Then Exit Sub
            ' CHECK FOR RECORD LOCK
            ' ---------------------------------------------------------------------------------------------------------------

            ' ASK + ASK AGAIN
            If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του επιστήμονα [Κωδ. " & Rec_ID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The second question runs only after a Yes to the first, and both must be Yes
                ' before anything is deleted.
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' DELETE RECORD FROM INNER TABLES
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m1_doctors_economics WHERE doctor_nr01 = '" & Rec_ID & "'")
                    ' The doctor row is deleted after its movements, so no movement is left
                    ' referring to the code of a removed doctor.
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & Rec_ID & "'")
                    ' DELETE RECORD ROW FROM MAIN VIEW IF EXISTS
                    For Each TargetRow As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Rec_ID)
                        ' Select returns a separate array, so removing rows from the table while
                        ' looping over that array does not disturb the loop.
                        TMP_DataSet.Tables("View_Main").Rows.Remove(TargetRow)
                    Next
                    ' OK MESSAGE
                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & Rec_ID & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' UNLOCK RECORD
            Unlock_Record_After_Edit(SQL_Table_Name, Rec_ID)
        End Try
    End Sub

    ' ECONOMIC CONTROLS -------------------------------------------------------------------------------------------------------------

    Private ReadOnly ButtonEdit_Economics As New RepositoryItemButtonEdit
    ''' <summary>
    ''' IsLeft puts the glyph button to the left of the surname text; its image and its click
    ''' handler are set in Fr_Load_Defaults.
    ''' </summary>
    Private ReadOnly Economics_Button As New EditorButton(ButtonPredefines.Glyph) With {.IsLeft = True, .Caption = "Προβολή Αναλυτικής Καρτέλας", .ToolTip = "Προβολή Αναλυτικής Καρτέλας"}

    ''' <summary>
    ''' Opens the economics card of the focused doctor. Instead of calling Lock_Record_For_Edit, it
    ''' checks and writes m0_locked_recs directly. If any user already holds a lock on this doctor,
    ''' it names that user and stops; otherwise it inserts its own lock row, shows Doctors_Economics
    ''' modally, and then deletes only the lock row that belongs to the current user.
    ''' </summary>
    Private Sub ButtonEdit_Economics_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Try

            ' SKIP WHEN NO SELECTED VALUE EXISTS
            If GV_List.RowCount < 1 Then Exit Sub

            ' DECLARE VARIABLES
            Dim Rec_ID As Integer = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            ' CHECK IF RECORD IS LOCKED
            Dim DBLookup_Check As String = RETURN_SINGLE_VALUE("SELECT user from [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_doctors' AND Rec_Num = '" & Rec_ID & "'")
            ' A null or empty result means no lock row exists for this doctor.
            If Not String.IsNullOrEmpty(DBLookup_Check) Then
                XtraMessageBox.Show(Me, "Η εγγραφή χρησιμοποιείται από τον χρήστη [" & DBLookup_Check & "].", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' LOCK RECORD
            DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_locked_recs (Table_Name, User, Rec_Num, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES
                    ('m1_doctors', '" & EscapeSTR(MainForm.Username) & "', '" & Rec_ID & "', " & GET_REM_For_ERP_Insert() & ")")

            ' OPEN EDIT CUSTOMER FORM
            Doctors_Economics.Doctor_Code = Rec_ID.ToString : Doctors_Economics.Doctor_Name = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Επώνυμο").ToString & " " & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Όνομα").ToString

            ' CALL FORM
            Doctors_Economics.ShowDialog()

            ' UNLOCK RECORD
            DATABASE_DELETE("DELETE FROM [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_doctors' AND Rec_Num = '" & Rec_ID & "' AND User = '" & EscapeSTR(MainForm.Username) & "'")

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (ButtonEdit_Economics_ButtonClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens Doctors_Report modally; no value from this list is passed to it.
    ''' </summary>
    Private Sub BTN_Report_1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Report_1.ItemClick
        Doctors_Report.ShowDialog()
    End Sub

#End Region

    ''' <summary>
    ''' Unchecking the two toggles first clears find text and column filters, so the stored layout,
    ''' which keeps data settings such as filters, does not reopen the list filtered. Each view is
    ''' then written to a memory stream and stored under the form and view names that
    ''' Load_Grid_Layout reads next time.
    ''' </summary>
    Private Sub Doctors_List_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' CHECKS
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' SAVE LAYOUT
        For Each MyView In Grid_List.ViewCollection
            ' Each view is saved in its own Try, so a failure for one view is ignored and the
            ' other views are still saved.
            Try
                Dim fs As New System.IO.MemoryStream
                TryCast(MyView, BandedGridView).SaveLayoutToStream(fs)
                ' The key is this form's Name plus the view's Name ("View_Main"), the same pair
                ' that Fr_Arxikopoihsh_View_Main and Restore Layout use.
                Save_Grid_Layout(Me.Name, TryCast(MyView, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, fs.ToArray)
            Catch ex As Exception : End Try
        Next

        ' Dispose ends this instance, so a later opening works with a new one and Load runs again.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Dialog content used by the Excel export to ask whether to export only the parent list or the
    ''' expanded child lists too; RDG_Value reports the chosen radio value, "1" or "2".
    ''' </summary>
    Public Class MessageControl : Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public ReadOnly Property RDG_Value As String
            Get
                ' The radio group starts at "1", so this returns "1" when the user changes
                ' nothing.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        ''' <summary>
        ''' The ReadOnly fields are assigned again here, which the language allows inside a
        ''' constructor. The labels with empty text add blank rows between the question, the choices
        ''' and the notes.
        ''' </summary>
        Public Sub New()

            ' CREATE MAIN LAYOUT
            Dim MainLayout As New LayoutControl With {.Dock = DockStyle.Fill}

            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & ControlChars.NewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Question_Label2 = New LabelControl With {.Text = ""}
            RDG_Type = New RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & ControlChars.NewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & ControlChars.NewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            ' DEFINE ITEMS
            Dim RadioItem_1 As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim RadioItem_2 As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            ' Columns = 1 stacks the two choices vertically.
            RDG_Type.Properties.Items.AddRange({RadioItem_1, RadioItem_2}) : RDG_Type.Properties.Columns = 1

            ' ADD LAYOUT CONTROL - CONTENT CONTROL + YES/NO CONTROL
            MainLayout.AddItem(String.Empty, Question_Label1)
            MainLayout.AddItem(String.Empty, Question_Label2)
            MainLayout.AddItem(" ", RDG_Type)
            MainLayout.AddItem(String.Empty, Question_Label3)
            MainLayout.AddItem("  ", Question_Label4)

            ' ADD LAYOUT TO USER CONTROL
            Me.Controls.Add(MainLayout)
            ' The size is scaled by MainForm.Y_Ratio and MainForm.X_Ratio like the grid widths;
            ' with both at 1.5 the control becomes 750 wide and 225 high.
            Me.Height = CInt(150 * MainForm.Y_Ratio) : Me.Width = CInt(500 * MainForm.X_Ratio)

        End Sub
    End Class

End Class
