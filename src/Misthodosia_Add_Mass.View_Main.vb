' Builds the banded grid view used for mass entry of payroll records, one row per employee and
' month. It detaches any bound data, clears GV_List and sets its behaviour options. It then
' creates columns whose FieldName values match the data source's column names, groups them into
' four bands, and either restores a saved layout or applies default colours, widths and footer
' sums. It ends by making every column read-only except the amount and remarks columns. It shares
' form state with the rest of the class: Grid_List, GV_List, the Grid_Spin and Grid_Image_Checkbox
' editors, the Paroxh captions and MainForm.X_Ratio.
Imports System.ComponentModel
Imports DevExpress.Data.Extensions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting
Imports MySql.Data.MySqlClient
Partial Public Class Misthodosia_Add_Mass
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Functions and Procedures"
    ''' <summary>
    ''' Rebuilds GV_List from scratch each time it runs, so it can be called again without
    ''' duplicating bands, columns, summaries or view registrations.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try

            ' The data source is dropped before the columns are cleared, so the grid never shows
            ' rows against a half-built column set.
            Grid_List.DataSource = Nothing
            ' This removes GV_List from the grid's view collection; it is added back further down,
            ' after the bands and options are set.
            Grid_List.ViewCollection.Clear()
            With GV_List
                ' The view name is part of the key used to load the saved layout below, so
                ' renaming it would orphan every layout saved under the old name.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()
                ' These Store flags decide which settings go into a saved layout stream and are
                ' read back from it. The restore step below depends on them to bring back
                ' appearance, data settings and format rules, not only column positions.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Filtering and grouping are off, so rows stay flat and no group footers appear,
                ' even though a group footer mode is set further down.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                ' Editor buttons are always drawn, so the spin editors on the amount columns show
                ' their arrows without first entering the cell.
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                ' Auto-height headers let the two-line captions built with vbCrLf below show both
                ' lines.
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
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
                ' An editor opens when the user presses the mouse on a cell that already has
                ' focus, so the first click only selects the cell.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = False
                ' Cell-level multi-selection combined with PasteMode.Update lets a block copied
                ' from a spreadsheet overwrite the selected cells of existing rows instead of
                ' adding rows. Columns whose AllowEdit is later set to False are not changed by
                ' the paste.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
                ' A hidden check column shown with the image checkbox editor. It sits in the first
                ' band together with the other hidden identifying fields.
                Dim GC_Element As New BandedGridColumn With {.FieldName = "Έλεγχος", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim GC_Etos As New BandedGridColumn With {.FieldName = "Έτος", .Visible = False} 'ΕΤΟΣ
                Dim GC_MisthMinas As New BandedGridColumn With {.FieldName = "ID Μήνα", .Visible = False}
                Dim GC_MinasName As New BandedGridColumn With {.FieldName = "Μήνας", .Visible = False}
                Dim GC_Typos As New BandedGridColumn With {.FieldName = "Τύπος", .Visible = False}
                Dim GC_KatXoros As New BandedGridColumn With {.FieldName = "Κατάστημα Εργασίας", .Visible = False}
                Dim GC_EmployeeID As New BandedGridColumn With {.FieldName = "ID Εργαζόμενου", .Visible = False}
                Dim GC_EmployeeName As New BandedGridColumn With {.FieldName = "Εργαζόμενος", .Visible = True}
                ' Only the caption comes from Paroxh1_Name, so the data source column keeps the
                ' fixed name "Παροχή 1" whatever label the user sees.
                Dim GC_Paroxh1 As New BandedGridColumn With {.FieldName = "Παροχή 1", .Visible = True, .Caption = Paroxh1_Name, .ColumnEdit = Grid_Spin}
                Dim GC_Paroxh2 As New BandedGridColumn With {.FieldName = "Παροχή 2", .Visible = True, .Caption = Paroxh2_Name, .ColumnEdit = Grid_Spin}
                Dim GC_Paroxh3 As New BandedGridColumn With {.FieldName = "Παροχή 3", .Visible = True, .Caption = Paroxh3_Name, .ColumnEdit = Grid_Spin}
                Dim GC_Bonus As New BandedGridColumn With {.FieldName = "Bonus", .Visible = True, .ColumnEdit = Grid_Spin}
                Dim GC_Misthos As New BandedGridColumn With {.FieldName = "Μισθός", .Visible = True, .ColumnEdit = Grid_Spin}
                ' The caption breaks into two header lines at vbCrLf, while the FieldName keeps
                ' the single-line text that the data source uses.
                Dim GC_IKA_empl As New BandedGridColumn With {.FieldName = "Ι.Κ.Α (Εργαζόμενου)", .Caption = "Ι.Κ.Α" & vbCrLf & "(Εργαζόμενου)", .Visible = True, .ColumnEdit = Grid_Spin}
                Dim GC_IKA_comp As New BandedGridColumn With {.FieldName = "Ι.Κ.Α (Εργοδότη)", .Caption = "Ι.Κ.Α" & vbCrLf & "(Εργοδότη)", .Visible = True, .ColumnEdit = Grid_Spin}
                Dim GC_EFKA As New BandedGridColumn With {.FieldName = "Ε.Φ.Κ.Α", .Visible = True, .ColumnEdit = Grid_Spin}
                Dim GC_FMY As New BandedGridColumn With {.FieldName = "Φ.Μ.Υ", .Visible = True, .ColumnEdit = Grid_Spin}
                Dim GC_Paratiriseis As New BandedGridColumn With {.FieldName = "Παρατηρήσεις", .Visible = True}
                ' With "#,0.00 €", separators follow the current culture. For example, 1234.5
                ' shows as "1,234.50 €" under en-US.
                GC_Paroxh1.DisplayFormat.FormatType = FormatType.Numeric : GC_Paroxh1.DisplayFormat.FormatString = "#,0.00 €"
                GC_Paroxh2.DisplayFormat.FormatType = FormatType.Numeric : GC_Paroxh2.DisplayFormat.FormatString = "#,0.00 €"
                GC_Paroxh3.DisplayFormat.FormatType = FormatType.Numeric : GC_Paroxh3.DisplayFormat.FormatString = "#,0.00 €"
                GC_Bonus.DisplayFormat.FormatType = FormatType.Numeric : GC_Bonus.DisplayFormat.FormatString = "#,0.00 €"
                GC_Misthos.DisplayFormat.FormatType = FormatType.Numeric : GC_Misthos.DisplayFormat.FormatString = "#,0.00 €"
                GC_IKA_empl.DisplayFormat.FormatType = FormatType.Numeric : GC_IKA_empl.DisplayFormat.FormatString = "#,0.00 €"
                GC_IKA_comp.DisplayFormat.FormatType = FormatType.Numeric : GC_IKA_comp.DisplayFormat.FormatString = "#,0.00 €"
                GC_EFKA.DisplayFormat.FormatType = FormatType.Numeric : GC_EFKA.DisplayFormat.FormatString = "#,0.00 €"
                GC_FMY.DisplayFormat.FormatType = FormatType.Numeric : GC_FMY.DisplayFormat.FormatString = "#,0.00 €"
                ' Payment amount is the only column in the Πληρωμή band and is made editable again
                ' at the end of this method.
                Dim GC_Poso_Pliromis As New BandedGridColumn With {.FieldName = "Ποσό Πληρωμής", .Visible = True, .ColumnEdit = Grid_Spin}
                ' The Σύνολο columns get no spin editor and stay read-only after the AllowEdit
                ' pass below, so they only show values from the data source.
                Dim GC_Synolo_Paroxwn As New BandedGridColumn With {.FieldName = "Σύνολο Παροχών", .Visible = True}
                Dim GC_Synolo_Apodoxwn As New BandedGridColumn With {.FieldName = "Σύνολο Αποδοχών", .Visible = True}
                Dim GC_Synolo_IKA As New BandedGridColumn With {.FieldName = "Σύνολο Ι.Κ.Α", .Visible = True}
                Dim GC_Synolo_EFKA As New BandedGridColumn With {.FieldName = "Σύνολο Ε.Φ.Κ.Α", .Visible = True}
                Dim GC_Synolo_FMY As New BandedGridColumn With {.FieldName = "Σύνολο Φ.Μ.Υ", .Visible = True}
                Dim GC_Synolo_Pliromwn As New BandedGridColumn With {.FieldName = "Σύνολο Πληρωμών (Από Εργοδότη)", .Visible = True}
                GC_Synolo_Paroxwn.DisplayFormat.FormatType = FormatType.Numeric : GC_Synolo_Paroxwn.DisplayFormat.FormatString = "#,0.00 €"
                GC_Synolo_Apodoxwn.DisplayFormat.FormatType = FormatType.Numeric : GC_Synolo_Apodoxwn.DisplayFormat.FormatString = "#,0.00 €"
                GC_Synolo_IKA.DisplayFormat.FormatType = FormatType.Numeric : GC_Synolo_IKA.DisplayFormat.FormatString = "#,0.00 €"
                GC_Synolo_EFKA.DisplayFormat.FormatType = FormatType.Numeric : GC_Synolo_EFKA.DisplayFormat.FormatString = "#,0.00 €"
                GC_Synolo_FMY.DisplayFormat.FormatType = FormatType.Numeric : GC_Synolo_FMY.DisplayFormat.FormatString = "#,0.00 €"
                GC_Synolo_Pliromwn.DisplayFormat.FormatType = FormatType.Numeric : GC_Synolo_Pliromwn.DisplayFormat.FormatString = "#,0.00 €"
                ' Four bands are created, and their VisibleIndex values 0 to 3 fix their
                ' left-to-right order before any saved layout is applied.
                Dim My_Grid_Band_Kinhsh As New GridBand
                Dim My_Grid_Band_misthodosia As New GridBand
                Dim My_Grid_Band_pliromwn As New GridBand
                Dim My_Grid_Band_synola As New GridBand
                With My_Grid_Band_Kinhsh
                    .Caption = "Στοιχεία Κίνησης"
                    .Name = "Στοιχεία Κίνησης"
                    .VisibleIndex = 0
                    .ImageOptions.Image = My.Resources.monthview_16x16
                End With
                With My_Grid_Band_misthodosia
                    .Caption = "Μισθοδοσία"
                    .Name = "Μισθοδοσία"
                    .VisibleIndex = 1
                    .ImageOptions.Image = My.Resources.Pay_16x16
                End With
                With My_Grid_Band_pliromwn
                    .Caption = "Πληρωμή"
                    .Name = "Πληρωμή"
                    .VisibleIndex = 2
                    .ImageOptions.Image = My.Resources.Pay_16x16

                End With
                With My_Grid_Band_synola
                    .Caption = "Σύνολα"
                    .Name = "Σύνολα"
                    .VisibleIndex = 3
                    .ImageOptions.Image = My.Resources.currency_16x16
                End With
                ' The view goes back into the collection it was removed from at the start, before
                ' the bands and columns are attached to it.
                Grid_List.ViewCollection.Add(GV_List)
                ' The bands must belong to GV_List before columns are added to them, so that each
                ' column becomes part of this view's Columns collection. The lookups by field name
                ' below depend on that.
                GV_List.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {My_Grid_Band_Kinhsh, My_Grid_Band_misthodosia, My_Grid_Band_pliromwn, My_Grid_Band_synola})
                My_Grid_Band_Kinhsh.Columns.Add(GC_Element)
                My_Grid_Band_Kinhsh.Columns.Add(GC_Etos)
                My_Grid_Band_Kinhsh.Columns.Add(GC_MisthMinas)
                My_Grid_Band_Kinhsh.Columns.Add(GC_MinasName)
                My_Grid_Band_Kinhsh.Columns.Add(GC_Typos)
                My_Grid_Band_Kinhsh.Columns.Add(GC_KatXoros)
                My_Grid_Band_Kinhsh.Columns.Add(GC_EmployeeID)
                My_Grid_Band_Kinhsh.Columns.Add(GC_EmployeeName)
                My_Grid_Band_misthodosia.Columns.Add(GC_Paroxh1)
                My_Grid_Band_misthodosia.Columns.Add(GC_Paroxh2)
                My_Grid_Band_misthodosia.Columns.Add(GC_Paroxh3)
                My_Grid_Band_misthodosia.Columns.Add(GC_Bonus)
                My_Grid_Band_misthodosia.Columns.Add(GC_Misthos)
                My_Grid_Band_misthodosia.Columns.Add(GC_IKA_empl)
                My_Grid_Band_misthodosia.Columns.Add(GC_IKA_comp)
                My_Grid_Band_misthodosia.Columns.Add(GC_EFKA)
                My_Grid_Band_misthodosia.Columns.Add(GC_FMY)
                My_Grid_Band_misthodosia.Columns.Add(GC_Paratiriseis)
                My_Grid_Band_pliromwn.Columns.Add(GC_Poso_Pliromis)
                My_Grid_Band_synola.Columns.Add(GC_Synolo_Paroxwn)
                My_Grid_Band_synola.Columns.Add(GC_Synolo_Apodoxwn)
                My_Grid_Band_synola.Columns.Add(GC_Synolo_IKA)
                My_Grid_Band_synola.Columns.Add(GC_Synolo_EFKA)
                My_Grid_Band_synola.Columns.Add(GC_Synolo_FMY)
                My_Grid_Band_synola.Columns.Add(GC_Synolo_Pliromwn)
                ' The saved layout is keyed by the form's name and the view name set above. A
                ' Nothing result means no layout was saved, and the defaults in the Else branch
                ' are applied instead.
                Dim tmp_Layout_Data As Byte() = Load_Grid_Layout(Me.Name, GV_List.Name)
                If tmp_Layout_Data IsNot Nothing Then
                    Dim Layout_Stream As New IO.MemoryStream(tmp_Layout_Data)
                    ' A restored layout replaces positions, widths, appearance and summaries. The
                    ' defaults in the Else branch run only when there is no saved layout, so those
                    ' settings come from the stream whenever one exists.
                    GV_List.RestoreLayoutFromStream(Layout_Stream)
                Else
                    ' The band colours are set first because the loop below copies each band's
                    ' header colour onto the headers of its own columns.
                    My_Grid_Band_Kinhsh.AppearanceHeader.BackColor = Color.Aquamarine
                    My_Grid_Band_misthodosia.AppearanceHeader.BackColor = Color.SkyBlue
                    My_Grid_Band_pliromwn.AppearanceHeader.BackColor = Color.LightBlue
                    My_Grid_Band_synola.AppearanceHeader.BackColor = Color.Yellow
                    ' For each band, the band header is centred and bolded, and every column
                    ' header in that band gets the band's colour and is centred. Each band's
                    ' columns therefore read as one coloured block.
                    For i As Integer = 0 To GV_List.Bands.Count - 1
                        GV_List.Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        GV_List.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For j As Integer = 0 To GV_List.Bands(i).Columns.Count - 1
                            GV_List.Bands(i).Columns(j).AppearanceHeader.BackColor = GV_List.Bands(i).AppearanceHeader.BackColor
                            GV_List.Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next
                    ' Default widths are scaled by MainForm.X_Ratio. For example, at a ratio of
                    ' 1.5 the employee column becomes 220 × 1.5 = 330 pixels wide.
                    GV_List.Columns("Έλεγχος").Width = 50 * MainForm.X_Ratio
                    GV_List.Columns("Έτος").Width = 40 * MainForm.X_Ratio
                    GV_List.Columns("ID Μήνα").Width = 60 * MainForm.X_Ratio
                    GV_List.Columns("Μήνας").Width = 90 * MainForm.X_Ratio
                    GV_List.Columns("Τύπος").Width = 120 * MainForm.X_Ratio
                    GV_List.Columns("Κατάστημα Εργασίας").Width = 130 * MainForm.X_Ratio
                    GV_List.Columns("ID Εργαζόμενου").Width = 80 * MainForm.X_Ratio
                    GV_List.Columns("Εργαζόμενος").Width = 220 * MainForm.X_Ratio
                    GV_List.Columns("Παροχή 1").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Παροχή 2").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Παροχή 3").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Bonus").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Μισθός").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Ι.Κ.Α (Εργαζόμενου)").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Ι.Κ.Α (Εργοδότη)").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Ε.Φ.Κ.Α").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Φ.Μ.Υ").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Παρατηρήσεις").Width = 200 * MainForm.X_Ratio
                    ' Year and month cells are centred. Both columns start hidden, so this only
                    ' shows once a user brings them back through column customization.
                    GV_List.Columns("Έτος").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns("Μήνας").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Columns("Ποσό Πληρωμής").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Σύνολο Παροχών").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Σύνολο Αποδοχών").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Σύνολο Ι.Κ.Α").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Σύνολο Ε.Φ.Κ.Α").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Σύνολο Φ.Μ.Υ").Width = 100 * MainForm.X_Ratio
                    GV_List.Columns("Σύνολο Πληρωμών (Από Εργοδότη)").Width = 100 * MainForm.X_Ratio
                    ' The employee footer counts rows and formats the count as "# {0} # ", so 12
                    ' rows show "# 12 # ".
                    GV_List.Columns("Εργαζόμενος").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Εργαζόμενος", .SummaryType = DevExpress.Data.SummaryItemType.Count, .DisplayFormat = "# {0} # "})
                    ' The amount footers sum the column and format the result as "{0:0,#.00} € ",
                    ' so a sum of 1234.5 shows "1,234.50 € " under en-US. These summaries are
                    ' added only in the default branch, so a restored layout keeps its own saved
                    ' summaries.
                    GV_List.Columns("Παροχή 1").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Παροχή 1", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Παροχή 2").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Παροχή 2", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Παροχή 3").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Παροχή 3", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Bonus").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Bonus", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Μισθός").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Μισθός", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Ι.Κ.Α (Εργαζόμενου)").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Ι.Κ.Α (Εργαζόμενου)", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Ι.Κ.Α (Εργοδότη)").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Ι.Κ.Α (Εργοδότη)", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Ε.Φ.Κ.Α").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Ε.Φ.Κ.Α", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Φ.Μ.Υ").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Φ.Μ.Υ", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Ποσό Πληρωμής").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Ποσό Πληρωμής", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Σύνολο Παροχών").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Σύνολο Παροχών", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Σύνολο Αποδοχών").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Σύνολο Αποδοχών", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Σύνολο Ι.Κ.Α").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Σύνολο Ι.Κ.Α", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Σύνολο Ε.Φ.Κ.Α").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Σύνολο Ε.Φ.Κ.Α", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Σύνολο Φ.Μ.Υ").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Σύνολο Φ.Μ.Υ", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                    GV_List.Columns("Σύνολο Πληρωμών (Από Εργοδότη)").Summary.Add(New GridColumnSummaryItem() With {.FieldName = "Σύνολο Πληρωμών (Από Εργοδότη)", .SummaryType = DevExpress.Data.SummaryItemType.Sum, .DisplayFormat = "{0:0,#.00} € "})
                End If

                ' Every column is locked first and then only the entry columns are unlocked. This
                ' runs after either branch, so a saved layout cannot make the ID, name or total
                ' columns editable.
                For j As Integer = 0 To GV_List.Columns.Count - 1
                    GV_List.Columns.Item(j).OptionsColumn.AllowEdit = False
                Next
                ' The three benefit columns, bonus, salary, the insurance and tax columns, remarks
                ' and payment amount are the only ones the user can type into. All of them except
                ' remarks use the spin editor.
                GV_List.Columns("Παροχή 1").OptionsColumn.AllowEdit = True
                GV_List.Columns("Παροχή 2").OptionsColumn.AllowEdit = True
                GV_List.Columns("Παροχή 3").OptionsColumn.AllowEdit = True
                GV_List.Columns("Bonus").OptionsColumn.AllowEdit = True
                GV_List.Columns("Μισθός").OptionsColumn.AllowEdit = True
                GV_List.Columns("Ι.Κ.Α (Εργαζόμενου)").OptionsColumn.AllowEdit = True
                GV_List.Columns("Ι.Κ.Α (Εργοδότη)").OptionsColumn.AllowEdit = True
                GV_List.Columns("Ε.Φ.Κ.Α").OptionsColumn.AllowEdit = True
                GV_List.Columns("Φ.Μ.Υ").OptionsColumn.AllowEdit = True
                ' Remarks has no ColumnEdit, so it is edited as plain text, unlike the numeric
                ' columns above.
                GV_List.Columns("Παρατηρήσεις").OptionsColumn.AllowEdit = True
                ' Payment amount is unlocked last. Editing still needs OptionsBehavior.Editable to
                ' be True on the view, as set at the top.
                GV_List.Columns("Ποσό Πληρωμής").OptionsColumn.AllowEdit = True

            End With
        Catch ex As Exception
            ' Any exception stops the build at the step that raised it, including a string lookup
            ' that finds no column. The message and any inner exception text are shown in a modal
            ' box, and the method then returns normally, so the caller gets no sign that the view
            ' may be only partly configured.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


End Class
