' Builds the banded item list grid from scratch. It detaches the data source and empties the
' view's columns and bands. It then recreates every column with its field name, Tag string and
' in-place editor, and files the columns under three bands. Once that structure exists, it asks
' Load_Grid_Layout for a layout saved under the form's name and the view name "View_Main". A
' returned byte array is replayed onto the view, while Nothing leads to built-in defaults for
' colours, widths, hidden columns and summaries. Every column is then locked against editing,
' whichever branch ran. The repository editors it attaches are form members used by name, so they
' must exist before this runs, and the data source it clears has to be assigned again afterwards
' for rows to show.
Imports BarcodeStandard
Imports DevExpress.Export
Imports DevExpress.LookAndFeel
Imports DevExpress.Pdf
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Frames
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Printing
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Camera
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Win32.TaskScheduler
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraBars.Docking2010.Customization
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraNavBar
Imports BarcodeLib.Symbologies

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Clears columns and bands before adding anything, so calling this twice rebuilds the same
    ''' structure rather than duplicating columns. The saved-layout lookup further down is keyed by
    ''' Me.Name and by the view name, which is set to "View_Main" just below. Changing either key
    ''' makes every previously saved layout unreachable, and the defaults branch runs instead.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh()
        ' Every step runs under one handler, including the layout restore. An exception stops all
        ' remaining steps, so the view keeps only the columns and settings applied before the
        ' failing line.
        Try
            '---------------------------
            '----------------------------
            '---------------------------
            Grid_List.DataSource = Nothing
            '---------------------------
            Grid_List.ViewCollection.Clear()
            '------
            With GV_List
                '----------
                GV_List.Name = "View_Main"
                '-----------------
                .Columns.Clear()
                '-----------------
                .Bands.Clear()
                '-----------
                .OptionsLayout.StoreAllOptions = True
                ' These Store flags decide what a layout stream carries. With appearance, visual
                ' options, data settings and format rules all included, a saved layout can hold
                ' the colours, widths, visibility and summaries that the defaults branch would
                ' otherwise set. They are set before RestoreLayoutFromStream is called further
                ' down, so the restore reads those parts back.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                '-------------------------------------------------------------
                .Appearance.FocusedCell.ForeColor = Color.Blue
                ' Both the focused row and the focused cell draw their text in blue, so the
                ' current item stays marked while a block of cells is selected.
                .Appearance.FocusedRow.ForeColor = Color.Blue
                '-----------------
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Users can move, sort and group columns but cannot filter them. Because
                ' AllowGroup and ShowGroupPanel are both on, dragging a header into the group
                ' panel creates the groups that the group summaries below describe.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                ' ShowAlways draws the buttons of in-place editors such as lookups and spins in
                ' every cell, not only in the focused one, even though every column is made
                ' read-only at the end.
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' With ColumnAutoWidth off, the fixed widths from the defaults branch are kept as
                ' given. The grid scrolls horizontally instead of squeezing all 54 columns into
                ' the client width.
                .OptionsView.ColumnAutoWidth = False
                ' Row height follows the tallest cell, which lets the picture column and the
                ' rich-text summary column grow their rows once they are made visible.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                ' The footer must be on for the column totals added in the defaults branch to
                ' appear.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' With VisibleIfExpanded, group footers appear only under expanded groups. A
                ' collapsed group shows only the summaries that are appended to its group row
                ' text.
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                ' Even rows take the view's EvenRow appearance, which gives alternating row
                ' shading.
                .OptionsView.EnableAppearanceEvenRow = True
                '----------
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                ' MouseDownFocused opens a cell's editor on a mouse-down in a cell that already
                ' has focus. The view stays Editable so editors can open, but the column lock at
                ' the end stops values from changing.
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = False
                '------------
                With GV_List
                    '-----------
                    .OptionsSelection.MultiSelect = True
                    ' CellSelect lets users select rectangular blocks of cells. Copying a block
                    ' leaves out header captions. Paste in Update mode writes into existing rows
                    ' rather than appending new ones.
                    .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                    '-----------
                    .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                    .OptionsClipboard.PasteMode = PasteMode.Update
                    '-----------
                End With
                '----------------
                '----------------------------
                '-------------------------------
                '---------------------------------------------------------------
                Dim Col_Grid_001_00 As New BandedGridColumn With {.FieldName = "ΜΚ", .Tag = "[PEG_DB].i00.nr01", .Visible = True}
                ' The FieldName of a bound column must match a column name in the data source
                ' assigned later, otherwise the column stays empty. These exact Greek strings are
                ' also the keys for the Columns(...) lookups and the summaries below, so renaming
                ' one here means renaming every lookup of it. Col_Grid_Image_Checkbox is one
                ' repository item shared by six yes/no columns, so a change to it changes all six.
                Dim Col_Grid_001_01 As New BandedGridColumn With {.FieldName = "Ενεργό", .Tag = "[PEG_DB].i00.p203", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Col_Grid_001_02 As New BandedGridColumn With {.FieldName = "Κωδικός", .Visible = True}
                ' UnboundType turns this column into an unbound one. The grid does not read an
                ' "Εικόνα" field from the data source; it requests each cell's value through the
                ' view's unbound-data mechanism, and the Object type lets that value be an image
                ' for the picture editor to draw.
                Dim Col_Grid_002_00 As New BandedGridColumn With {.FieldName = "Εικόνα", .Visible = True, .ColumnEdit = Col_Grid_PictureEdit, .UnboundType = DevExpress.Data.UnboundColumnType.Object}
                Dim Col_Grid_002_01 As New BandedGridColumn With {.FieldName = "Περιγραφή Εικόνας", .Tag = "", .Visible = True}
                Dim Col_Grid_003_01 As New BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Tag = "[PEG_DB].i00.p9001", .Visible = True, .ColumnEdit = Col_Grid_Text_Antistoixia}
                ' The name and description columns each have their own text editor, so a mask or
                ' length setting on one does not reach the others. The three parameter text
                ' columns, by contrast, share Col_Grid_Text_Parametrika_Lektiko.
                Dim Col_Grid_004_00 As New BandedGridColumn With {.FieldName = "Περιγραφή", .Tag = "[PEG_DB].i00.name", .Visible = True, .ColumnEdit = Col_Grid_Text_Perigrafh}
                Dim Col_Grid_005_00 As New BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Tag = "[PEG_DB].i00.p9000", .Visible = True, .ColumnEdit = Col_Grid_Text_Deyterh_Perigrafh}
                ' The rich-edit repository item renders formatted text in the cell. With
                ' RowAutoHeight on, a long text makes its row taller once this column is shown.
                Dim Col_Grid_006_00 As New BandedGridColumn With {.FieldName = "Συνοπτική Περιγραφή Gr", .Tag = "[PEG_DB].i00.px01", .Visible = True, .ColumnEdit = Col_Grid_RichEdit_Synoptikh_Perigrafh_GR}
                Dim Col_Grid_007_00 As New BandedGridColumn With {.FieldName = "Barcode", .Tag = "[PEG_DB].i00.p01", .Visible = True, .ColumnEdit = Col_Grid_Text_Barcode}
                ' Code columns like this one have no Tag and no editor. Each is added next to the
                ' named column it pairs with, here the supplier code beside the supplier, and all
                ' such code columns except Κωδικός are hidden in the default layout.
                Dim Col_Grid_008_00 As New BandedGridColumn With {.FieldName = "Κωδικός Προμηθευτή", .Visible = True}
                Dim Col_Grid_008_01 As New BandedGridColumn With {.FieldName = "Προμηθευτής", .Tag = "[PEG_DB].i00.p602", .Visible = True, .ColumnEdit = Col_Grid_LUE_Promhteyths}
                ' Each of the five price columns has its own spin editor. Their input masks are
                ' set to n2 further down, and their display to the euro format.
                Dim Col_Grid_008_01_000 As New BandedGridColumn With {.FieldName = "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", .Tag = "[PEG_DB].i00.timh1", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Kostous}
                Dim Col_Grid_008_02 As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Tag = "[PEG_DB].i00.p610", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Agoras}
                Dim Col_Grid_009_00 As New BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Tag = "[PEG_DB].i00.timh4", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Yperxondrikhs}
                Dim Col_Grid_009_02 As New BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Tag = "[PEG_DB].i00.timh3", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Xondrikhs}
                Dim Col_Grid_009_03 As New BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Tag = "[PEG_DB].i00.timh2", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Lianikhs}
                '----------------------
                Dim Col_Grid_100_00 As New BandedGridColumn With {.FieldName = "Κωδικός Φ.Π.Α", .Visible = True}
                Dim Col_Grid_100_01 As New BandedGridColumn With {.FieldName = "Φ.Π.Α", .Tag = "[PEG_DB].i00.fpa", .Visible = True, .ColumnEdit = Col_Grid_LUE_FPA_Pososto}
                Dim Col_Grid_101_00 As New BandedGridColumn With {.FieldName = "Κωδικός Μονάδας Μέτρησης", .Visible = True}
                Dim Col_Grid_101_01 As New BandedGridColumn With {.FieldName = "Μονάδα Μέτρησης", .Tag = "[PEG_DB].i00.ths", .Visible = True, .ColumnEdit = Col_Grid_LUE_Mon_Metrhshs}
                Dim Col_Grid_101_02 As New BandedGridColumn With {.FieldName = "Κωδικός Δευτερεύουσας Μονάδας Μέτρησης", .Visible = True}
                Dim Col_Grid_101_03 As New BandedGridColumn With {.FieldName = "Δευτερεύουσα Μονάδα Μέτρησης", .Tag = "[PEG_DB].i00.p200", .Visible = True, .ColumnEdit = Col_Grid_LUE_Dey_Mon_Metrhshs}
                Dim Col_Grid_101_04 As New BandedGridColumn With {.FieldName = "Συμμετέχει σε Απογραφή", .Tag = "[PEG_DB].i00.p202", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                '----------------------
                Dim Col_Grid_102_00 As New BandedGridColumn With {.FieldName = "Κωδικός Τύπου Είδους", .Visible = True}
                Dim Col_Grid_102_01 As New BandedGridColumn With {.FieldName = "Τύπος Είδους", .Tag = "[PEG_DB].i00.p62", .Visible = True, .ColumnEdit = Col_Grid_LUE_Typos_Eidous}
                Dim Col_Grid_103_00 As New BandedGridColumn With {.FieldName = "Κωδικός Κατασκευαστή", .Visible = True}
                Dim Col_Grid_103_01 As New BandedGridColumn With {.FieldName = "Κατασκευαστής", .Tag = "[PEG_DB].i00.p9907", .Visible = True, .ColumnEdit = Col_Grid_LUE_Kataskeyasths}
                Dim Col_Grid_104_00 As New BandedGridColumn With {.FieldName = "Κωδικός Ομάδας", .Visible = True}
                Dim Col_Grid_104_01 As New BandedGridColumn With {.FieldName = "Ομάδα", .Tag = "[PEG_DB].i00.p9901", .Visible = True, .ColumnEdit = Col_Grid_LUE_Omada}
                Dim Col_Grid_104_02 As New BandedGridColumn With {.FieldName = "Κωδικός Υποομάδας", .Visible = True}
                Dim Col_Grid_104_03 As New BandedGridColumn With {.FieldName = "Υποομάδα", .Tag = "[PEG_DB].i00.p9902", .Visible = True, .ColumnEdit = Col_Grid_LUE_YpoOmada}
                Dim Col_Grid_104_04 As New BandedGridColumn With {.FieldName = "Κωδικός Οικογένειας", .Visible = True}
                Dim Col_Grid_104_05 As New BandedGridColumn With {.FieldName = "Οικογένεια", .Tag = "[PEG_DB].i00.p910", .Visible = True, .ColumnEdit = Col_Grid_LUE_Oikogeneia}
                Dim Col_Grid_104_06 As New BandedGridColumn With {.FieldName = "Κωδικός Υποοικογένειας", .Visible = True}
                Dim Col_Grid_104_07 As New BandedGridColumn With {.FieldName = "Υποοικογένεια", .Tag = "[PEG_DB].i00.p911", .Visible = True, .ColumnEdit = Col_Grid_LUE_YpoOikogeneia}
                Dim Col_Grid_105_00 As New BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Tag = "[PEG_DB].i00.ps01", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Col_Grid_105_01 As New BandedGridColumn With {.FieldName = "Παρακολουθεί Παρτίδες", .Tag = "[PEG_DB].i00.p904", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                '----------------------
                Dim Col_Grid_300_00 As New BandedGridColumn With {.FieldName = "Λεκτικό 1 (Κωδ. Amparex)", .Tag = "[PEG_DB].i00.pd10", .Visible = True, .ColumnEdit = Col_Grid_Text_Parametrika_Lektiko}
                Dim Col_Grid_300_01 As New BandedGridColumn With {.FieldName = "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)", .Tag = "[PEG_DB].i00.pd11", .Visible = True, .ColumnEdit = Col_Grid_Text_Parametrika_Lektiko}
                Dim Col_Grid_300_02 As New BandedGridColumn With {.FieldName = "Λεκτικό 3 (GTIN)", .Tag = "[PEG_DB].i00.pd12", .Visible = True, .ColumnEdit = Col_Grid_Text_Parametrika_Lektiko}
                Dim Col_Grid_301_00 As New BandedGridColumn With {.FieldName = "Λογικό 1 (Συμμετέχει στο B2B)", .Tag = "[PEG_DB].i00.pd20", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Col_Grid_301_01 As New BandedGridColumn With {.FieldName = "Λογικό 2", .Tag = "[PEG_DB].i00.pd21", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Col_Grid_302_00 As New BandedGridColumn With {.FieldName = "Αριθμός 1 (Ταξινόμηση B2B)", .Tag = "[PEG_DB].i00.pd30", .Visible = True, .ColumnEdit = Col_Grid_Spin_Parametrika_Arithmos}
                '----------------------------
                Col_Grid_008_01_000.DisplayFormat.FormatType = FormatType.Numeric
                ' Display format changes only how a value looks, not the value itself. With
                ' "#,0.00 €" a cost of 1234.5 appears as "1,234.50 €" under an English culture;
                ' the group and decimal separators come from the current culture.
                Col_Grid_008_01_000.DisplayFormat.FormatString = "#,0.00 €"
                '----------------------------
                Col_Grid_008_02.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_008_02.DisplayFormat.FormatString = "#,0.00 €"
                '----------------------------
                Col_Grid_009_00.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_009_00.DisplayFormat.FormatString = "#,0.00 €"
                '----------------------------
                Col_Grid_009_02.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_009_02.DisplayFormat.FormatString = "#,0.00 €"
                '----------------------------
                Col_Grid_009_03.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_009_03.DisplayFormat.FormatString = "#,0.00 €"
                '----------------------------
                Col_Grid_302_00.DisplayFormat.FormatType = FormatType.Numeric
                ' n0 shows the B2B sort number with group separators and no decimals, so 1500.7
                ' displays as "1,501" under an English culture.
                Col_Grid_302_00.DisplayFormat.FormatString = "n0"
                '----------------------------
                Col_Grid_Spin_Timh_Kostous.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Agoras.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Yperxondrikhs.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Xondrikhs.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Lianikhs.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Parametrika_Arithmos.MaskSettings.MaskExpression = "n0"
                '----------------------------
                '----------------------------
                '-----------------
                Dim Col_Grid_200_00 As New BandedGridColumn With {.FieldName = "Υπόλοιπο Αποθηκών", .Visible = True}
                ' The movement band's columns carry no Tag and no editor. Their values come only
                ' from data-source fields with these same names.
                Dim Col_Grid_200_01 As New BandedGridColumn With {.FieldName = "Τελ. Τιμή Αγορών", .Visible = True}
                ' This value column is formatted as euros just below. In the defaults branch it
                ' also gets a footer sum and two group sums.
                Dim Col_Grid_200_02 As New BandedGridColumn With {.FieldName = "Αξία Είδους στην Αποθήκη", .Visible = True}
                Dim Col_Grid_200_03 As New BandedGridColumn With {.FieldName = "Τελ. Κίνηση Αγορών", .Visible = True}
                Dim Col_Grid_200_04 As New BandedGridColumn With {.FieldName = "Τελ. Κίνηση Πωλήσεων", .Visible = True}
                Dim Col_Grid_200_05 As New BandedGridColumn With {.FieldName = "Τελευταίος Πελάτης", .Visible = True}
                '------------------
                Col_Grid_200_00.DisplayFormat.FormatType = FormatType.Numeric
                ' Stock balance is a quantity, so it gets grouping and two decimals but no
                ' currency sign: 1234.5 shows as "1,234.50".
                Col_Grid_200_00.DisplayFormat.FormatString = "#,0.00"
                '------------------
                Col_Grid_200_01.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_200_01.DisplayFormat.FormatString = "#,0.00 €"
                '------------------
                Col_Grid_200_02.DisplayFormat.FormatType = FormatType.Numeric
                Col_Grid_200_02.DisplayFormat.FormatString = "#,0.00 €"
                '------------------
                Col_Grid_200_03.DisplayFormat.FormatType = FormatType.DateTime
                ' The last purchase and sale dates show day, month and year only, hiding the time
                ' part. The "/" in the pattern is replaced by the current culture's date
                ' separator.
                Col_Grid_200_03.DisplayFormat.FormatString = "dd/MM/yyyy"
                '------------------
                Col_Grid_200_04.DisplayFormat.FormatType = FormatType.DateTime
                Col_Grid_200_04.DisplayFormat.FormatString = "dd/MM/yyyy"
                '-----------------
                Dim Col_Grid_400_00 As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col_Grid_400_01 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Grid_400_02 As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Col_Grid_400_03 As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                '------------------
                Col_Grid_400_00.DisplayFormat.FormatType = FormatType.DateTime
                ' Creation and modification stamps keep the time to the second on a 24-hour clock
                ' (HH), unlike the date-only movement columns.
                Col_Grid_400_00.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                '------------------
                Col_Grid_400_02.DisplayFormat.FormatType = FormatType.DateTime
                Col_Grid_400_02.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                '-------------------
                '---------------------------------------------------
                '-------------
                Dim Band_Category_00 As New GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}
                ' VisibleIndex fixes the band order from left to right: item data first, movement
                ' data second, record data third.
                Dim Band_Category_01 As New GridBand With {.Caption = "Στοιχεία Κίνησης Είδους", .Name = "Στοιχεία Κίνησης Είδους", .VisibleIndex = 2}
                Dim Band_Category_02 As New GridBand With {.Caption = "Στοιχεία Εγγραφής Είδους", .Name = "Στοιχεία Εγγραφής Είδους", .VisibleIndex = 3}
                '-----------------------
                Band_Category_00.ImageOptions.Image = My.Resources.boproduct_16x16
                Band_Category_01.ImageOptions.Image = My.Resources.Arrows_right_left
                Band_Category_02.ImageOptions.Image = My.Resources.Record_Info_16x16
                '-----------------------
                Grid_List.ViewCollection.Add(GV_List)
                '-----------------------------------------------------------------------------------
                GV_List.Bands.AddRange(New GridBand() {Band_Category_00, Band_Category_01, Band_Category_02})
                '-----------------------------------------------------------------------------------
                Band_Category_00.Columns.Add(Col_Grid_001_00)
                ' Columns appear inside a band in the order they are added. The default order is
                ' therefore ΜΚ, Ενεργό, Εικόνα, Περιγραφή Εικόνας and only then Κωδικός, even
                ' though its variable is numbered 001_02. A restored layout may reorder them.
                Band_Category_00.Columns.Add(Col_Grid_001_01)
                Band_Category_00.Columns.Add(Col_Grid_002_00)
                Band_Category_00.Columns.Add(Col_Grid_002_01)
                Band_Category_00.Columns.Add(Col_Grid_001_02)
                Band_Category_00.Columns.Add(Col_Grid_003_01)
                Band_Category_00.Columns.Add(Col_Grid_004_00)
                Band_Category_00.Columns.Add(Col_Grid_005_00)
                Band_Category_00.Columns.Add(Col_Grid_006_00)
                Band_Category_00.Columns.Add(Col_Grid_007_00)
                Band_Category_00.Columns.Add(Col_Grid_008_00)
                Band_Category_00.Columns.Add(Col_Grid_008_01)
                Band_Category_00.Columns.Add(Col_Grid_008_01_000)
                Band_Category_00.Columns.Add(Col_Grid_008_02)
                Band_Category_00.Columns.Add(Col_Grid_009_00)
                Band_Category_00.Columns.Add(Col_Grid_009_02)
                Band_Category_00.Columns.Add(Col_Grid_009_03)
                Band_Category_00.Columns.Add(Col_Grid_100_00)
                Band_Category_00.Columns.Add(Col_Grid_100_01)
                Band_Category_00.Columns.Add(Col_Grid_101_00)
                Band_Category_00.Columns.Add(Col_Grid_101_01)
                Band_Category_00.Columns.Add(Col_Grid_101_02)
                Band_Category_00.Columns.Add(Col_Grid_101_03)
                Band_Category_00.Columns.Add(Col_Grid_101_04)
                Band_Category_00.Columns.Add(Col_Grid_102_00)
                Band_Category_00.Columns.Add(Col_Grid_102_01)
                Band_Category_00.Columns.Add(Col_Grid_103_00)
                Band_Category_00.Columns.Add(Col_Grid_103_01)
                Band_Category_00.Columns.Add(Col_Grid_104_00)
                Band_Category_00.Columns.Add(Col_Grid_104_01)
                Band_Category_00.Columns.Add(Col_Grid_104_02)
                Band_Category_00.Columns.Add(Col_Grid_104_03)
                Band_Category_00.Columns.Add(Col_Grid_104_04)
                Band_Category_00.Columns.Add(Col_Grid_104_05)
                Band_Category_00.Columns.Add(Col_Grid_104_06)
                Band_Category_00.Columns.Add(Col_Grid_104_07)
                Band_Category_00.Columns.Add(Col_Grid_105_00)
                Band_Category_00.Columns.Add(Col_Grid_105_01)
                Band_Category_00.Columns.Add(Col_Grid_300_00)
                Band_Category_00.Columns.Add(Col_Grid_300_01)
                Band_Category_00.Columns.Add(Col_Grid_300_02)
                Band_Category_00.Columns.Add(Col_Grid_301_00)
                Band_Category_00.Columns.Add(Col_Grid_301_01)
                Band_Category_00.Columns.Add(Col_Grid_302_00)
                '-------------
                Band_Category_01.Columns.Add(Col_Grid_200_00)
                Band_Category_01.Columns.Add(Col_Grid_200_01)
                Band_Category_01.Columns.Add(Col_Grid_200_02)
                Band_Category_01.Columns.Add(Col_Grid_200_03)
                Band_Category_01.Columns.Add(Col_Grid_200_04)
                Band_Category_01.Columns.Add(Col_Grid_200_05)
                '-------------
                Band_Category_02.Columns.Add(Col_Grid_400_00)
                Band_Category_02.Columns.Add(Col_Grid_400_01)
                Band_Category_02.Columns.Add(Col_Grid_400_02)
                Band_Category_02.Columns.Add(Col_Grid_400_03)
                '-------------
                '-------------
                '----------------------------------------------------
                Dim Get_Grid_Layout As Byte() = Load_Grid_Layout(Me.Name, GV_List.Name)
                '-------------
                If Not Get_Grid_Layout Is Nothing Then
                    '-------------
                    Dim Layout_Stream As New MemoryStream(Get_Grid_Layout)
                    '-------------
                    GV_List.RestoreLayoutFromStream(Layout_Stream)
                    '-------------
                Else
                    '----------------
                    Band_Category_00.AppearanceHeader.BackColor = Color.Aquamarine
                    ' This branch runs only when Load_Grid_Layout returned Nothing, meaning no
                    ' stored layout exists for this form and view. Once a layout exists, none of
                    ' the colours, widths, visibility or summaries set here are applied again, and
                    ' the view looks as the saved stream describes.
                    Band_Category_01.AppearanceHeader.BackColor = Color.LightYellow
                    Band_Category_02.AppearanceHeader.BackColor = Color.SkyBlue
                    '------------------------------------------------------------
                    For Band_Count As Integer = 0 To GV_List.Bands.Count - 1
                        ' Band headers are centred, and FontStyleDelta adds Bold to the inherited
                        ' header font rather than replacing it.
                        GV_List.Bands(Band_Count).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        GV_List.Bands(Band_Count).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For Grid_Column_Count As Integer = 0 To GV_List.Bands(Band_Count).Columns.Count - 1
                            ' Each column header copies its band's header colour, so the band
                            ' colours must be set before this loop. For example, all 44 columns of
                            ' the first band get Aquamarine headers and the six movement columns
                            ' get LightYellow.
                            GV_List.Bands(Band_Count).Columns(Grid_Column_Count).AppearanceHeader.BackColor = GV_List.Bands(Band_Count).AppearanceHeader.BackColor
                            GV_List.Bands(Band_Count).Columns(Grid_Column_Count).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next
                    '-----------
                    GV_List.Columns("ΜΚ").Width = 70
                    '-------
                    GV_List.Columns("Ενεργό").Width = 70
                    '-------
                    GV_List.Columns("Εικόνα").Width = 40
                    '-------
                    GV_List.Columns("Περιγραφή Εικόνας").Width = 100
                    '--------------------------------------
                    GV_List.Columns("Κωδικός").Width = 70
                    '-------
                    GV_List.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = 120
                    '-------
                    GV_List.Columns("Περιγραφή").Width = 200
                    '-------
                    GV_List.Columns("Δεύτερη Περιγραφή").Width = 200
                    '-------
                    GV_List.Columns("Συνοπτική Περιγραφή Gr").Width = 200
                    '-------
                    GV_List.Columns("Barcode").Width = 120
                    '-------
                    GV_List.Columns("Κωδικός Προμηθευτή").Width = 80
                    '-------
                    GV_List.Columns("Προμηθευτής").Width = 160
                    '-------
                    GV_List.Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").Width = 80
                    '-------
                    GV_List.Columns("Τιμή Αγοράς").Width = 80
                    '-------
                    GV_List.Columns("Τιμή Υπερχονδρικής").Width = 80
                    '-------
                    GV_List.Columns("Τιμή Χονδρικής").Width = 80
                    '-------
                    GV_List.Columns("Τιμή Λιανικής").Width = 80
                    '-------
                    GV_List.Columns("Κωδικός Φ.Π.Α").Width = 80
                    '-------
                    GV_List.Columns("Φ.Π.Α").Width = 80
                    '-------
                    GV_List.Columns("Κωδικός Μονάδας Μέτρησης").Width = 90
                    '-------
                    GV_List.Columns("Μονάδα Μέτρησης").Width = 90
                    '-------
                    GV_List.Columns("Κωδικός Δευτερεύουσας Μονάδας Μέτρησης").Width = 90
                    '-------
                    GV_List.Columns("Δευτερεύουσα Μονάδα Μέτρησης").Width = 90
                    '-------
                    GV_List.Columns("Συμμετέχει σε Απογραφή").Width = 70
                    '-------
                    GV_List.Columns("Κωδικός Τύπου Είδους").Width = 90
                    '-------
                    GV_List.Columns("Τύπος Είδους").Width = 110
                    '-------
                    GV_List.Columns("Κωδικός Κατασκευαστή").Width = 90
                    '-------
                    GV_List.Columns("Κατασκευαστής").Width = 110
                    '-------
                    GV_List.Columns("Κωδικός Ομάδας").Width = 90
                    '-------
                    GV_List.Columns("Ομάδα").Width = 110
                    '-------
                    GV_List.Columns("Κωδικός Υποομάδας").Width = 90
                    '-------
                    GV_List.Columns("Υποομάδα").Width = 110
                    '-------
                    GV_List.Columns("Κωδικός Οικογένειας").Width = 90
                    '-------
                    GV_List.Columns("Οικογένεια").Width = 110
                    '-------
                    GV_List.Columns("Κωδικός Υποοικογένειας").Width = 90
                    '-------
                    GV_List.Columns("Υποοικογένεια").Width = 110
                    '-------
                    GV_List.Columns("Παρακολουθεί Serial Number").Width = 90
                    '-------
                    GV_List.Columns("Παρακολουθεί Παρτίδες").Width = 90
                    '-------
                    GV_List.Columns("Λεκτικό 1 (Κωδ. Amparex)").Width = 100
                    '-------
                    GV_List.Columns("Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)").Width = 100
                    '-------
                    GV_List.Columns("Λεκτικό 3 (GTIN)").Width = 100
                    '-------
                    GV_List.Columns("Λογικό 1 (Συμμετέχει στο B2B)").Width = 100
                    '-------
                    GV_List.Columns("Λογικό 2").Width = 100
                    '-------
                    GV_List.Columns("Αριθμός 1 (Ταξινόμηση B2B)").Width = 100
                    '-------
                    GV_List.Columns("Κωδικός").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    '-------
                    GV_List.Columns("Φ.Π.Α").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                    '-------
                    GV_List.Columns("Κωδικός Μονάδας Μέτρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    '-------
                    GV_List.Columns("Κωδικός Δευτερεύουσας Μονάδας Μέτρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    '-------
                    GV_List.Columns("Υπόλοιπο Αποθηκών").Width = 80
                    '-------
                    GV_List.Columns("Τελ. Τιμή Αγορών").Width = 80
                    '-------
                    GV_List.Columns("Αξία Είδους στην Αποθήκη").Width = 100
                    '-------
                    GV_List.Columns("Τελ. Κίνηση Αγορών").Width = 80
                    '-------
                    GV_List.Columns("Τελ. Κίνηση Πωλήσεων").Width = 80
                    '-------
                    GV_List.Columns("Τελευταίος Πελάτης").Width = 150
                    '-------
                    GV_List.Columns("Τελ. Κίνηση Αγορών").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    '-------
                    GV_List.Columns("Τελ. Κίνηση Πωλήσεων").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    '-------
                    GV_List.Columns("Ημ. Καταχώρησης").Width = 120
                    '-------
                    GV_List.Columns("Χρήστης Καταχώρησης").Width = 110
                    '-------
                    GV_List.Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120
                    '-------
                    GV_List.Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110
                    '-------
                    GV_List.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    '-------
                    GV_List.Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    '------------------------------------------------------------------------------------------------------------------------------
                    '------------------------------------------------------------------------------------------------------------------------------
                    '-------
                    GV_List.Columns("Εικόνα").Visible = False
                    '-------
                    GV_List.Columns("Περιγραφή Εικόνας").Visible = False
                    '-------
                    GV_List.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Visible = False
                    '-------
                    GV_List.Columns("Δεύτερη Περιγραφή").Visible = False
                    '-------
                    GV_List.Columns("Συνοπτική Περιγραφή Gr").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Προμηθευτή").Visible = False
                    '-------
                    GV_List.Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Φ.Π.Α").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Μονάδας Μέτρησης").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Δευτερεύουσας Μονάδας Μέτρησης").Visible = False
                    '-------
                    GV_List.Columns("Δευτερεύουσα Μονάδα Μέτρησης").Visible = False
                    '-------
                    GV_List.Columns("Συμμετέχει σε Απογραφή").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Τύπου Είδους").Visible = False
                    '-------
                    GV_List.Columns("Τύπος Είδους").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Κατασκευαστή").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Ομάδας").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Υποομάδας").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Οικογένειας").Visible = False
                    '-------
                    GV_List.Columns("Κωδικός Υποοικογένειας").Visible = False
                    '-------
                    GV_List.Columns("Παρακολουθεί Παρτίδες").Visible = False
                    '-------
                    GV_List.Columns("Λεκτικό 1 (Κωδ. Amparex)").Visible = False
                    '-------
                    GV_List.Columns("Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)").Visible = False
                    '-------
                    GV_List.Columns("Λεκτικό 3 (GTIN)").Visible = False
                    '-------
                    GV_List.Columns("Λογικό 1 (Συμμετέχει στο B2B)").Visible = False
                    '-------
                    GV_List.Columns("Λογικό 2").Visible = False
                    '-------
                    GV_List.Columns("Αριθμός 1 (Ταξινόμηση B2B)").Visible = False
                    '-------
                    Band_Category_02.Visible = False
                    '-------------
                    '-------------
                    '-----------------
                    GV_List.Columns("ΜΚ").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))
                    ' The stock footer total uses "0,#.##", which groups thousands and prints
                    ' decimals only when present. A sum of 1234.5 shows "1,234.5 Τεμ." and 1200
                    ' shows "1,200 Τεμ." under English separators.
                    GV_List.Columns("Υπόλοιπο Αποθηκών").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο Αποθηκών", "{0:0,#.##} Τεμ. "))
                    ' The value total always shows two decimals, so a sum of 1234.5 reads
                    ' "1,234.50 € ".
                    GV_List.Columns("Αξία Είδους στην Αποθήκη").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Είδους στην Αποθήκη", "{0:0,#.00} € "))
                    '-----------------
                    GV_List.GroupSummary.Clear()
                    '-----------------
                    GV_List.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", GV_List.Columns("ΜΚ"), "# {0} # "))
                    ' Group summaries are cleared first within this branch so they do not stack
                    ' up. These three items name a column, so they appear in the group footer
                    ' under ΜΚ, stock and value. With VisibleIfExpanded, they are seen only for
                    ' expanded groups.
                    GV_List.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο Αποθηκών", GV_List.Columns("Υπόλοιπο Αποθηκών"), "{0:0,#.##} Τεμ. "))
                    GV_List.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Είδους στην Αποθήκη", GV_List.Columns("Αξία Είδους στην Αποθήκη"), "{0:0,#.00} € "))
                    '-----------------
                    Dim Summary_Item_00 As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "ΜΚ", .DisplayFormat = " [Σύνολο Ειδών = {0} ] ", .SummaryType = DevExpress.Data.SummaryItemType.Count}
                    ' These three items name no column, so their texts are appended to the group
                    ' row and stay visible when the group is collapsed. For a group of 3 items
                    ' with stock 4, 5 and 1, the row reads " [Σύνολο Ειδών = 3 ] " followed by "
                    ' [Υπόλοιπο Αποθηκών = 10 Τεμ. ] ". The stock item uses a plain {0}, so its
                    ' number gets no thousands grouping, unlike the value item.
                    Dim Summary_Item_01 As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "Υπόλοιπο Αποθηκών", .DisplayFormat = " [Υπόλοιπο Αποθηκών = {0} Τεμ. ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    Dim Summary_Item_02 As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "Αξία Είδους στην Αποθήκη", .DisplayFormat = " [Αξία Είδους στην Αποθήκη = {0:0,#.00} €  ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    '-----------------
                    GV_List.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {Summary_Item_00, Summary_Item_01, Summary_Item_02})
                    '-----------------
                End If
                '------------
                For GV_Columns_Count As Integer = 0 To GV_List.Columns.Count - 1
                    ' This runs after both branches, so editing is locked whatever a restored
                    ' layout held. AllowEdit False stops cell values from changing, while the view
                    ' stays Editable for focus, selection and copying.
                    GV_List.Columns(GV_Columns_Count).OptionsColumn.AllowEdit = False
                Next
                '------------
                For GV_Columns_Count As Integer = 0 To GV_List.Columns.Count - 1
                    ' ReadOnly is set on every column as well as AllowEdit, so a column becomes
                    ' writable again only if both flags are changed back.
                    GV_List.Columns(GV_Columns_Count).OptionsColumn.ReadOnly = True
                Next
                '------------
            End With
        Catch ex As Exception
            ' Any failure opens a Greek error box that names this method and shows the exception
            ' message. If an inner exception exists, its full text is added, including its stack
            ' trace. The exception is not rethrown, so the caller carries on as if setup had
            ' finished.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(Not ex.InnerException Is Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
