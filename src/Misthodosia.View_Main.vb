Imports System.IO
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010.Customization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraRichEdit.Import.Html
Imports MySql.Data.MySqlClient

Partial Public Class Misthodosia
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the banded view from scratch on every call: it unbinds the grid, defines columns
    ''' and bands, then either restores the user's saved layout or applies the default look, widths
    ''' and summaries. Any exception is shown in a message box, and the view may then be only partly
    ''' built.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        ' The whole rebuild runs in one Try block, so a failure at any step skips every later
        ' step, including both the layout restore and the defaults.
        Try
            ' Grid_List is emptied first, so no data is bound while the view's columns and bands
            ' are torn down and rebuilt.
            With Grid_List
                ' DataSource stays Nothing when this method returns, so the caller must bind the
                ' data again afterwards.
                .DataSource = Nothing
                ' Removing all views here lets the same GV_List be added again further down
                ' without it appearing twice in the collection.
                .ViewCollection.Clear()
            End With
            ' GV_List is one view object that is reused on each call, because nothing here creates
            ' a new view. Every setting below overwrites whatever an earlier call or a restored
            ' layout left on it.
            With GV_List
                ' This name and the form name are the key passed to Load_Grid_Layout below.
                ' Changing either one changes which saved layout is found.
                .Name = "View_Main"
                ' Clearing both collections on each call keeps columns and bands from an earlier
                ' call, and the footer summaries attached to those columns, from piling up.
                .Columns.Clear()
                .Bands.Clear()
                ' These options decide which parts of the view are written to, and read back from,
                ' a saved layout. They are set here, before the restore further down.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                ' Data settings include sorting and grouping, so a restored layout also brings
                ' back how the user last grouped and sorted the rows.
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                ' This is set before the restore, so a saved layout that stores appearance may
                ' replace this colour.
                .Appearance.FocusedRow.ForeColor = Color.Blue
                '-----------------------------------
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Users can sort and group from the headers but get no filter buttons there.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                ' ShowAlways draws cell editor buttons in every row, not only in the focused cell.
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' With auto width off, each column keeps the Width it is given below. When those
                ' widths add up to more than the grid's width, the view scrolls sideways instead
                ' of squeezing the columns to fit.
                .OptionsView.ColumnAutoWidth = False
                ' A row's height grows to fit its tallest cell, such as a long Παρατηρήσεις value.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer is where the column sums from the default branch appear, and the
                ' group panel is where users drag headers to group rows.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers, and the group sums added below, only appear for expanded groups.
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                ' Equal values in neighbouring rows stay in separate cells.
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                '----------------------
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                '-----------------------------------
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed
                '--------------------------
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' CellSelect lets a user select a rectangle of cells across rows and columns, and
                ' copying to the clipboard works on that selection.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                '---------------
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
                '--------------------------
                Dim GV_List_Column_1 As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                Dim GV_List_Column_3 As New BandedGridColumn With {.FieldName = "Έτος", .Visible = True}
                ' The ID columns are created hidden. The field exists in the view and a saved
                ' layout can show it, but no header appears by default.
                Dim GV_List_Column_5 As New BandedGridColumn With {.FieldName = "ID Μήνα", .Visible = False}
                Dim GV_List_Column_6 As New BandedGridColumn With {.FieldName = "Μήνας", .Visible = True}
                Dim GV_List_Column_7 As New BandedGridColumn With {.FieldName = "Τύπος", .Visible = True}
                Dim GV_List_Column_8b As New BandedGridColumn With {.FieldName = "Κατάστημα Εργασίας", .Visible = True}
                ' Cells in this column are drawn with the Grid_Image_Checkbox repository editor
                ' instead of as plain text.
                Dim GV_List_Column_8c As New BandedGridColumn With {.FieldName = "Ενεργός Εργαζόμενος", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim GV_List_Column_9 As New BandedGridColumn With {.FieldName = "ID Εργαζόμενου", .Visible = False}
                Dim GV_List_Column_10 As New BandedGridColumn With {.FieldName = "Εργαζόμενος", .Visible = True}
                ' Only the caption comes from Paroxh1_Name. The FieldName stays fixed, so the data
                ' column does not change when the display name does.
                Dim GV_List_Column_11 As New BandedGridColumn With {.FieldName = "Παροχή 1", .Visible = True, .Caption = Paroxh1_Name}
                ' FormatType Numeric makes the grid apply the FormatString to the value as a
                ' number format.
                GV_List_Column_11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Shows 1234.5 as "1,234.50 €". The group and decimal separators follow the
                ' current culture.
                GV_List_Column_11.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11b As New BandedGridColumn With {.FieldName = "Παροχή 2", .Visible = True, .Caption = Paroxh2_Name}
                GV_List_Column_11b.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11b.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11c As New BandedGridColumn With {.FieldName = "Παροχή 3", .Visible = True, .Caption = Paroxh3_Name}
                GV_List_Column_11c.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11c.DisplayFormat.FormatString = "#,0.00 €"
                ' No caption is set, so the header shows the FieldName as it is.
                Dim GV_List_Column_11d As New BandedGridColumn With {.FieldName = "Bonus", .Visible = True}
                GV_List_Column_11d.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11d.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11e As New BandedGridColumn With {.FieldName = "Μισθός", .Visible = True}
                GV_List_Column_11e.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11e.DisplayFormat.FormatString = "#,0.00 €"
                ' The caption is split over two lines with vbNewLine while the FieldName stays on
                ' one line. ColumnHeaderAutoHeight, set above, lets the header grow to show both
                ' lines.
                Dim GV_List_Column_11f As New BandedGridColumn With {.FieldName = "Ι.Κ.Α (Εργαζόμενου)", .Caption = "Ι.Κ.Α" & vbNewLine & "(Εργαζόμενου)", .Visible = True}
                GV_List_Column_11f.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11f.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11g As New BandedGridColumn With {.FieldName = "Ι.Κ.Α (Εργοδότη)", .Caption = "Ι.Κ.Α" & vbNewLine & "(Εργοδότη)", .Visible = True}
                GV_List_Column_11g.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11g.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11h As New BandedGridColumn With {.FieldName = "Ε.Φ.Κ.Α", .Visible = True}
                GV_List_Column_11h.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11h.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11i As New BandedGridColumn With {.FieldName = "Φ.Μ.Υ", .Visible = True}
                GV_List_Column_11i.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11i.DisplayFormat.FormatString = "#,0.00 €"
                ' The remarks column has no display format and sits in band 2 after the amount
                ' columns.
                Dim GV_List_Column_11iii As New BandedGridColumn With {.FieldName = "Παρατηρήσεις", .Visible = True}
                Dim GV_List_Column_11ii As New BandedGridColumn With {.FieldName = "Σύνολο Παροχών", .Visible = True}
                GV_List_Column_11ii.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11ii.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11iv As New BandedGridColumn With {.FieldName = "Σύνολο Αποδοχών", .Visible = True}
                GV_List_Column_11iv.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11iv.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11v As New BandedGridColumn With {.FieldName = "Σύνολο Παροχών & Αποδοχών", .Visible = True}
                GV_List_Column_11v.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11v.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11vi As New BandedGridColumn With {.FieldName = "Σύνολο Ασφάλισης", .Visible = True}
                GV_List_Column_11vi.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11vi.DisplayFormat.FormatString = "#,0.00 €"
                Dim GV_List_Column_11vii As New BandedGridColumn With {.FieldName = "Σύνολο Πληρωμών (Από Εργοδότη)", .Visible = True}
                GV_List_Column_11vii.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GV_List_Column_11vii.DisplayFormat.FormatString = "#,0.00 €"
                ' The date columns use a 24-hour clock, so a time of 2:05:09 PM shows as 14:05:09.
                Dim GV_List_Column_12 As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                GV_List_Column_12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                GV_List_Column_12.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Dim GV_List_Column_13 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim GV_List_Column_14 As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                GV_List_Column_14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                GV_List_Column_14.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Dim GV_List_Column_15 As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                '=======================
                Dim GV_List_Band_1 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Κίνησης", .Name = "Στοιχεία Κίνησης", .VisibleIndex = 0}
                Dim GV_List_Band_2 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Μισθοδοσίας", .Name = "Στοιχεία Μισθοδοσίας", .VisibleIndex = 1}
                Dim GV_List_Band_2b As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Σύνολα", .Name = "Σύνολα", .VisibleIndex = 3}
                Dim GV_List_Band_3 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 4, .Visible = False}
                ' Each band header shows a 16 by 16 image taken from the project resources.
                GV_List_Band_1.ImageOptions.Image = My.Resources.grid_16x16
                GV_List_Band_2.ImageOptions.Image = My.Resources.Pay_16x16
                GV_List_Band_2b.ImageOptions.Image = My.Resources.currency_16x16
                GV_List_Band_3.ImageOptions.Image = My.Resources.Money_16x16
                '=================================================================
                Grid_List.ViewCollection.Add(GV_List)
                ' The order of the array matches the VisibleIndex values set above.
                GV_List.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {GV_List_Band_1, GV_List_Band_2, GV_List_Band_2b, GV_List_Band_3})
                ' In a banded view a column is shown only when it belongs to a band. Adding it to
                ' a band also puts it in the view's Columns, which the name lookups below depend
                ' on.
                GV_List_Band_1.Columns.Add(GV_List_Column_1)
                GV_List_Band_1.Columns.Add(GV_List_Column_3)
                GV_List_Band_1.Columns.Add(GV_List_Column_5)
                GV_List_Band_1.Columns.Add(GV_List_Column_6)
                GV_List_Band_1.Columns.Add(GV_List_Column_7)
                GV_List_Band_1.Columns.Add(GV_List_Column_7)
                GV_List_Band_1.Columns.Add(GV_List_Column_8b)
                GV_List_Band_1.Columns.Add(GV_List_Column_8c)
                GV_List_Band_1.Columns.Add(GV_List_Column_9)
                GV_List_Band_1.Columns.Add(GV_List_Column_10)
                '--------------------------------------------------------------------
                GV_List_Band_2.Columns.Add(GV_List_Column_11)
                GV_List_Band_2.Columns.Add(GV_List_Column_11b)
                GV_List_Band_2.Columns.Add(GV_List_Column_11c)
                GV_List_Band_2.Columns.Add(GV_List_Column_11d)
                GV_List_Band_2.Columns.Add(GV_List_Column_11e)
                GV_List_Band_2.Columns.Add(GV_List_Column_11f)
                GV_List_Band_2.Columns.Add(GV_List_Column_11g)
                GV_List_Band_2.Columns.Add(GV_List_Column_11h)
                GV_List_Band_2.Columns.Add(GV_List_Column_11i)
                GV_List_Band_2.Columns.Add(GV_List_Column_11iii)
                '---------------------------------
                GV_List_Band_2b.Columns.Add(GV_List_Column_11ii)
                GV_List_Band_2b.Columns.Add(GV_List_Column_11iv)
                GV_List_Band_2b.Columns.Add(GV_List_Column_11v)
                GV_List_Band_2b.Columns.Add(GV_List_Column_11vi)
                GV_List_Band_2b.Columns.Add(GV_List_Column_11vii)
                '-------------------------------------
                GV_List_Band_3.Columns.Add(GV_List_Column_12)
                GV_List_Band_3.Columns.Add(GV_List_Column_13)
                GV_List_Band_3.Columns.Add(GV_List_Column_14)
                GV_List_Band_3.Columns.Add(GV_List_Column_15)
                '-------------------------------------------------
                Dim Layout_Bytes As Byte() = Load_Grid_Layout(Me.Name, .Name)
                If Layout_Bytes IsNot Nothing Then
                    ' The stream wraps the stored bytes and starts at position 0, which is where
                    ' the restore reads from.
                    Dim Layout_Stream As New MemoryStream(Layout_Bytes)
                    ' The restore runs after all columns and bands exist, so the stored settings
                    ' map onto them. When a layout is restored, none of the default colours,
                    ' widths or summaries below are applied. Footer and group sums then come only
                    ' from what was saved.
                    .RestoreLayoutFromStream(Layout_Stream)
                Else
                    ' The band colours must be set before the loop below, because the loop copies
                    ' each band's colour to its column headers.
                    GV_List_Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                    GV_List_Band_2.AppearanceHeader.BackColor = Color.SkyBlue
                    GV_List_Band_2b.AppearanceHeader.BackColor = Color.Yellow
                    GV_List_Band_3.AppearanceHeader.BackColor = Color.PaleTurquoise
                    '---------------------------------------------------------
                    For i As Integer = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        ' The inner loop reaches only columns that belong to a band, which here is
                        ' every column created above.
                        For j As Integer = 0 To .Bands(i).Columns.Count - 1
                            ' Gives each column header the same background colour as its band.
                            .Bands(i).Columns.Item(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns.Item(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next j
                    Next i
                    '---------------------
                    .Columns("Κωδ.").Width = 80 * MainForm.X_Ratio
                    .Columns("Έτος").Width = 60 * MainForm.X_Ratio
                    .Columns("ID Μήνα").Width = 40 * MainForm.X_Ratio
                    .Columns("Μήνας").Width = 90 * MainForm.X_Ratio
                    .Columns("Τύπος").Width = 130 * MainForm.X_Ratio

                    .Columns("Κατάστημα Εργασίας").Width = 130 * MainForm.X_Ratio
                    ' The hidden columns also get widths, which take effect once they are shown.
                    .Columns("Ενεργός Εργαζόμενος").Width = 80 * MainForm.X_Ratio
                    .Columns("ID Εργαζόμενου").Width = 80 * MainForm.X_Ratio
                    .Columns("Εργαζόμενος").Width = 160 * MainForm.X_Ratio

                    ' Year and month values are centred in their cells.
                    .Columns("Έτος").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Μήνας").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    '------------------------------------
                    .Columns("Παροχή 1").Width = 100 * MainForm.X_Ratio
                    .Columns("Παροχή 2").Width = 100 * MainForm.X_Ratio
                    .Columns("Παροχή 3").Width = 100 * MainForm.X_Ratio
                    .Columns("Bonus").Width = 100 * MainForm.X_Ratio
                    .Columns("Μισθός").Width = 100 * MainForm.X_Ratio
                    .Columns("Ι.Κ.Α (Εργαζόμενου)").Width = 100 * MainForm.X_Ratio
                    .Columns("Ι.Κ.Α (Εργοδότη)").Width = 100 * MainForm.X_Ratio
                    .Columns("Ε.Φ.Κ.Α").Width = 100 * MainForm.X_Ratio
                    .Columns("Φ.Μ.Υ").Width = 100 * MainForm.X_Ratio
                    ' Remarks get twice that width, and RowAutoHeight lets a row grow when the
                    ' text needs more height.
                    .Columns("Παρατηρήσεις").Width = 200 * MainForm.X_Ratio
                    '-------------------------
                    .Columns("Σύνολο Παροχών").Width = 100 * MainForm.X_Ratio
                    .Columns("Σύνολο Αποδοχών").Width = 100 * MainForm.X_Ratio
                    .Columns("Σύνολο Παροχών & Αποδοχών").Width = 100 * MainForm.X_Ratio
                    .Columns("Σύνολο Ασφάλισης").Width = 100 * MainForm.X_Ratio
                    .Columns("Σύνολο Πληρωμών (Από Εργοδότη)").Width = 100 * MainForm.X_Ratio
                    '-------------------------
                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    ' Date cells are centred, like the year and month cells.
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    '----------------------------
                    .Columns("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))

                    ' The footer sums show 1234.5 as "1,234.50 € ". The separators follow the
                    ' current culture.
                    .Columns("Παροχή 1").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Παροχή 1", "{0:0,#.00} € "))
                    .Columns("Παροχή 2").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Παροχή 2", "{0:0,#.00} € "))
                    .Columns("Παροχή 3").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Παροχή 3", "{0:0,#.00} € "))
                    .Columns("Bonus").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Bonus", "{0:0,#.00} € "))
                    .Columns("Μισθός").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Μισθός", "{0:0,#.00} € "))
                    .Columns("Ι.Κ.Α (Εργαζόμενου)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ι.Κ.Α (Εργαζόμενου)", "{0:0,#.00} € "))
                    .Columns("Ι.Κ.Α (Εργοδότη)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ι.Κ.Α (Εργοδότη)", "{0:0,#.00} € "))
                    .Columns("Ε.Φ.Κ.Α").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ε.Φ.Κ.Α", "{0:0,#.00} € "))
                    .Columns("Φ.Μ.Υ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Μ.Υ", "{0:0,#.00} € "))
                    '----------------------------
                    .Columns("Σύνολο Παροχών").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Παροχών", "{0:0,#.00} € "))
                    .Columns("Σύνολο Παροχών & Αποδοχών").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Παροχών & Αποδοχών", "{0:0,#.00} € "))
                    .Columns("Σύνολο Αποδοχών").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Αποδοχών", "{0:0,#.00} € "))
                    .Columns("Σύνολο Ασφάλισης").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Ασφάλισης", "{0:0,#.00} € "))
                    .Columns("Σύνολο Πληρωμών (Από Εργοδότη)").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Πληρωμών (Από Εργοδότη)", "{0:0,#.00} € "))
                    '-------------------------
                    .GroupSummary.Clear()
                    ' The row count for each group is shown in the group footer under Κωδ.
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Count, "Παροχή 1", .Columns("Κωδ."), "# {0} # "))
                    '-------------------
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Παροχή 1", .Columns("Παροχή 1"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Παροχή 2", .Columns("Παροχή 2"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Παροχή 3", .Columns("Παροχή 3"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Bonus", .Columns("Bonus"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Μισθός", .Columns("Μισθός"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Ι.Κ.Α (Εργαζόμενου)", .Columns("Ι.Κ.Α (Εργαζόμενου)"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Ι.Κ.Α (Εργοδότη)", .Columns("Ι.Κ.Α (Εργοδότη)"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Ε.Φ.Κ.Α", .Columns("Ε.Φ.Κ.Α"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Φ.Μ.Υ", .Columns("Φ.Μ.Υ"), "{0:0,#.00} € "))
                    '----------------
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Σύνολο Παροχών", .Columns("Σύνολο Παροχών"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Σύνολο Αποδοχών", .Columns("Σύνολο Αποδοχών"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Σύνολο Παροχών & Αποδοχών", .Columns("Σύνολο Παροχών & Αποδοχών"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Σύνολο Ασφάλισης", .Columns("Σύνολο Ασφάλισης"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Σύνολο Πληρωμών (Από Εργοδότη)", .Columns("Σύνολο Πληρωμών (Από Εργοδότη)"), "{0:0,#.00} € "))
                    '-------------------------------------------------------------------
                    Dim GroupSummary As New GridGroupSummaryItem
                    With GroupSummary
                        .FieldName = "Σύνολο Πληρωμών (Από Εργοδότη)"
                        .DisplayFormat = " [Σύνολο Πληρωμών (Από Εργοδότη) = {0:0,#.00} € ] "
                        .SummaryType = SummaryItemType.Sum
                    End With
                    '---------------------------------------------------
                    .GroupSummary.AddRange(New GridSummaryItem() {GroupSummary})
                End If
            End With
        Catch ex As Exception
            ' The message includes the full text of any inner exception after the main message.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
