' Builds the month-by-month banded grid view of income, expenses, payroll, profit and
' receipts/payments for the Esoda_Eksoda form. The single method resets GV_Mhnes, creates its
' columns, groups them under six bands in a fixed left-to-right order and registers the view with
' Grid_List. It then asks Mod_SQL_Functions for a saved layout keyed by form name and view name.
' If one comes back it is restored as is; otherwise default colours, icon rules, scaled widths and
' footer sums are applied. The grid matches data to columns by FieldName, so these strings must
' equal the column names of whatever source is bound later.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.Data
Imports System.Data.OleDb
Imports System.IO
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Esoda_Eksoda
    Inherits XtraForm

    ''' <summary>
    ''' Sets up GV_Mhnes from nothing each time it runs. The view's appearance then depends entirely
    ''' on which branch the saved-layout check takes near the end. With a saved layout, the stored
    ''' state wins and none of the default styling below is applied. Without one, the defaults are
    ''' built in code. All work sits inside one Try, so any failure stops at the step where it
    ''' happens and is reported rather than thrown to the caller.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Mhnes()
        Try

            With GV_Mhnes
                ' This name is passed to Load_Grid_Layout together with the form's Name, so
                ' renaming the view would stop any previously saved layout from being found.
                .Name = "View_Mhnes"
                .ViewCaption = "Ανάλυση Μηνών"
                ' Existing columns and bands are cleared first so that a repeated call does not
                ' add a second set of columns with the same field names.
                .Columns.Clear()
                .Bands.Clear()
                .OptionsLayout.StoreAllOptions = True 'Αποθήκευση της κατάστασης των sorting και όλων των άλλων παραμέτρων της στήλης ή της προβολής
                ' These store flags decide what a saved layout carries. The format rules, widths
                ' and summaries are only created in the no-layout branch, so when a layout exists,
                ' they can only come back through what was stored here.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Filtering and grouping are switched off and the group panel is hidden, so the
                ' rows stay one per month in source order, with only sorting and column moving
                ' left to the user.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' With auto width off, the explicit widths set further down are kept as given, and
                ' the grid scrolls horizontally instead of squeezing more than twenty money
                ' columns into the form's width.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                ' Header auto height lets the captions that contain vbNewLine, in the
                ' receipts/payments band, show on two lines instead of being cut off.
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer is where the per-column Sum and Count summaries appear, whether they
                ' are built below or restored from a saved layout.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                ' These menu switches remove the footer menu and the summary and
                ' conditional-formatting items, so the user cannot change the sums or icon rules
                ' from the grid's menus.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' Editable off plus ReadOnly on makes the view display-only. The EditorShowMode
                ' setting above then has no effect on editing.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-level multi-selection lets the user pick a block of figures. Because
                ' CopyColumnHeaders is off, only the cell values go to the clipboard.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

                'Μηνιαία Ανάλυση
                Dim Stiles_Χρονος_Δελτια_Έτη As New BandedGridColumn With {.FieldName = "Έτη", .Visible = False}
                ' The month column gets a numeric format type but no format string, so it shows
                ' plain numbers, unlike every money column, which uses the euro pattern.
                Dim Stiles_Χρονος_Δελτια_Μήνες As New BandedGridColumn With {.FieldName = "Μήνες", .Visible = True}
                With Stiles_Χρονος_Δελτια_Μήνες.DisplayFormat
                    .FormatType = FormatType.Numeric
                End With

                'Έσοδα
                Dim Stiles_Έσοδα_Πωλήσεις_Κινήσεις As New BandedGridColumn With {.FieldName = "Έσοδα Κινήσεις", .Caption = "Κινήσεις", .Visible = True}
                Dim Stiles_Έσοδα_Πωλήσεις_Καθαρά As New BandedGridColumn With {.FieldName = "Έσοδα Καθαρά", .Caption = "Καθαρά", .Visible = True}
                Dim Stiles_Έσοδα_Πωλήσεις_ΕΦΚ As New BandedGridColumn With {.FieldName = "Έσοδα Είσφ. Ανακ. & ΕΦΚ", .Caption = "Είσφ. Ανακ. & ΕΦΚ", .Visible = True}
                Dim Stiles_Έσοδα_Πωλήσεις_Σύνολο As New BandedGridColumn With {.FieldName = "Έσοδα Σύνολο", .Caption = "Σύνολο", .Visible = True}
                Dim Stiles_Έσοδα_Πωλήσεις_ΦΠΑ As New BandedGridColumn With {.FieldName = "Έσοδα Φ.Π.Α", .Caption = "Φ.Π.Α", .Visible = True}
                Dim Stiles_Έσοδα_Πωλήσεις_Τελικό_Σύνολο As New BandedGridColumn With {.FieldName = "Έσοδα Τελικό Σύνολο", .Caption = "Τελικό Σύνολο", .Visible = True}
                ' "#,0.00 €" always shows two decimals and a group separator, with the separators
                ' taken from the current culture; for example, 1234.5 is shown as 1,234.50 € under
                ' a culture that uses a comma for grouping.
                With Stiles_Έσοδα_Πωλήσεις_Κινήσεις.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έσοδα_Πωλήσεις_Καθαρά.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έσοδα_Πωλήσεις_ΕΦΚ.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έσοδα_Πωλήσεις_Σύνολο.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έσοδα_Πωλήσεις_ΦΠΑ.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έσοδα_Πωλήσεις_Τελικό_Σύνολο.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With

                'Έξοδα
                Dim Stiles_Έξοδα_Αγορές_Κινήσεις As New BandedGridColumn With {.FieldName = "Έξοδα Κινήσεις", .Caption = "Κινήσεις", .Visible = True}
                Dim Stiles_Έξοδα_Αγορές_Καθαρά As New BandedGridColumn With {.FieldName = "Έξοδα Καθαρά", .Caption = "Καθαρά", .Visible = True}
                Dim Stiles_Έξοδα_Αγορές_ΕΦΚ As New BandedGridColumn With {.FieldName = "Έξοδα Είσφ. Ανακ. & ΕΦΚ", .Caption = "Είσφ. Ανακ. & ΕΦΚ", .Visible = True}
                Dim Stiles_Έξοδα_Αγορές_Σύνολο As New BandedGridColumn With {.FieldName = "Έξοδα Σύνολο", .Caption = "Σύνολο", .Visible = True}
                Dim Stiles_Έξοδα_Αγορές_ΦΠΑ As New BandedGridColumn With {.FieldName = "Έξοδα Φ.Π.Α", .Caption = "Φ.Π.Α", .Visible = True}
                Dim Stiles_Έξοδα_Αγορές_Τελικό_Σύνολο As New BandedGridColumn With {.FieldName = "Έξοδα Τελικό Σύνολο", .Caption = "Τελικό Σύνολο", .Visible = True}
                With Stiles_Έξοδα_Αγορές_Κινήσεις.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έξοδα_Αγορές_Καθαρά.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έξοδα_Αγορές_ΕΦΚ.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έξοδα_Αγορές_Σύνολο.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έξοδα_Αγορές_ΦΠΑ.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έξοδα_Αγορές_Τελικό_Σύνολο.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With

                'Έξοδα Μισθοδοσίες
                Dim Stiles_Έξοδα_Μισθοδοσίες_Μισθοί As New BandedGridColumn With {.FieldName = "Μισθοί", .Visible = True}
                Dim Stiles_Έξοδα_Μισθοδοσίες_Παροχές As New BandedGridColumn With {.FieldName = "Παροχές", .Visible = True}
                Dim Stiles_Έξοδα_Μισθοδοσίες_Ταμεία As New BandedGridColumn With {.FieldName = "Ταμεία", .Visible = True}
                Dim Stiles_Έξοδα_Μισθοδοσίες As New BandedGridColumn With {.FieldName = "Μισθοδοσία (Σύνολο)", .Caption = "Σύνολο", .Visible = True}
                With Stiles_Έξοδα_Μισθοδοσίες_Μισθοί.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έξοδα_Μισθοδοσίες_Παροχές.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έξοδα_Μισθοδοσίες_Ταμεία.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Έξοδα_Μισθοδοσίες.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With

                'Κέρδος
                Dim Stiles_Κέρδος_Καθαρό As New BandedGridColumn With {.FieldName = "Κέρδος (Καθαρά)", .Caption = "Κέρδος (Καθαρά)", .Visible = True}
                With Stiles_Κέρδος_Καθαρό.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With

                'Εισπράξεις - Πληρωμές
                Dim Stiles_Εισπράξεις_Πωλήσεις As New BandedGridColumn With {.FieldName = "Εισπράξεις (Πωλήσεις)", .Caption = "Εισπράξεις" & vbNewLine & "(Πωλήσεις)", .Visible = True}
                Dim Stiles_Πληρωμές_Αγορές As New BandedGridColumn With {.FieldName = "Πληρωμές (Αγορές)", .Caption = "Πληρωμές" & vbNewLine & "(Αγορές)", .Visible = True}
                Dim Stiles_Πληρωμές_Φπα As New BandedGridColumn With {.FieldName = "Πληρωμές (Φ.Π.Α)", .Caption = "Πληρωμές" & vbNewLine & "(Φ.Π.Α)", .Visible = True}
                Dim Stiles_Πληρωμές_Φόρος As New BandedGridColumn With {.FieldName = "Πληρωμές (Φόρος)", .Caption = "Πληρωμές" & vbNewLine & "(Φόρος)", .Visible = True}
                Dim Stiles_Πληρωμές_Ασφαλιστικά_Ταμεία As New BandedGridColumn With {.FieldName = "Πληρωμές (Ασφαλιστικά Ταμεία)", .Caption = "Πληρωμές" & vbNewLine & "(Ασφαλιστικά Ταμεία)", .Visible = True}
                Dim Stiles_Πληρωμές_Μισθοδοσία As New BandedGridColumn With {.FieldName = "Πληρωμές (Μισθοδοσία)", .Caption = "Πληρωμές" & vbNewLine & "(Μισθοδοσία)", .Visible = True}
                Dim Stiles_Ισοζύγιο As New BandedGridColumn With {.FieldName = "Ισοζύγιο", .Visible = True}
                With Stiles_Εισπράξεις_Πωλήσεις.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Πληρωμές_Αγορές.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Πληρωμές_Φπα.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Πληρωμές_Φόρος.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Πληρωμές_Ασφαλιστικά_Ταμεία.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Πληρωμές_Μισθοδοσία.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With
                With Stiles_Ισοζύγιο.DisplayFormat
                    .FormatType = FormatType.Numeric
                    .FormatString = "#,0.00 €"
                End With

                ' VisibleIndex 0 to 5 fixes the left-to-right band order: dates, income, expenses,
                ' payroll, profit, then receipts/payments.
                Dim Band_Χρονος_Δελτια_ΙΑΤΡΕΙΟ As New GridBand With {.Caption = "Ημερομηνίες", .Name = "Ημερομηνίες", .VisibleIndex = 0}
                Dim Band_Εσοδα_Πωλησεις As New GridBand With {.Caption = "Έσοδα (Πωλήσεις)", .Name = "Έσοδα (Πωλήσεις)", .VisibleIndex = 1}
                Dim Band_Εξοδα_Αγορες As New GridBand With {.Caption = "Έξοδα (Αγορές)", .Name = "Έξοδα (Αγορές)", .VisibleIndex = 2}
                Dim Band_Εξοδα_Μισθοδοσίες As New GridBand With {.Caption = "Έξοδα (Μισθοδοσίες)", .Name = "Έξοδα (Μισθοδοσίες)", .VisibleIndex = 3}
                Dim Band_Κέρδος As New GridBand With {.Caption = "Κερδοφορία", .Name = "Κερδοφορία", .VisibleIndex = 4}
                Dim Band_Εισπράξεις_Πληρωμές As New GridBand With {.Caption = "Εισπράξεις - Πληρωμές", .Name = "Εισπράξεις - Πληρωμές", .VisibleIndex = 5}
                ' Band images come from the project's resources; the payroll band is the one band
                ' left without an image.
                Band_Χρονος_Δελτια_ΙΑΤΡΕΙΟ.ImageOptions.Image = My.Resources.monthview_16x16
                Band_Εσοδα_Πωλησεις.ImageOptions.Image = My.Resources.coin_add
                Band_Εξοδα_Αγορες.ImageOptions.Image = My.Resources.coin_delete
                Band_Κέρδος.ImageOptions.Image = My.Resources.Money_16x16
                Band_Εισπράξεις_Πληρωμές.ImageOptions.Image = My.Resources.Arrows_right_left

                ' The view is added to the grid control's view collection before its bands,
                ' columns and layout are filled in.
                Grid_List.ViewCollection.Add(GV_Mhnes)

                ' Bands are added to the view before columns are attached to them, so each column
                ' added to a band also becomes one of the view's columns; the later lookups
                ' through .Columns by field name rely on that.
                .Bands.AddRange({Band_Χρονος_Δελτια_ΙΑΤΡΕΙΟ, Band_Εσοδα_Πωλησεις, Band_Εξοδα_Αγορες, Band_Εξοδα_Μισθοδοσίες, Band_Κέρδος, Band_Εισπράξεις_Πληρωμές})

                Band_Χρονος_Δελτια_ΙΑΤΡΕΙΟ.Columns.Add(Stiles_Χρονος_Δελτια_Έτη)
                Band_Χρονος_Δελτια_ΙΑΤΡΕΙΟ.Columns.Add(Stiles_Χρονος_Δελτια_Μήνες)

                Band_Εσοδα_Πωλησεις.Columns.Add(Stiles_Έσοδα_Πωλήσεις_Κινήσεις)
                Band_Εσοδα_Πωλησεις.Columns.Add(Stiles_Έσοδα_Πωλήσεις_Καθαρά)
                Band_Εσοδα_Πωλησεις.Columns.Add(Stiles_Έσοδα_Πωλήσεις_ΕΦΚ)
                Band_Εσοδα_Πωλησεις.Columns.Add(Stiles_Έσοδα_Πωλήσεις_Σύνολο)
                Band_Εσοδα_Πωλησεις.Columns.Add(Stiles_Έσοδα_Πωλήσεις_ΦΠΑ)
                Band_Εσοδα_Πωλησεις.Columns.Add(Stiles_Έσοδα_Πωλήσεις_Τελικό_Σύνολο)

                Band_Εξοδα_Αγορες.Columns.Add(Stiles_Έξοδα_Αγορές_Κινήσεις)
                Band_Εξοδα_Αγορες.Columns.Add(Stiles_Έξοδα_Αγορές_Καθαρά)
                Band_Εξοδα_Αγορες.Columns.Add(Stiles_Έξοδα_Αγορές_ΕΦΚ)
                Band_Εξοδα_Αγορες.Columns.Add(Stiles_Έξοδα_Αγορές_Σύνολο)
                Band_Εξοδα_Αγορες.Columns.Add(Stiles_Έξοδα_Αγορές_ΦΠΑ)
                Band_Εξοδα_Αγορες.Columns.Add(Stiles_Έξοδα_Αγορές_Τελικό_Σύνολο)

                Band_Εξοδα_Μισθοδοσίες.Columns.Add(Stiles_Έξοδα_Μισθοδοσίες_Μισθοί)
                Band_Εξοδα_Μισθοδοσίες.Columns.Add(Stiles_Έξοδα_Μισθοδοσίες_Παροχές)
                Band_Εξοδα_Μισθοδοσίες.Columns.Add(Stiles_Έξοδα_Μισθοδοσίες_Ταμεία)
                Band_Εξοδα_Μισθοδοσίες.Columns.Add(Stiles_Έξοδα_Μισθοδοσίες)

                Band_Κέρδος.Columns.Add(Stiles_Κέρδος_Καθαρό)

                Band_Εισπράξεις_Πληρωμές.Columns.Add(Stiles_Εισπράξεις_Πωλήσεις)
                Band_Εισπράξεις_Πληρωμές.Columns.Add(Stiles_Πληρωμές_Αγορές)
                Band_Εισπράξεις_Πληρωμές.Columns.Add(Stiles_Πληρωμές_Φπα)
                Band_Εισπράξεις_Πληρωμές.Columns.Add(Stiles_Πληρωμές_Φόρος)
                Band_Εισπράξεις_Πληρωμές.Columns.Add(Stiles_Πληρωμές_Ασφαλιστικά_Ταμεία)
                Band_Εισπράξεις_Πληρωμές.Columns.Add(Stiles_Πληρωμές_Μισθοδοσία)
                Band_Εισπράξεις_Πληρωμές.Columns.Add(Stiles_Ισοζύγιο)

                ' Load_Grid_Layout is called with the form name and view name; a Nothing result is
                ' the only case that sends the code into the default setup branch.
                Dim Grid_stream_bytes As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Name, GV_Mhnes.Name)
                If Grid_stream_bytes IsNot Nothing Then
                    Dim Grid_layout_stream As New MemoryStream(Grid_stream_bytes)
                    ' The stored layout is applied onto the columns and bands just created, which
                    ' is why they must all exist before this call.
                    .RestoreLayoutFromStream(Grid_layout_stream)
                Else


                    'Διαδικασίες Αρχικοποίησης Πλέγματος

                    Band_Χρονος_Δελτια_ΙΑΤΡΕΙΟ.AppearanceHeader.BackColor = Color.Aquamarine
                    ' Each band gets its own header colour here. The loop below copies that colour
                    ' to the band's column headers, so these colours have to be set before it
                    ' runs.
                    Band_Εσοδα_Πωλησεις.AppearanceHeader.BackColor = Color.SkyBlue
                    Band_Εξοδα_Αγορες.AppearanceHeader.BackColor = Color.PaleTurquoise
                    Band_Εξοδα_Μισθοδοσίες.AppearanceHeader.BackColor = Color.PaleGoldenrod
                    Band_Κέρδος.AppearanceHeader.BackColor = Color.LemonChiffon
                    Band_Εισπράξεις_Πληρωμές.AppearanceHeader.BackColor = Color.Yellow

                    ' For every band, the header is centred and bolded, and each of its columns
                    ' gets the band's back colour and a centred header. For example, every income
                    ' column header ends up SkyBlue.
                    For i As Integer = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold
                        For j As Integer = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    ' Every column except Μήνες and Έτη gets its own icon-set rule with one icon.
                    ' Because the value type is Number, the threshold is compared with the raw
                    ' cell value: a cell of 49.99 shows no icon, and a cell of 50.00 or more shows
                    ' the star.
                    For j As Integer = 0 To .Columns.Count - 1
                        If .Columns(j).FieldName <> Stiles_Χρονος_Δελτια_Μήνες.FieldName AndAlso .Columns(j).FieldName <> Stiles_Χρονος_Δελτια_Έτη.FieldName Then
                            Dim Eikonidio As New FormatConditionIconSetIcon
                            Eikonidio.Value = 50
                            Eikonidio.ValueComparison = FormatConditionComparisonType.GreaterOrEqual
                            Eikonidio.PredefinedName = "Stars3_1.png"
                            Dim Ko_EikonesApo50 As New FormatConditionRuleIconSet With {.IconSet = New FormatConditionIconSet}
                            Ko_EikonesApo50.AllowAnimation = DefaultBoolean.True
                            Ko_EikonesApo50.IconSet.ValueType = FormatConditionValueType.Number
                            Ko_EikonesApo50.IconSet.Icons.Add(Eikonidio)
                            ' Within the With block, GV_Mhnes.Columns(j) is the same column as
                            ' .Columns(j), so each rule is bound to the column currently being
                            ' visited.
                            .FormatRules.Add(New DevExpress.XtraGrid.GridFormatRule With {.Column = GV_Mhnes.Columns(j), .Rule = Ko_EikonesApo50})
                        End If
                    Next

                    ' Widths are base pixel values scaled by MainForm.X_Ratio; with a ratio of
                    ' 1.25, the year column becomes 75 wide, the month column about 116, and each
                    ' money column 150.
                    .Columns("Έτη").Width = 60 * MainForm.X_Ratio
                    .Columns("Μήνες").Width = 93 * MainForm.X_Ratio
                    ' Year and month cell text is centred, while the money columns keep the
                    ' default alignment.
                    .Columns("Έτη").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Μήνες").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Έσοδα Κινήσεις").Width = 120 * MainForm.X_Ratio
                    .Columns("Έσοδα Καθαρά").Width = 120 * MainForm.X_Ratio
                    .Columns("Έσοδα Είσφ. Ανακ. & ΕΦΚ").Width = 120 * MainForm.X_Ratio
                    .Columns("Έσοδα Σύνολο").Width = 120 * MainForm.X_Ratio
                    .Columns("Έσοδα Φ.Π.Α").Width = 120 * MainForm.X_Ratio
                    .Columns("Έσοδα Τελικό Σύνολο").Width = 120 * MainForm.X_Ratio

                    .Columns("Έξοδα Κινήσεις").Width = 120 * MainForm.X_Ratio
                    .Columns("Έξοδα Καθαρά").Width = 120 * MainForm.X_Ratio
                    .Columns("Έξοδα Είσφ. Ανακ. & ΕΦΚ").Width = 120 * MainForm.X_Ratio
                    .Columns("Έξοδα Σύνολο").Width = 120 * MainForm.X_Ratio
                    .Columns("Έξοδα Φ.Π.Α").Width = 120 * MainForm.X_Ratio
                    .Columns("Έξοδα Τελικό Σύνολο").Width = 120 * MainForm.X_Ratio

                    .Columns("Μισθοί").Width = 120 * MainForm.X_Ratio
                    .Columns("Παροχές").Width = 120 * MainForm.X_Ratio
                    .Columns("Ταμεία").Width = 120 * MainForm.X_Ratio
                    .Columns("Μισθοδοσία (Σύνολο)").Width = 120 * MainForm.X_Ratio

                    .Columns("Κέρδος (Καθαρά)").Width = 120 * MainForm.X_Ratio

                    .Columns("Εισπράξεις (Πωλήσεις)").Width = 120 * MainForm.X_Ratio
                    .Columns("Πληρωμές (Αγορές)").Width = 120 * MainForm.X_Ratio
                    .Columns("Πληρωμές (Φ.Π.Α)").Width = 120 * MainForm.X_Ratio
                    .Columns("Πληρωμές (Φόρος)").Width = 120 * MainForm.X_Ratio
                    .Columns("Πληρωμές (Ασφαλιστικά Ταμεία)").Width = 120 * MainForm.X_Ratio
                    .Columns("Πληρωμές (Μισθοδοσία)").Width = 120 * MainForm.X_Ratio

                    .Columns("Ισοζύγιο").Width = 120 * MainForm.X_Ratio

                    'Αθροίσματα
                    .Columns("Μήνες").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Μήνες", "# {0} # "))
                    ' The month column above gets a Count and each money column gets a Sum, all
                    ' using the footer enabled earlier. The pattern "{0:0,#.00} €" shows, for
                    ' example, a total of 12345.6 as 12,345.60 € and a total of 0.5 as 0.50 €,
                    ' with culture-dependent separators.
                    .Columns("Έσοδα Κινήσεις").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έσοδα Κινήσεις", "{0:0,#.00} € "))
                    .Columns("Έσοδα Καθαρά").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έσοδα Καθαρά", "{0:0,#.00} € "))
                    .Columns("Έσοδα Είσφ. Ανακ. & ΕΦΚ").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έσοδα Είσφ. Ανακ. & ΕΦΚ", "{0:0,#.00} € "))
                    .Columns("Έσοδα Σύνολο").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έσοδα Σύνολο", "{0:0,#.00} € "))
                    .Columns("Έσοδα Φ.Π.Α").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έσοδα Φ.Π.Α", "{0:0,#.00} € "))
                    .Columns("Έσοδα Τελικό Σύνολο").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έσοδα Τελικό Σύνολο", "{0:0,#.00} € "))
                    .Columns("Έξοδα Κινήσεις").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έξοδα Κινήσεις", "{0:0,#.00} € "))
                    .Columns("Έξοδα Καθαρά").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έξοδα Καθαρά", "{0:0,#.00} € "))
                    .Columns("Έξοδα Είσφ. Ανακ. & ΕΦΚ").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έξοδα Είσφ. Ανακ. & ΕΦΚ", "{0:0,#.00} € "))
                    .Columns("Έξοδα Σύνολο").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έξοδα Σύνολο", "{0:0,#.00} € "))
                    .Columns("Έξοδα Φ.Π.Α").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έξοδα Φ.Π.Α", "{0:0,#.00} € "))
                    .Columns("Έξοδα Τελικό Σύνολο").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Έξοδα Τελικό Σύνολο", "{0:0,#.00} € "))
                    .Columns("Μισθοί").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Μισθοί", "{0:0,#.00} € "))
                    .Columns("Παροχές").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Παροχές", "{0:0,#.00} € "))
                    .Columns("Ταμεία").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ταμεία", "{0:0,#.00} € "))
                    .Columns("Μισθοδοσία (Σύνολο)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Μισθοδοσία (Σύνολο)", "{0:0,#.00} € "))
                    ' Net profit is summed over the visible months like every other money column,
                    ' so the footer shows the total for the whole period listed.
                    .Columns("Κέρδος (Καθαρά)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Κέρδος (Καθαρά)", "{0:0,#.00} € "))
                    .Columns("Εισπράξεις (Πωλήσεις)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Εισπράξεις (Πωλήσεις)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Αγορές)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Αγορές)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Φ.Π.Α)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Φ.Π.Α)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Φόρος)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Φόρος)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Ασφαλιστικά Ταμεία)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Ασφαλιστικά Ταμεία)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Μισθοδοσία)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Μισθοδοσία)", "{0:0,#.00} € "))
                    ' The balance column is summed the same way, giving the total balance across
                    ' all rows in the footer.
                    .Columns("Ισοζύγιο").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ισοζύγιο", "{0:0,#.00} € "))

                End If
            End With

        Catch ex As Exception
            ' The message names this method and adds the inner exception's full text when there is
            ' one. Any steps completed before the failure stay applied to the view.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Mhnes)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
