' Builds the grid view that lists yearly totals: it empties Grid_List, configures GV_List as a
' read-only banded view with cell selection, and creates 25 columns grouped into six bands. The
' columns bind to data by FieldName, so these strings must match the data source's column names
' and the string lookups further down. Once the bands and columns exist, it asks Load_Grid_Layout
' for a layout stored under the form's name and the view's name. If one comes back, the view is
' restored from it; otherwise default colours, arrow icon rules, scaled widths and footer sums are
' applied. Any data binding has to happen after this call, because it sets DataSource to Nothing
' and binds nothing itself.
#Region "Imports"

Imports System.IO
Imports SelteVel_ERP_Manager.Mod_SQL_Functions
Imports SelteVel_ERP_Manager.Mod_Visual_Functions
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraRichEdit.Layout
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraRichEdit.API.Layout
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Internal
Imports System.ComponentModel
Imports System.Security.Policy
#End Region

Partial Class Esoda_Eksoda
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Fr_Arxikopoihsh_View_Main - Αρχικοποίηση του View_Main του GridView"

    ''' <summary>
    ''' Rebuilds GV_List from scratch each time it runs, so calling it again gives the same columns
    ''' and bands instead of duplicates. All work sits in one Try, and the Catch only shows a
    ''' message box.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try
            ''Καθαρισμός του Grid 
            Grid_List.DataSource = Nothing
            ' The view collection is emptied here and GV_List is added back further down, so the
            ' grid holds exactly one registered view by the time a saved layout is restored.
            Grid_List.ViewCollection.Clear()

            With GV_List

                ' Load_Grid_Layout is called with this name together with the form's name.
                ' Renaming the view would stop layouts that were saved under the old name from
                ' being found.
                .Name = "View_Main"

                ' Clearing columns and bands first lets a second call rebuild the view without
                ' leftovers from the previous one.
                .Columns.Clear()
                .Bands.Clear()

                ' These store flags control what the view's layout serialization includes. The
                ' restore branch below adds no colours, icon rules, widths or summaries of its
                ' own, so a restored grid shows only what the saved layout carries for those.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                ' Only the focused row's text colour is changed; the even-row appearance enabled
                ' below gives alternating row shading.
                .Appearance.FocusedRow.ForeColor = Color.Blue


                .OptionsPrint.PrintDetails = True

                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Filtering and grouping are switched off here, and the group panel is hidden
                ' below, so the rows always appear ungrouped, one per data row.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                ' Header auto-height lets the two-line captions built with vbNewLine further down
                ' show both lines instead of being clipped.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer must be visible for the column summaries added in the default-layout
                ' branch to be shown.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False

                .OptionsView.EnableAppearanceEvenRow = True


                ' Summary and conditional-formatting menu items are removed, so users cannot add
                ' or change footer sums or icon rules through the grid menus.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                ' The find panel is disabled and its button hidden, so the Behavior and ParserKind
                ' settings below take effect only if the panel is enabled again.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And

                ' Editing is off and the view is read-only, so the EditorShowMode setting has no
                ' visible effect while these flags stay as they are.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-level multi-selection lets users mark a block of cells; with
                ' CopyColumnHeaders off, copying that block puts only the values on the clipboard.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

                ''+++ GRID COLUMNS
                Dim Έτη = New BandedGridColumn With {.FieldName = "Έτη", .Visible = True}
                ' FieldName carries the band prefix so it is unique across the view, while Caption
                ' drops it because the band header already shows which group a column belongs to.
                ' For example, "Έσοδα Καθαρά" and "Έξοδα Καθαρά" both display as "Καθαρά". The
                ' string lookups below use FieldName, not Caption.
                Dim Έσοδα_Κινήσεις = New BandedGridColumn With {.FieldName = "Έσοδα Κινήσεις", .Caption = "Κινήσεις", .Visible = True}
                Dim Έσοδα_Καθαρά = New BandedGridColumn With {.FieldName = "Έσοδα Καθαρά", .Caption = "Καθαρά", .Visible = True}
                Dim Έσοδα_Είσφορα_Ανακ = New BandedGridColumn With {.FieldName = "Έσοδα Είσφ. Ανακ. & ΕΦΚ", .Caption = "Είσφ. Ανακ. & ΕΦΚ", .Visible = True}
                Dim Έσοδα_Σύνολο = New BandedGridColumn With {.FieldName = "Έσοδα Σύνολο", .Caption = "Σύνολο", .Visible = True}
                Dim Έσοδα_ΦΠΑ = New BandedGridColumn With {.FieldName = "Έσοδα Φ.Π.Α", .Caption = "Φ.Π.Α", .Visible = True}
                ' The "#,0.00 €" format rounds to two decimals and groups thousands, so a value of
                ' 1234.5 displays as 1,234.50 € with separators taken from the current culture.
                Dim Έσοδα_Τελικό_Σύνολο = New BandedGridColumn With {.FieldName = "Έσοδα Τελικό Σύνολο", .Caption = "Τελικό Σύνολο", .Visible = True}

                Έσοδα_Κινήσεις.DisplayFormat.FormatType = FormatType.Numeric
                Έσοδα_Κινήσεις.DisplayFormat.FormatString = "#,0.00 €"
                Έσοδα_Καθαρά.DisplayFormat.FormatType = FormatType.Numeric
                Έσοδα_Καθαρά.DisplayFormat.FormatString = "#,0.00 €"
                Έσοδα_Είσφορα_Ανακ.DisplayFormat.FormatType = FormatType.Numeric
                Έσοδα_Είσφορα_Ανακ.DisplayFormat.FormatString = "#,0.00 €"
                Έσοδα_Σύνολο.DisplayFormat.FormatType = FormatType.Numeric
                Έσοδα_Σύνολο.DisplayFormat.FormatString = "#,0.00 €"
                Έσοδα_ΦΠΑ.DisplayFormat.FormatType = FormatType.Numeric
                Έσοδα_ΦΠΑ.DisplayFormat.FormatString = "#,0.00 €"
                Έσοδα_Τελικό_Σύνολο.DisplayFormat.FormatType = FormatType.Numeric
                Έσοδα_Τελικό_Σύνολο.DisplayFormat.FormatString = "#,0.00 €"


                ' Mirrors the six columns above with an Έξοδα prefix; each FieldName here must
                ' differ from its counterpart, or the two columns would show the same data.
                Dim Έξοδα_Κινήσεις = New BandedGridColumn With {.FieldName = "Έξοδα Κινήσεις", .Caption = "Κινήσεις", .Visible = True}
                Dim Έξοδα_Καθαρά = New BandedGridColumn With {.FieldName = "Έξοδα Καθαρά", .Caption = "Καθαρά", .Visible = True}
                Dim Έξοδα_Είσφορα_Ανακ = New BandedGridColumn With {.FieldName = "Έξοδα Είσφ. Ανακ. & ΕΦΚ", .Caption = "Είσφ. Ανακ. & ΕΦΚ", .Visible = True}
                Dim Έξοδα_Σύνολο = New BandedGridColumn With {.FieldName = "Έξοδα Σύνολο", .Caption = "Σύνολο", .Visible = True}
                Dim Έξοδα_ΦΠΑ = New BandedGridColumn With {.FieldName = "Έξοδα Φ.Π.Α", .Caption = "Φ.Π.Α", .Visible = True}
                Dim Έξοδα_Τελικό_Σύνολο = New BandedGridColumn With {.FieldName = "Έξοδα Τελικό Σύνολο", .Caption = "Τελικό Σύνολο", .Visible = True}

                Έξοδα_Κινήσεις.DisplayFormat.FormatType = FormatType.Numeric
                Έξοδα_Κινήσεις.DisplayFormat.FormatString = "#,0.00 €"
                Έξοδα_Καθαρά.DisplayFormat.FormatType = FormatType.Numeric
                Έξοδα_Καθαρά.DisplayFormat.FormatString = "#,0.00 €"
                Έξοδα_Είσφορα_Ανακ.DisplayFormat.FormatType = FormatType.Numeric
                Έξοδα_Είσφορα_Ανακ.DisplayFormat.FormatString = "#,0.00 €"
                Έξοδα_Σύνολο.DisplayFormat.FormatType = FormatType.Numeric
                Έξοδα_Σύνολο.DisplayFormat.FormatString = "#,0.00 €"
                Έξοδα_ΦΠΑ.DisplayFormat.FormatType = FormatType.Numeric
                Έξοδα_ΦΠΑ.DisplayFormat.FormatString = "#,0.00 €"
                Έξοδα_Τελικό_Σύνολο.DisplayFormat.FormatType = FormatType.Numeric
                Έξοδα_Τελικό_Σύνολο.DisplayFormat.FormatString = "#,0.00 €"


                ' Columns without a Caption show their FieldName as the header text, so these
                ' headers read exactly as the field names.
                Dim Μισθοί = New BandedGridColumn With {.FieldName = "Μισθοί", .Visible = True}
                Dim Παροχές = New BandedGridColumn With {.FieldName = "Παροχές", .Visible = True}
                Dim Ταμεία = New BandedGridColumn With {.FieldName = "Ταμεία", .Visible = True}
                Dim Μισθοδοσία_Σύνολο = New BandedGridColumn With {.FieldName = "Μισθοδοσία (Σύνολο)", .Caption = "Σύνολο", .Visible = True}

                Μισθοί.DisplayFormat.FormatType = FormatType.Numeric
                Μισθοί.DisplayFormat.FormatString = "#,0.00 €"
                Παροχές.DisplayFormat.FormatType = FormatType.Numeric
                Παροχές.DisplayFormat.FormatString = "#,0.00 €"
                Ταμεία.DisplayFormat.FormatType = FormatType.Numeric
                Ταμεία.DisplayFormat.FormatString = "#,0.00 €"
                Μισθοδοσία_Σύνολο.DisplayFormat.FormatType = FormatType.Numeric
                Μισθοδοσία_Σύνολο.DisplayFormat.FormatString = "#,0.00 €"

                ' The only column of its band; it gets the same currency format as the others.
                Dim Κέρδος_Καθαρά = New BandedGridColumn With {.FieldName = "Κέρδος (Καθαρά)", .Visible = True}
                Κέρδος_Καθαρά.DisplayFormat.FormatType = FormatType.Numeric
                Κέρδος_Καθαρά.DisplayFormat.FormatString = "#,0.00 €"

                ' Captions here are split over two lines with vbNewLine; the FieldName keeps the
                ' single-line form, which is what the data source must provide.
                Dim Εισπράξεις_Πωλήσεις = New BandedGridColumn With {.FieldName = "Εισπράξεις (Πωλήσεις)", .Caption = "Εισπράξεις" & vbNewLine & "(Πωλήσεις)", .Visible = True}
                Dim Πληρωμές_Αγορές = New BandedGridColumn With {.FieldName = "Πληρωμές (Αγορές)", .Caption = "Πληρωμές" & vbNewLine & "(Αγορές)", .Visible = True}
                Dim Πληρωμές_Φ_Π_Α = New BandedGridColumn With {.FieldName = "Πληρωμές (Φ.Π.Α)", .Caption = "Πληρωμές" & vbNewLine & "(Φ.Π.Α)", .Visible = True}
                Dim Πληρωμές_Φόρος = New BandedGridColumn With {.FieldName = "Πληρωμές (Φόρος)", .Caption = "Πληρωμές" & vbNewLine & "(Φόρος)", .Visible = True}
                Dim Πληρωμές_Ασφ_Ταμία = New BandedGridColumn With {.FieldName = "Πληρωμές (Ασφαλιστικά Ταμεία)", .Caption = "Πληρωμές" & vbNewLine & "(Ασφαλιστικά Ταμεία)", .Visible = True}
                Dim Πληρωμές_Μισθοδοσία = New BandedGridColumn With {.FieldName = "Πληρωμές (Μισθοδοσία)", .Caption = "Πληρωμές" & vbNewLine & "(Μισθοδοσία)", .Visible = True}
                ' Ισοζύγιο is formatted and summed like the other amounts, and it also gets an
                ' arrow icon rule in the default branch.
                Dim Ισοζύγιο = New BandedGridColumn With {.FieldName = "Ισοζύγιο", .Visible = True}

                Εισπράξεις_Πωλήσεις.DisplayFormat.FormatType = FormatType.Numeric
                Εισπράξεις_Πωλήσεις.DisplayFormat.FormatString = "#,0.00 €"
                Πληρωμές_Αγορές.DisplayFormat.FormatType = FormatType.Numeric
                Πληρωμές_Αγορές.DisplayFormat.FormatString = "#,0.00 €"
                Πληρωμές_Φ_Π_Α.DisplayFormat.FormatType = FormatType.Numeric
                Πληρωμές_Φ_Π_Α.DisplayFormat.FormatString = "#,0.00 €"
                Πληρωμές_Φόρος.DisplayFormat.FormatType = FormatType.Numeric
                Πληρωμές_Φόρος.DisplayFormat.FormatString = "#,0.00 €"
                Πληρωμές_Ασφ_Ταμία.DisplayFormat.FormatType = FormatType.Numeric
                Πληρωμές_Ασφ_Ταμία.DisplayFormat.FormatString = "#,0.00 €"
                Πληρωμές_Μισθοδοσία.DisplayFormat.FormatType = FormatType.Numeric
                Πληρωμές_Μισθοδοσία.DisplayFormat.FormatString = "#,0.00 €"
                Ισοζύγιο.DisplayFormat.FormatType = FormatType.Numeric
                Ισοζύγιο.DisplayFormat.FormatString = "#,0.00 €"

                ''+++ GRID BANDS 
                Dim Ημερομηνίες = New GridBand With {.Caption = "Ημερομηνίες", .Name = "Ημερομηνίες", .VisibleIndex = 0}
                ' VisibleIndex 0 to 5 fixes the left-to-right order of the bands regardless of the
                ' order they are added in.
                Dim Έσοδα_Πωλήσεις = New GridBand With {.Caption = "Έσοδα (Πωλήσεις)", .Name = "Έσοδα (Πωλήσεις)", .VisibleIndex = 1}
                Dim Έξοδα_Αγορές = New GridBand With {.Caption = "Έξοδα (Αγορές)", .Name = "Έξοδα (Αγορές)", .VisibleIndex = 2}
                Dim Έξοδα_Μισθοδοσίες = New GridBand With {.Caption = "Έξοδα (Μισθοδοσίες)", .Name = "Έξοδα (Μισθοδοσίες)", .VisibleIndex = 3}
                Dim Κερδοφορία = New GridBand With {.Caption = "Κερδοφορία", .Name = "Κερδοφορία", .VisibleIndex = 4}
                ' Of the six bands, five receive an image just below; Έξοδα_Μισθοδοσίες is left
                ' without one.
                Dim Εισπράξεις_Πληρωμές = New GridBand With {.Caption = "Εισπράξεις - Πληρωμές", .Name = "Εισπράξεις - Πληρωμές", .VisibleIndex = 5}

                Ημερομηνίες.ImageOptions.Image = My.Resources.monthview_16x16
                Έσοδα_Πωλήσεις.ImageOptions.Image = My.Resources.coin_add
                Έξοδα_Αγορές.ImageOptions.Image = My.Resources.coin_delete
                Κερδοφορία.ImageOptions.Image = My.Resources.Money_16x16
                Εισπράξεις_Πληρωμές.ImageOptions.Image = My.Resources.Arrows_right_left

                ' GV_List is registered with the grid again before the bands are attached and
                ' before any layout is restored onto it.
                Grid_List.ViewCollection.Add(GV_List)

                ' Bands must belong to the view before their columns are added. Within each band,
                ' columns appear in the order of the Add calls that follow.
                .Bands.AddRange({Ημερομηνίες, Έσοδα_Πωλήσεις, Έξοδα_Αγορές, Έξοδα_Μισθοδοσίες, Κερδοφορία, Εισπράξεις_Πληρωμές})

                Ημερομηνίες.Columns.Add(Έτη)

                Έσοδα_Πωλήσεις.Columns.Add(Έσοδα_Κινήσεις)
                Έσοδα_Πωλήσεις.Columns.Add(Έσοδα_Καθαρά)
                Έσοδα_Πωλήσεις.Columns.Add(Έσοδα_Είσφορα_Ανακ)
                Έσοδα_Πωλήσεις.Columns.Add(Έσοδα_Σύνολο)
                Έσοδα_Πωλήσεις.Columns.Add(Έσοδα_ΦΠΑ)
                Έσοδα_Πωλήσεις.Columns.Add(Έσοδα_Τελικό_Σύνολο)

                Έξοδα_Αγορές.Columns.Add(Έξοδα_Κινήσεις)
                Έξοδα_Αγορές.Columns.Add(Έξοδα_Καθαρά)
                Έξοδα_Αγορές.Columns.Add(Έξοδα_Είσφορα_Ανακ)
                Έξοδα_Αγορές.Columns.Add(Έξοδα_Σύνολο)
                Έξοδα_Αγορές.Columns.Add(Έξοδα_ΦΠΑ)
                Έξοδα_Αγορές.Columns.Add(Έξοδα_Τελικό_Σύνολο)

                Έξοδα_Μισθοδοσίες.Columns.Add(Μισθοί)
                Έξοδα_Μισθοδοσίες.Columns.Add(Παροχές)
                Έξοδα_Μισθοδοσίες.Columns.Add(Ταμεία)
                Έξοδα_Μισθοδοσίες.Columns.Add(Μισθοδοσία_Σύνολο)

                Κερδοφορία.Columns.Add(Κέρδος_Καθαρά)

                Εισπράξεις_Πληρωμές.Columns.Add(Εισπράξεις_Πωλήσεις)
                Εισπράξεις_Πληρωμές.Columns.Add(Πληρωμές_Αγορές)
                Εισπράξεις_Πληρωμές.Columns.Add(Πληρωμές_Φ_Π_Α)
                Εισπράξεις_Πληρωμές.Columns.Add(Πληρωμές_Φόρος)
                Εισπράξεις_Πληρωμές.Columns.Add(Πληρωμές_Ασφ_Ταμία)
                Εισπράξεις_Πληρωμές.Columns.Add(Πληρωμές_Μισθοδοσία)
                Εισπράξεις_Πληρωμές.Columns.Add(Ισοζύγιο)

                'Φόρτωση τις διάταξης του grid (αν προϋπάρχει ) 
                Dim layoutStream As Byte() = Load_Grid_Layout(Me.Name, .Name)
                ' A Nothing result means no layout was saved under this form and view name, and
                ' the code falls through to the hard-coded defaults. Any non-Nothing byte array is
                ' treated as a layout to restore.
                If layoutStream IsNot Nothing Then
                    'Υπάρχει προϋπάρχουσα διάταξη - Φορτώνουμε την αποθηκευμένη διάταξη
                    Dim Temp_Stream = New IO.MemoryStream(layoutStream)
                    ' The saved layout is applied onto the columns and bands just created, so a
                    ' stored layout can only affect columns that this method builds.
                    .RestoreLayoutFromStream(Temp_Stream)
                Else
                    'Δεν υπάρχει προϋπάρχουσα διάταξη - Καθορίζουμε εμείς την διάταξη των Columns του grid

                    'Χρωματισμός Θεμάτων
                    Ημερομηνίες.AppearanceHeader.BackColor = Color.Aquamarine
                    Έσοδα_Πωλήσεις.AppearanceHeader.BackColor = Color.SkyBlue
                    Έξοδα_Αγορές.AppearanceHeader.BackColor = Color.PaleTurquoise
                    Έξοδα_Μισθοδοσίες.AppearanceHeader.BackColor = Color.PaleGoldenrod
                    Κερδοφορία.AppearanceHeader.BackColor = Color.LemonChiffon
                    Εισπράξεις_Πληρωμές.AppearanceHeader.BackColor = Color.Yellow

                    ' Walks all six bands, centring and bolding each band header, then copies the
                    ' band's header back colour onto every column header inside it. This relies on
                    ' the band colours being set just above, before the loop runs.
                    For ctr_band As Integer = 0 To .Bands.Count - 1
                        .Bands(ctr_band).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(ctr_band).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        '+++ Χρωματισμός Headers 
                        For ctr_cols As Integer = 0 To .Bands(ctr_band).Columns.Count - 1
                            ' Column headers take their colour from the band they belong to, so
                            ' moving a column to another band in this code also changes its header
                            ' colour.
                            .Bands(ctr_band).Columns(ctr_cols).AppearanceHeader.BackColor = .Bands(ctr_band).AppearanceHeader.BackColor
                            .Bands(ctr_band).Columns(ctr_cols).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    'Conditional Formatting στις στήλες ποσών του grid 
                    For i = 0 To .Columns.Count - 1
                        ' The test compares FieldName, so only the years column is left without
                        ' arrows.
                        If .Columns(i).FieldName <> Έτη.FieldName Then
                            ' The four icons are tested from the highest threshold down, and a
                            ' cell gets the first one whose limit it reaches. With ValueType
                            ' Percent, the thresholds are positions within the column's range of
                            ' values. For example, if a column runs from 0 to 1000, a cell of 600
                            ' sits at 60%, fails 75, passes 50 and gets Arrows4_2.
                            Dim Den_Plirothike_Irem = New FormatConditionIconSetIcon() With {.Value = 75, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual, .PredefinedName = "Arrows4_1.png"}
                            Dim Plirothike_Merika = New FormatConditionIconSetIcon() With {.Value = 50, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual, .PredefinedName = "Arrows4_2.png"}
                            Dim Plirothike_Kata_Poly = New FormatConditionIconSetIcon() With {.Value = 25, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual, .PredefinedName = "Arrows4_3.png"}
                            ' The 0% threshold with GreaterOrEqual catches every remaining value,
                            ' so each numeric cell in the column gets one of the four icons.
                            Dim Plirothike_Ola = New FormatConditionIconSetIcon() With {.Value = 0, .ValueComparison = FormatConditionComparisonType.GreaterOrEqual, .PredefinedName = "Arrows4_4.png"}

                            ' A new icon set and new icon objects are built on each pass, so each
                            ' column's rule owns its own instances rather than sharing them with
                            ' other columns.
                            Dim IconSet = New FormatConditionRuleIconSet With {.IconSet = New FormatConditionIconSet, .AllowAnimation = DefaultBoolean.True}
                            With IconSet.IconSet
                                ' Percent makes each column's icons relative to that column's own
                                ' minimum and maximum, not to fixed amounts, so the same cell
                                ' value can get different icons in different columns.
                                .ValueType = FormatConditionValueType.Percent
                                .Icons.AddRange(
                                    {
                                    Den_Plirothike_Irem, Plirothike_Merika, Plirothike_Kata_Poly, Plirothike_Ola
                                    })
                            End With
                            ' The inner With ended on the line above, so .FormatRules
                            ' here refers to GV_List again; inside the initializer a leading dot names the new rule.
                            .FormatRules.Add(New GridFormatRule With {.Column = GV_List.Columns(i), .Rule = IconSet
                                                               })
                        End If
                    Next

                    ' Widths are default pixel sizes multiplied by MainForm.X_Ratio; with a ratio
                    ' of 1.25, for example, the 120 widths become 150 and the 137 width becomes
                    ' about 171. The string indexer finds columns by FieldName, so each key must
                    ' match a FieldName set above exactly.
                    .Columns("Έτη").Width = 137 * MainForm.X_Ratio
                    .Columns("Έτη").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' Every amount column gets the same base width of 120; only the years column
                    ' uses 137.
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

                    ' The years column shows a row count instead of a sum; with five year rows the
                    ' footer reads "# 5 # ".
                    .Columns("Έτη").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Έτη", "# {0} # "))
                    ' The "{0:0,#.00}" footer format gives two decimals with thousands grouping,
                    ' so a sum of 12345.6 shows as 12,345.60 € with culture separators. Each
                    ' summary names its own column as the summed field.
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
                    ' The profit column's footer is a plain sum of its row values, computed the
                    ' same way as every other amount column.
                    .Columns("Κέρδος (Καθαρά)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Κέρδος (Καθαρά)", "{0:0,#.00} € "))
                    .Columns("Εισπράξεις (Πωλήσεις)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Εισπράξεις (Πωλήσεις)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Αγορές)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Αγορές)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Φ.Π.Α)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Φ.Π.Α)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Φόρος)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Φόρος)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Ασφαλιστικά Ταμεία)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Ασφαλιστικά Ταμεία)", "{0:0,#.00} € "))
                    .Columns("Πληρωμές (Μισθοδοσία)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πληρωμές (Μισθοδοσία)", "{0:0,#.00} € "))
                    ' Ισοζύγιο is summed like the others, so its footer is the total of the
                    ' per-row balances.
                    .Columns("Ισοζύγιο").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ισοζύγιο", "{0:0,#.00} € "))

                End If

            End With

            ' Leaves before the Catch block on success, so the error dialog is reached only when
            ' an exception is thrown.
            Exit Sub

        Catch ex As Exception
            ' Any exception stops setup at the failing step and is only shown to the user, not
            ' rethrown. The view keeps whatever was configured before the failure, and the caller
            ' carries on without knowing. The inner exception's full text is appended when one
            ' exists.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

#End Region

End Class
