' Shows a modal product lookup list. It loads items from i00, filtered by the active-status radio,
' with their balance in the warehouse given by Apoth_Xwros, into a read-only banded grid, and
' returns the chosen item's Κωδικός through Ret_String. On load the grid view is built once, the
' query runs again when the warehouse changed or the grid holds no data, and Lektiko_Anazhthshs is
' applied as find text. Double-click or Enter sets Ret_String and DialogResult OK. The grid layout
' is read through Mod_SQL_Functions by form and view name when the view is built, and written back
' on closing. Item images are fetched one at a time on demand and cached in Dic_Images until the
' next refresh.
Imports System.IO
Imports DevExpress.Export
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Public Class Common_Apothikh_Search_List

    '_____________________________ΜΕΤΑΒΛΗΤΕΣ_________________________________________________________________________________________________________
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")

    ''' <summary>
    ''' Holds the single table View_Main. Whether that table exists is what Load uses to decide if
    ''' the view still has to be built. Fr_Load_SQL_Query replaces the table on every refresh.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Mirrors the check item "Ενεργοποίηση Κεφαλίδων" in the row context menu. The menu is rebuilt
    ''' on every right click, so this flag is what lets the item show its last state. It starts
    ''' False to match CopyColumnHeaders = False in Fr_Arxikopoihsh_View_Main.
    ''' </summary>
    Dim Copy_Headers_Enabled As Boolean = False
    Dim Query_GV_List As String = ""
    Private ReadOnly Fr_Row_Filter_List As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Image cache keyed by the item's ΜΚ as text, compared without regard to case. Only items
    ''' whose image stream was found get an entry. BTN_Refresh disposes every image and empties the
    ''' cache after each reload.
    ''' </summary>
    Private ReadOnly Dic_Images As New Dictionary(Of String, Image)(StringComparer.OrdinalIgnoreCase) 'Λεξικό για αποθήκευση / ανάκτηση εικόνων.
    ''' <summary>
    ''' Editor for the unbound Εικόνα column. Squeeze shrinks an image that is larger than its cell
    ''' and leaves smaller ones at their own size.
    ''' </summary>
    Private ReadOnly Col_Grid_PictureEdit As New RepositoryItemPictureEdit With {.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze}
    ''' <summary>
    ''' Two-state editor whose checked and unchecked values are the strings "1" and "0", the same
    ''' text form the query returns for its flag columns.
    ''' </summary>
    Private ReadOnly Col_Grid_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = False, .ValueChecked = "1", .ValueUnchecked = "0"}
    ''' <summary>
    ''' Tri-state editor used by Ενεργό and the three tracking columns. The query yields only "1" or
    ''' "0", which show as the apply and cancel icons set in Fr_Load_Defaults. The grayed value
    ''' "Pending" would show the question icon.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit() With {.AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}
    ''' <summary>
    ''' HTML rich text editor for the hidden Συνοπτική Περιγραφή Gr column, which holds i00.px01.
    ''' With Buffered firing mode, EditValueChanged is held back for up to 30000 ms after a change.
    ''' </summary>
    Private ReadOnly Col_Grid_RichEdit_Synoptikh_Perigrafh_GR As New RepositoryItemRichTextEdit With {.DocumentFormat = DevExpress.XtraRichEdit.DocumentFormat.Html, .EditValueChangedDelay = 30000, .EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered}
    ''' <summary>
    ''' Warehouse code read by Fr_Load_SQL_Query. When it is non-empty, it is added to the join on
    ''' i01_tot1, so balances come from that warehouse alone. When it is empty, no warehouse
    ''' condition is added.
    ''' </summary>
    Public Apoth_Xwros As String = ""
    ''' <summary>
    ''' Find text applied to the grid on each load, so the list opens already narrowed to matching
    ''' rows.
    ''' </summary>
    Public Lektiko_Anazhthshs As String = ""
    ''' <summary>
    ''' Output of the form: the Κωδικός of the chosen row. It is cleared on every load and set in
    ''' Fr_Return_The_String just before DialogResult becomes OK.
    ''' </summary>
    Public Ret_String As String = ""
    ''' <summary>
    ''' Warehouse used by the last successful load. Load compares it with Apoth_Xwros to decide
    ''' whether the query must run again.
    ''' </summary>
    Private Prev_Search_Apoth_Xwros As String = ""

    '_____________________________TELOS ΜΕΤΑΒΛΗΤΕΣ_________________________________________________________________________________________________________

    Public Sub New()
        InitializeComponent()
        ' The filter panel handler has no Handles clause, so it is attached here once, after
        ' InitializeComponent has created GV_List.
        AddHandler GV_List.CustomDrawFilterPanel, AddressOf GV_List_CustomDrawFilterPanel
    End Sub

    Private Sub Common_Apothikh_Search_List_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The view, editors and columns are built only while View_Main is missing from
            ' TMP_DataSet. After a query has added the table, later loads keep the existing view
            ' and only refresh data. If the first query fails before adding the table, the next
            ' load builds the view again.
            If Not TMP_DataSet.Tables.Contains("View_Main") Then
                ' Processes pending window messages before the grid is rebuilt.
                Application.DoEvents()
                Fr_Load_Defaults()
                Fr_Arxikopoihsh_View_Main()
            End If

            ' The query runs again when the warehouse differs from the one last searched.
            ' It also runs while the grid holds no data, as on a first showing or after a failed query.
            If Apoth_Xwros <> Prev_Search_Apoth_Xwros OrElse Grid_List.DataSource Is Nothing Then BTN_Refresh.PerformClick()
            ' Cleared before the user picks, so Fr_Return_The_String reads the focused row rather
            ' than keeping a result from an earlier showing.
            Ret_String = ""
            ' Applied after any refresh, so the find filter works on the rows just loaded rather
            ' than on the previous set.
            GV_List.ApplyFindFilter(Lektiko_Anazhthshs)
            ' Recorded only after the refresh and find steps. An exception above leaves the old
            ' value, so the next load compares against it and runs the query again.
            Prev_Search_Apoth_Xwros = Apoth_Xwros

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Common_Apothikh_Search_List)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets editor options and icons, then registers the three editors with Grid_List so columns
    ''' can refer to them. Load calls it right before Fr_Arxikopoihsh_View_Main, whose columns use
    ''' these editors.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try
            'Απόκρυψη ΚΟΥΜΠΙΟΥ επιλογών RIBBON.
            RibbonControl1.ShowToolbarCustomizeItem = False
            'Ρυθμίσεις RepositoryItemRichTextEdit.
            Col_Grid_RichEdit_Synoptikh_Perigrafh_GR.OptionsExport.Html.CssPropertiesExportType = DevExpress.XtraRichEdit.Export.Html.CssPropertiesExportType.Inline

            'Ορισμός εικονιδίων ενεργό και ανενεργό.
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            ' The SVG check style draws the icon images set above in place of a plain box.
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1

            'Προσθήκες Στηλών μορφής ΠΛΕΓΜΑΤΟΛΟΓΙΟΥ.
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)
            ' Col_Grid_PictureEdit is not registered here. The Εικόνα column still uses it through
            ' its ColumnEdit.
            Grid_List.RepositoryItems.Add(Col_Grid_Checkbox)
            Grid_List.RepositoryItems.Add(Col_Grid_RichEdit_Synoptikh_Perigrafh_GR)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds GV_List from nothing. It detaches the data, clears views, columns and bands, sets
    ''' the view options, creates the columns in two bands, and then either restores the saved
    ''' layout or applies default widths, colours and summaries. It leaves DataSource as Nothing, so
    ''' each caller (Load and BTN_Restore_Layout) must run BTN_Refresh afterwards to show rows
    ''' again.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' Detaching the data before clearing columns means the new columns bind afresh when
            ' Fr_Load_SQL_Query assigns the table again.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            With GV_List
                ' This name is the key under which layouts are saved, loaded and deleted, and the
                ' case matched in GV_List_PopupMenuShowing. Changing it orphans stored layouts and
                ' stops the column menu trimming.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()

                ' -- Layout,  Appearance,  Visual Options. ---
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True 'ΤΟ ΑΦΗΣΑΜΕ ΓΙΑΤΙ ΟΝΤΩΣ ΔΙΑΤΗΡΕΙ ΤΑ FIXED COLUMNS ΟΤΑΝ ΕΙΝΑΙ ΑΝΟΙΧΤΟ ΤΟ CUSTOMIZATION FORM. ΑΛΛ ΑΝ ΘΕΛΟΥΜΕ ΜΕ ΤΙΣ ΣΤΗΛΕΣ ΠΑΓΩΜΕΝΕΣ ΣΤΗΝ ΟΘΟΝΗ ΝΑ ΜΕΤΑΓΟΥΝ ΜΟΝΕΣ ΤΟΥΣ ΚΑΙ Ο.Κ. ΤΟΤΕ ΝΑ ΤΟ ΒΑΛΟΥΜΕ.
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                ' -- Appearance (Row Focus, Column Header, etc). ---
                .Appearance.FocusedRow.ForeColor = Color.Blue

                ' -- Options (Printing). ---
                .OptionsPrint.PrintDetails = True

                ' -- Options (Customization). ---
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Filtering and grouping start off. Chk_Show_Row_Filters turns filtering on only
                ' while it is checked.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                ' -- Options (View). ---
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                ' -- Options (Menu). ---
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                ' -- Options (Find). ---
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Filter ' Αναζήτηση κατά γραμμή, όχι με ΤΕΡΜΑΤΙΣΜΟ.
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Old ' To Standard == ΚΕΙΜΕΝΟ ΑΝΑΖΗΤΗΣΗΣ είναι νεως τύπου. To Old είναι όπως παλιά.
                .OptionsFind.AlwaysVisible = True

                ' -- Options (Behavior | Enable cell editing on a single click).
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' Cells cannot be edited, so a double-click or Enter on a row reaches the view's
                ' DoubleClick and KeyDown handlers, which return the chosen code.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.MultiSelect = False ' μόνο μία γραμμή επιλέγεται
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect ' -> αυτό είναι απαραίτητη ρύθμιση.

                ' Header copying starts off. OnHeaders_Enabled_ItemCheck switches it, together
                ' with Copy_Headers_Enabled.
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = PasteMode.Update
            End With

            '_________________________________ΒΑΣΙΚΑ ΣΤΟΙΧΕΙΑ ΕΙΔΟΥΣ_____________________________________________________________________________________________________________________________
            Dim Col_ΜΚ = New BandedGridColumn() With {.FieldName = "ΜΚ", .Visible = True}
            Dim Col_Energa = New BandedGridColumn() With {.FieldName = "Ενεργό", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
            Dim Col_Ypoloipo_Apothikhs = New BandedGridColumn() With {.FieldName = "Υπόλοιπο Αποθήκης", .Visible = True}
            Dim Col_Kwdikos = New BandedGridColumn() With {.FieldName = "Κωδικός", .Visible = True}
            ' Εικόνα has no field in the query. As an unbound Object column, its values come from
            ' GV_List_CustomUnboundColumnData, which only fetches images while the grid asks for
            ' them.
            Dim Col_Eikona = New BandedGridColumn() With {.FieldName = "Εικόνα", .Visible = False, .ColumnEdit = Col_Grid_PictureEdit, .UnboundType = DevExpress.Data.UnboundColumnType.Object}
            Dim Col_Gr_Ant = New BandedGridColumn() With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Visible = True}
            Dim Col_barcode = New BandedGridColumn() With {.FieldName = "Barcode", .Visible = True}
            Dim Col_Perigrafi = New BandedGridColumn() With {.FieldName = "Περιγραφή", .Visible = True}
            Dim Col_Deyteri_Perigrafi = New BandedGridColumn() With {.FieldName = "Δεύτερη Περιγραφή", .Visible = True}
            Dim Col_Synoptikh_Perigrafi_Gr = New BandedGridColumn() With {.FieldName = "Συνοπτική Περιγραφή Gr", .Visible = False, .ColumnEdit = Col_Grid_RichEdit_Synoptikh_Perigrafh_GR}
            Dim Col_Timh_Kostous = New BandedGridColumn() With {.FieldName = "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", .Visible = False}
            Dim Col_Timh_Agoras = New BandedGridColumn() With {.FieldName = "Τιμή Αγοράς", .Visible = False}
            Dim Col_Timh_Yperxondrikhs = New BandedGridColumn() With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = True}
            Dim Col_Timh_Xondrikhs = New BandedGridColumn() With {.FieldName = "Τιμή Χονδρικής", .Visible = True}
            Dim Col_Timh_Lianikhs = New BandedGridColumn() With {.FieldName = "Τιμή Λιανικής", .Visible = True}
            Dim Col_FPA = New BandedGridColumn() With {.FieldName = "Φ.Π.Α", .Visible = True}
            Dim Col_Monada_Metrhshs = New BandedGridColumn() With {.FieldName = "Μονάδα Μέτρησης", .Visible = False}
            Dim Col_Promhthevths = New BandedGridColumn() With {.FieldName = "Προμηθευτής", .Visible = True}
            Dim Col_Typos_Eidous = New BandedGridColumn() With {.FieldName = "Τύπος Είδους", .Visible = True}
            Dim Col_Kataskeuasths = New BandedGridColumn() With {.FieldName = "Κατασκευαστής", .Visible = True}
            Dim Col_Omada = New BandedGridColumn() With {.FieldName = "Ομάδα", .Visible = True}
            Dim Col_Yposmada = New BandedGridColumn() With {.FieldName = "Υποομάδα", .Visible = True}
            Dim Col_Oikogeneia = New BandedGridColumn() With {.FieldName = "Οικογένεια", .Visible = False}
            Dim Col_Yposoikogeneia = New BandedGridColumn() With {.FieldName = "Υποοικογένεια", .Visible = False}
            Dim Col_SeN = New BandedGridColumn() With {.FieldName = "Παρακολουθεί Serial Number", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
            Dim Col_Partides = New BandedGridColumn() With {.FieldName = "Παρακολουθεί Παρτίδες", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}
            Dim Col_Apografi = New BandedGridColumn() With {.FieldName = "Συμμετέχει σε Απογραφή", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}

            Col_Ypoloipo_Apothikhs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' "n2" shows two decimals with group separators of the current culture. For example,
            ' 1234.5 shows as 1,234.50 with en-US separators.
            Col_Ypoloipo_Apothikhs.DisplayFormat.FormatString = "n2"

            Col_Timh_Kostous.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' Currency pattern with a literal euro sign. For example, 1234.5 shows as 1.234,50 €
            ' with el-GR separators, or 1,234.50 € with en-US separators.
            Col_Timh_Kostous.DisplayFormat.FormatString = "#,0.00 €"

            Col_Timh_Agoras.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Col_Timh_Agoras.DisplayFormat.FormatString = "#,0.00 €"

            Col_Timh_Yperxondrikhs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Col_Timh_Yperxondrikhs.DisplayFormat.FormatString = "#,0.00 €"

            Col_Timh_Xondrikhs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Col_Timh_Xondrikhs.DisplayFormat.FormatString = "#,0.00 €"

            Col_Timh_Lianikhs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Col_Timh_Lianikhs.DisplayFormat.FormatString = "#,0.00 €"

            '_________________________________ΒΑΣΙΚΑ ΣΤΟΙΧΕΙΑ ΕΙΔΟΥΣ TELOS_____________________________________________________________________________________________________________________________

            '_________________________________ΒΑΣΙΚΑ ΣΤΟΙΧΕΙΑ ΕΓΓΡΑΦΗΣ ΕΙΔΟΥΣ_____________________________________________________________________________________________________________________________
            Dim Col_Hmerominia_Eggrafhs = New BandedGridColumn() With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
            Dim Col_Xrhsths_Eggrafhs = New BandedGridColumn() With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
            Dim Col_Hmerominia_Neas_Tropopoihshs = New BandedGridColumn() With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
            Dim Col_Xrhsths_Neas_Tropopoihshs = New BandedGridColumn() With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}

            Col_Hmerominia_Eggrafhs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            ' The query casts date and time text into one DATETIME, which this pattern shows, for
            ' example as 05/03/2021 14:07:09.
            Col_Hmerominia_Eggrafhs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            Col_Hmerominia_Neas_Tropopoihshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            Col_Hmerominia_Neas_Tropopoihshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            '_________________________________ΒΑΣΙΚΑ ΣΤΟΙΧΕΙΑ ΕΓΓΡΑΦΗΣ ΕΙΔΟΥΣ TELOS_____________________________________________________________________________________________________________________________

            'Ομαδοποίηση Στηλών.
            Dim Bnd1 = New GridBand() With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}
            Dim Bnd2 = New GridBand() With {.Caption = "Στοιχεία Εγγραφής Είδους", .Name = "Στοιχεία Εγγραφής Είδους", .VisibleIndex = 2, .Visible = False}
            Bnd1.ImageOptions.Image = My.Resources.boproduct_16x16
            Bnd2.ImageOptions.Image = My.Resources.Record_Info_16x16

            ' The view collection was cleared at the start, so the view is added back before its
            ' bands and columns are attached.
            Grid_List.ViewCollection.Add(GV_List)
            GV_List.Bands.AddRange(New GridBand() {Bnd1, Bnd2})

            Bnd1.Columns.Add(Col_ΜΚ)
            Bnd1.Columns.Add(Col_Energa)
            Bnd1.Columns.Add(Col_Ypoloipo_Apothikhs)
            Bnd1.Columns.Add(Col_Eikona)
            Bnd1.Columns.Add(Col_Kwdikos)
            Bnd1.Columns.Add(Col_Gr_Ant)
            Bnd1.Columns.Add(Col_barcode)
            Bnd1.Columns.Add(Col_Perigrafi)
            Bnd1.Columns.Add(Col_Deyteri_Perigrafi)
            Bnd1.Columns.Add(Col_Synoptikh_Perigrafi_Gr)
            Bnd1.Columns.Add(Col_Timh_Kostous)
            Bnd1.Columns.Add(Col_Timh_Agoras)
            Bnd1.Columns.Add(Col_Timh_Yperxondrikhs)
            Bnd1.Columns.Add(Col_Timh_Xondrikhs)
            Bnd1.Columns.Add(Col_Timh_Lianikhs)
            Bnd1.Columns.Add(Col_FPA)
            Bnd1.Columns.Add(Col_Monada_Metrhshs)
            Bnd1.Columns.Add(Col_Promhthevths)
            Bnd1.Columns.Add(Col_Typos_Eidous)
            Bnd1.Columns.Add(Col_Kataskeuasths)
            Bnd1.Columns.Add(Col_Omada)
            Bnd1.Columns.Add(Col_Yposmada)
            Bnd1.Columns.Add(Col_Oikogeneia)
            Bnd1.Columns.Add(Col_Yposoikogeneia)
            Bnd1.Columns.Add(Col_SeN)
            Bnd1.Columns.Add(Col_Partides)
            Bnd1.Columns.Add(Col_Apografi)

            Bnd2.Columns.Add(Col_Hmerominia_Eggrafhs)
            Bnd2.Columns.Add(Col_Xrhsths_Eggrafhs)
            Bnd2.Columns.Add(Col_Hmerominia_Neas_Tropopoihshs)
            Bnd2.Columns.Add(Col_Xrhsths_Neas_Tropopoihshs)

            ''________________________________________________LAYOUT________________________________________________________________________________________________________________
            Dim Layout As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, GV_List.Name)

            'Αν βρεθεί αποθηκευτικό Layout που αντιστοιχεί στον χρήση.
            If Layout IsNot Nothing Then
                Dim Ms As New IO.MemoryStream(Layout)
                ' Restoring applies the stored widths, visibility, colours and summaries over the
                ' columns just created. Columns still match by name, so new columns keep their
                ' defaults.
                GV_List.RestoreLayoutFromStream(Ms)

                'Αν ΔΕΝ το βρει με τον χρήστη.
            Else
                ' Default band colours. The loop below copies each band colour to its columns'
                ' headers, and the customization form and the ΜΚ footer read these colours back.
                Bnd1.AppearanceHeader.BackColor = Color.Aquamarine
                Bnd2.AppearanceHeader.BackColor = Color.SkyBlue

                ' Every band header gets centred bold text. FontStyleDelta adds bold to the
                ' inherited font rather than replacing the font.
                For i As Integer = 0 To GV_List.Bands.Count - 1
                    GV_List.Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GV_List.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                    For x As Integer = 0 To GV_List.Bands(i).Columns.Count - 1
                        GV_List.Bands(i).Columns(x).AppearanceHeader.BackColor = GV_List.Bands(i).AppearanceHeader.BackColor
                        GV_List.Bands(i).Columns(x).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Next x
                Next i

                ' Widths are design sizes multiplied by MainForm.X_Ratio. For example, with a
                ' ratio of 1.5, ΜΚ gets 105 and Περιγραφή gets 300.
                GV_List.Columns("ΜΚ").Width = 70 * MainForm.X_Ratio
                GV_List.Columns("Ενεργό").Width = 60 * MainForm.X_Ratio
                GV_List.Columns("Υπόλοιπο Αποθήκης").Width = 70 * MainForm.X_Ratio
                GV_List.Columns("Εικόνα").Width = 40 * MainForm.X_Ratio
                GV_List.Columns("Κωδικός").Width = 70 * MainForm.X_Ratio
                GV_List.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = 120 * MainForm.X_Ratio
                GV_List.Columns("Barcode").Width = 120 * MainForm.X_Ratio
                GV_List.Columns("Περιγραφή").Width = 200 * MainForm.X_Ratio
                GV_List.Columns("Δεύτερη Περιγραφή").Width = 200 * MainForm.X_Ratio
                GV_List.Columns("Συνοπτική Περιγραφή Gr").Width = 300 * MainForm.X_Ratio
                GV_List.Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").Width = 80 * MainForm.X_Ratio
                GV_List.Columns("Τιμή Αγοράς").Width = 80 * MainForm.X_Ratio
                GV_List.Columns("Τιμή Υπερχονδρικής").Width = 80 * MainForm.X_Ratio
                GV_List.Columns("Τιμή Χονδρικής").Width = 80 * MainForm.X_Ratio
                GV_List.Columns("Τιμή Λιανικής").Width = 80 * MainForm.X_Ratio
                GV_List.Columns("Φ.Π.Α").Width = 60 * MainForm.X_Ratio
                GV_List.Columns("Μονάδα Μέτρησης").Width = 90 * MainForm.X_Ratio
                GV_List.Columns("Προμηθευτής").Width = 160 * MainForm.X_Ratio
                GV_List.Columns("Τύπος Είδους").Width = 120 * MainForm.X_Ratio
                GV_List.Columns("Κατασκευαστής").Width = 120 * MainForm.X_Ratio
                GV_List.Columns("Ομάδα").Width = 150 * MainForm.X_Ratio
                GV_List.Columns("Υποομάδα").Width = 150 * MainForm.X_Ratio
                GV_List.Columns("Οικογένεια").Width = 150 * MainForm.X_Ratio
                GV_List.Columns("Υποοικογένεια").Width = 150 * MainForm.X_Ratio
                GV_List.Columns("Παρακολουθεί Serial Number").Width = 90 * MainForm.X_Ratio
                GV_List.Columns("Παρακολουθεί Παρτίδες").Width = 90 * MainForm.X_Ratio
                GV_List.Columns("Συμμετέχει σε Απογραφή").Width = 90 * MainForm.X_Ratio

                'Διασφάλιση ΚΟΝΤΡΟΛΑΡΙΣΜΑΤΟΣ.
                GV_List.Columns("ΜΚ").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV_List.Columns("Κωδικός").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV_List.Columns("Μονάδα Μέτρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV_List.Columns("Φ.Π.Α").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                GV_List.Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                GV_List.Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                GV_List.Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                GV_List.Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                'Διασφάλιση ΚΟΝΤΡΟΛΑΡΙΣΜΑΤΟΣ.
                GV_List.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV_List.Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                ' Count summary shown in the ΜΚ footer. With 125 rows it reads "# 125 # ", drawn
                ' by GV_List_CustomDrawFooterCell.
                GV_List.Columns("ΜΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))
                ' Cleared first, so rebuilding the view never leaves two group counts. Grouping is
                ' disabled, so it shows only if grouping is enabled again.
                GV_List.GroupSummary.Clear()
                GV_List.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", GV_List.Columns("ΜΚ"), "# {0} # "))

            End If
            '________________________________________________LAYOUT TELOS________________________________________________________________________________________________________________

        Catch ex As Exception

            ' This method also runs under BTN_Restore_Layout's wait form, so the wait form is
            ' closed before the message can appear behind it.
            If Me.SplashScreenManager1.IsSplashFormVisible Then Me.SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the list. It shows the wait form unless one is already showing, as it is when
    ''' BTN_Restore_Layout triggers the click. Then it runs the query and drops cached images.
    ''' Finally closes the wait form on every path, including the nested call.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            If Not Me.SplashScreenManager1.IsSplashFormVisible Then
                Me.SplashScreenManager1.ShowWaitForm()
            End If

            Me.SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            '_______________ΆΜΕΣΗ ΦΟΡΤΩΣΗ ΔΕΔΟΜΕΝΩΝ______________________ΆΜΕΣΗ ΦΟΡΤΩΣΗ ΔΕΔΟΜΕΝΩΝ________________
            Fr_Load_SQL_Query()
            '_________ΆΜΕΣΗ ΦΟΡΤΩΣΗ ΔΕΔΟΜΕΝΩΝ TELOS________________ΆΜΕΣΗ ΦΟΡΤΩΣΗ ΔΕΔΟΜΕΝΩΝ TELOS_____________

            For Each Img As Image In Dic_Images.Values
                Img.Dispose()
            Next
            Dic_Images.Clear()

        Catch ex As Exception
            If Me.SplashScreenManager1.IsSplashFormVisible Then Me.SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine &
                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.SplashScreenManager1.IsSplashFormVisible Then Me.SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' Συνάρτηση που εφαρμόζεται το κυρίως ερώτημα.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()

        ' Ενεργό is IF(IFNULL(p203,'0')='0','1','0'): p203 NULL or '0' gives "1", anything else
        ' "0". Συμμετέχει σε Απογραφή follows the same pattern on p202. The serial number and
        ' batch columns are the other way round: NULL or '0' gives "0", anything else "1".
        Try
            ' The warehouse condition sits in the ON clause of the left join, not in WHERE. An
            ' item with no i01_tot1 row for that warehouse still appears, with IFNULL turning its
            ' balance into 0. Apoth_Xwros has backslashes doubled and quotes doubled, so A'1
            ' becomes A''1. GROUP BY pno keeps one row per code, sorted by balance, highest first.
            ' Φ.Π.Α turns p03 24.00 into "24,00%".
            Dim Sql_Query As String

            '[%%Energo%%] Ενεργά ή Ανενεργά κωδικοί 0-1.

            Sql_Query =
                "SELECT
					i00.nr01	                                AS `ΜΚ`,
					IF(IFNULL(i00.p203, '0') = '0', '1', '0')	AS `Ενεργό`,
                    @ypoloipo := IFNULL(i01_tot1.ypolp, 0)      AS `Υπόλοιπο Αποθήκης`,
					i00.pno     					        	AS `Κωδικός`,
					i00.p9001									AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
					i00.p01										AS `Barcode`,
					i00.name									AS `Περιγραφή`,
					i00.p9000									AS `Δεύτερη Περιγραφή`,
					i00.px01									AS `Συνοπτική Περιγραφή Gr`,
					i00.timh1							        AS `Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)`,
					i00.p610						        	AS `Τιμή Αγοράς`,
					i00.timh4				        			AS `Τιμή Υπερχονδρικής`,
					i00.timh3		        					AS `Τιμή Χονδρικής`,
					i00.timh2       							AS `Τιμή Λιανικής`,
					REPLACE(CONCAT(i13.p03, '%'), '.', ',')		AS `Φ.Π.Α`,
					i24.p02										AS `Μονάδα Μέτρησης`,
					a00.p19 									AS `Προμηθευτής`,
					i10.p02										AS `Τύπος Είδους`,
					i49.p02 									AS `Κατασκευαστής`,
					i21.p00 									AS `Ομάδα`,
					i22.p00 									AS `Υποομάδα`,
					i29.p00 									AS `Οικογένεια`,
					i30.p00 									AS `Υποοικογένεια`,
					IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	AS `Παρακολουθεί Serial Number`,
					IF(IFNULL(i00.p904, '0') = '0', '0', '1')	AS `Παρακολουθεί Παρτίδες`,
					IF(IFNULL(i00.p202, '0') = '0', '1', '0')	AS `Συμμετέχει σε Απογραφή`,

					CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)	AS `Ημ. Καταχώρησης`,
				    i00.remfuser												AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser													AS `Χρήστης Τελευταίας Τροποποίησης`
					
				FROM [PEG_DB].i00
                LEFT JOIN [PEG_DB].a00      ON i00.p602  = a00.nr01                                                                                         /* Προμηθευτές */
                LEFT JOIN [PEG_DB].i13      ON i00.fpa   = i13.nr01                                                                                         /* Ποσοστά ΦΠΑ */
                LEFT JOIN [PEG_DB].i24      ON i00.ths   = i24.p01                                                                                          /* Μονάδες Μέτρησης */
                LEFT JOIN [PEG_DB].i10      ON i00.p62   = i10.p01                                                                                          /* Τύπος Είδους */
                LEFT JOIN [PEG_DB].i49      ON i00.p9907 = i49.p01                                                                                          /* Κατασκευαστές */
                LEFT JOIN [PEG_DB].i21      ON i00.p9901 = i21.nr01                                                                                         /* Ομάδες Ειδών */
                LEFT JOIN [PEG_DB].i22      ON i00.p9902 = i22.nr01                                                                                         /* Υποομάδες Ειδών */
                LEFT JOIN [PEG_DB].i29      ON i00.p910  = i29.nr01                                                                                         /* Οικογένειες Ειδών */
                LEFT JOIN [PEG_DB].i30      ON i00.p911  = i30.nr01                                                                                         /* Υποοικογένειες Ειδών */
                LEFT JOIN [PEG_DB].i01_tot1 ON i00.pno   = i01_tot1.code " & If(Apoth_Xwros = "", "", " AND i01_tot1.xoros = '" & Apoth_Xwros.Replace("\", "\\").Replace("'", "''") & "'") & "    /* Αποθήκη */

				WHERE IFNULL(i00.p203, '0') IN ([%%Energo%%])
                GROUP BY i00.pno				
                ORDER BY `Υπόλοιπο Αποθήκης` DESC"

            ' Radio value "1" becomes '0', '1' (all), "2" becomes '0' (active) and "3" becomes '1'
            ' (inactive). Rows whose p203 is NULL are treated as '0', as the Ενεργό column
            ' shows them through IFNULL.
            Sql_Query = Sql_Query.Replace("[%%Energo%%]", If(RDG_Energa.EditValue.ToString = "1", "'0', '1'", If(RDG_Energa.EditValue.ToString = "2", "'0'", "'1'")))

            ' A DataSet cannot hold two tables with the same name, so the old table is removed
            ' before the new result is added under View_Main.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Sql_Query, "View_Main"))
            ' Binding to the table in TMP_DataSet keeps the flag that Load checks consistent with
            ' what the grid shows.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            ' A failed query leaves the grid with no data source, which makes the next Load run
            ' the query again.
            Grid_List.DataSource = Nothing
            If Me.SplashScreenManager1.IsSplashFormVisible Then Me.SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine &
                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the grid to defaults. It unchecks row filters, deletes the stored layout of each
    ''' view, rebuilds the view (which now finds no saved layout and applies default styling), then
    ''' refreshes, because the rebuild left DataSource as Nothing. The nested refresh closes the
    ''' wait form in its own Finally.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            If Not Me.SplashScreenManager1.IsSplashFormVisible Then Me.SplashScreenManager1.ShowWaitForm()
            Me.SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            ' Delete the custom layout for each view and load the default layout.
            Chk_Show_Row_Filters.Checked = False

            ' Deleting before the rebuild is what makes Load_Grid_Layout return Nothing, so the
            ' default widths and colours are applied.
            For Each vw As BandedGridView In Grid_List.ViewCollection
                Mod_SQL_Functions.Delete_Grid_Layout(Me.Name, vw.Name)
            Next

            '______________ΦΟΡΤΩΣΗ_ΟΨΗΣ_ΠΑΡΑΜΕΤΡΩΝ___ΦΟΡΤΩΣΗ_ΟΨΗΣ_ΠΑΡΑΜΕΤΡΩΝ___ΦΟΡΤΩΣΗ_ΟΨΗΣ_ΠΑΡΑΜΕΤΡΩΝ___ΦΟΡΤΩΣΗ_ΟΨΗΣ_ΠΑΡΑΜΕΤΡΩΝ___ΦΟΡΤΩΣΗ_ΟΨΗΣ_ΠΑΡΑΜΕΤΡΩΝ___
            Fr_Arxikopoihsh_View_Main()
            '______________ΟΨΗ_ΠΑΡΑΜΕΤΡΩΝ TELOS___ΟΨΗ_ΠΑΡΑΜΕΤΡΩΝ TELOS____ΟΨΗ_ΠΑΡΑΜΕΤΡΩΝ TELOS___ΟΨΗ_ΠΑΡΑΜΕΤΡΩΝ TELOS___ΟΨΗ_ΠΑΡΑΜΕΤΡΩΝ TELOS____

            'Ανανέωση λίστας, επειδή και ο ορισμός των Columns ανήκει στην ίδια.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            If Me.SplashScreenManager1.IsSplashFormVisible Then Me.SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.SplashScreenManager1.IsSplashFormVisible Then Me.SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' Shows or hides the find panel along with the Find_Type selector that goes with it.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try

            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                Case False
                    ' The text is cleared before hiding, so a hidden panel does not keep filtering
                    ' rows out of view.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' "1" makes find highlight matches among all rows, and "2" hides rows that do not match. Any
    ''' other value leaves the current behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1" : GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2" : GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Turns the auto filter row on or off. Unchecking also clears column filters, so no hidden
    ''' filter stays in force. FormClosing and BTN_Restore_Layout uncheck it for this reason, before
    ''' layouts are saved or reset.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try

            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                Case False
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()
            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the "Add to Quick Access Toolbar" entry when the customization menu opens on a toolbar
    ''' item. Other entries stay visible.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try

            If (e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.ToolbarItem) Then
                For Each link As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    ' The caption is compared with the active localized string, so the match still
                    ' holds under whichever language BarLocalizer uses.
                    link.Visible = (link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.AddToQuickAccessToolbarMenuItem))
                Next link
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In the customization form, band headers are drawn with their own header colour. This keeps
    ''' the colour cue from Fr_Arxikopoihsh_View_Main there.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            'Αν ανοιχτεί ή εμφανιστεί το CustomizationForm να αποδίδεται το BackColor αντιστοιχισμένα στις επικεφαλίδες ομάδας (band).
            If e.Info.CustomizationForm AndAlso (Not e.Band Is Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Same rule as for bands, applied to column headers listed in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            'Αν ανοιχτεί ή εμφανιστεί το CustomizationForm να αποδίδεται το BackColor αντιστοιχισμένα στις υποπικεφαλίδες (columns).
            If e.Info.CustomizationForm AndAlso (Not e.Column Is Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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


    '____________________________CONTEXT MENU TREE LIST___________________________________________________________________________________________
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        ' The view's name decides which menu changes apply. Only View_Main exists here.
        Dim View = TryCast(sender, GridView)

        Try

            'Μενού δεξί κλίκ πάνω στα ΠΕΔΙΑ-ΕΡΓΑΖΙΑ.
            If e.MenuType = GridMenuType.Row AndAlso Not e.HitInfo.Column Is Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                'Clear and create a new Column Menu
                e.Menu.Items.Clear()
                ' On a data cell only (a column was hit and the row handle is not negative), the
                ' default row menu is replaced by the header toggle and two copy commands. The
                ' toggle starts from Copy_Headers_Enabled, so it shows the last choice.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
                Select Case View.Name.ToString
                    Case "View_Main"

                End Select
            End If

            'Μενού δεξί κλίκ πάνω στις ΣΤΗΛΕΣ.
            If e.MenuType = GridMenuType.Column Then
                Select Case View.Name.ToString
                    Case "View_Main"
                        ' Removes the footer min/max, filter dialog, find panel and clear filter
                        ' items from the column header menu. The remaining default items stay.
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterMinMax)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnFilterDialog)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuRowFindPanel)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuRowClearFilter)
                End Select
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' Colours and titles the column chooser so it stands out from the grid.
        DirectCast(GV_List.CustomizationForm, XtraForm).BackColor = Color.LightYellow
        DirectCast(GV_List.CustomizationForm, XtraForm).Text = "Διαχείριση Στηλών"
    End Sub

    'Modify the footer cell representation
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell

        Try
            ' Only the visible ΜΚ footer is custom drawn. Any other footer cell is left to the
            ' default drawing.
            If Not e.Column.Visible Then Exit Sub
            If Not {"ΜΚ"}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()
            Dim Bounds As Rectangle = e.Bounds
            ' Shrinks the rectangle by one pixel on each side. A 70 by 20 cell leaves a 68 by 18
            ' inner area, so the blue fill below shows as a one-pixel frame.
            Bounds.Inflate(-1, -1)

            ' The fill uses the ΜΚ header colour set in the default layout, or the colour from the
            ' restored layout, so the footer matches its column header.
            Using Ftrfont1 As New Font("Tahoma", 10, FontStyle.Bold), Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(Back_Brush, Bounds)
                e.Appearance.Font = Ftrfont1
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Bounds)
            End Using
            ' Handled stops the grid from drawing its own footer over the custom one.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomRowFilter(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowFilterEventArgs) Handles GV_List.CustomRowFilter
    End Sub

    ''' <summary>
    ''' Supplies the Εικόνα column. Each row's ΜΚ is used as the cache key; an image not yet cached
    ''' is read from the database, and the cached image is returned.
    ''' </summary>
    Private Sub GV_List_CustomUnboundColumnData(ByVal sender As Object, ByVal e As CustomColumnDataEventArgs) Handles GV_List.CustomUnboundColumnData

        'ΕΙΚΟΝΑ ΚΟΥΜΠΙ ΟΠΤΙΚΟΠΟΙΗΣΗ
        If {"Εικόνα"}.Contains(e.Column.FieldName) Then
            If e.IsGetData Then
                Try
                    ' ΜΚ is read from the list source row, so the lookup follows the data row
                    ' whatever the grid's sort or filter.
                    Dim Kwd_Eidoys_String = GV_List.GetListSourceRowCellValue(e.ListSourceRowIndex, "ΜΚ").ToString

                    If Not Dic_Images.ContainsKey(Kwd_Eidoys_String) Then
                        ' Looks up the item's nr01_image in m0_image_apothikhs and passes it to
                        ' Load_Image_From_Gallery. Backslashes and quotes in the key are doubled
                        ' before it is placed in the query text.
                        Dim Img_Stream As MemoryStream = Load_Image_From_Gallery(Mod_SQL_Functions.RETURN_SINGLE_VALUE_LONG("SELECT nr01_image FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = '" & Kwd_Eidoys_String.Replace("\", "\\").Replace("'", "''") & "'"))

                        ' A stream of Nothing adds no entry, so an item without an image is
                        ' queried again each time the grid asks for that cell, and its cell stays
                        ' empty.
                        If Img_Stream IsNot Nothing Then
                            Dic_Images.Add(Kwd_Eidoys_String, Image.FromStream(Img_Stream))
                        End If
                    End If

                    'Επίσης, πρέπει να δίνω τιμή στην μεταβλητή, αρχικοποιώντας το όνομα της εικόνας στο λεξικό. - 20200728
                    If Dic_Images.ContainsKey(Kwd_Eidoys_String) Then e.Value = Dic_Images(Kwd_Eidoys_String)

                Catch ex As Exception : XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GV_List_CustomUnboundColumnData): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps Copy_Headers_Enabled and the grid's header copy option in step with the menu check
    ''' item. The next rebuilt menu then shows the same state.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        'You can see the Copy As a Text action with column headers if the DXMenuCheckItem is checked.

        Dim Check As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If Check.Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[True]
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[False]
        End If
    End Sub

    ''' <summary>
    ''' Sets plain text mode on the focused view, then copies. The mode stays on that view, so later
    ''' copies keep it until the other copy command sets Formatted.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View_Clip = TryCast(Grid_List.FocusedView, GridView)
            View_Clip.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            View_Clip.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain text copy, but in Formatted mode.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View_Clip = TryCast(Grid_List.FocusedView, GridView)
            View_Clip.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View_Clip.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Double-click and Enter both lead to Fr_Return_The_String, so either confirms the focused
    ''' row.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Fr_Return_The_String()
    End Sub

    Private Sub GV_List_KeyDown(sender As Object, e As KeyEventArgs) Handles GV_List.KeyDown
        If e.KeyCode = Keys.Return Then Fr_Return_The_String()
    End Sub

    ''' <summary>
    ''' If Ret_String is empty, it takes the focused row's Κωδικός, for example "A100", and then
    ''' sets DialogResult OK. Setting DialogResult ends a modal showing of the form. If no data row
    ''' is focused, for example on the find panel or an empty list, nothing happens.
    ''' </summary>
    Private Sub Fr_Return_The_String()
        ' A value already in Ret_String is kept and still confirms the dialog, even with no data
        ' row focused.
        If Ret_String = "" AndAlso Not GV_List.IsDataRow(GV_List.FocusedRowHandle) Then Exit Sub
        If Ret_String = "" Then Ret_String = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Κωδικός")).ToString
        ' The caller reads Ret_String only after this result is set.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Unchecks row filters first, so the auto filter row and any column filters are cleared before
    ''' the layout is stored. Then it saves each view's layout by form and view name. Each view has
    ''' its own Try, so one failing save does not stop the others.
    ''' </summary>
    Private Sub Common_Apothikh_Search_List_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Row_Filters.Checked = False

        '__________SAVE_LAYOUT__SAVE_LAYOUT__SAVE_LAYOUT__SAVE_LAYOUT__SAVE_LAYOUT__SAVE_LAYOUT__SAVE_LAYOUT__SAVE_LAYOUT__SAVE_LAYOUT__
        For Each vw As Object In Grid_List.ViewCollection
            Try
                ' The layout is written to memory and passed as a byte array, the same form that
                ' Load_Grid_Layout returns and RestoreLayoutFromStream reads.
                Dim Ms As New MemoryStream()
                TryCast(vw, BandedGridView).SaveLayoutToStream(Ms)
                Mod_SQL_Functions.Save_Grid_Layout(Me.Name, TryCast(vw, BandedGridView).Name, Ms.ToArray)
            Catch ex As Exception
            End Try
        Next

    End Sub

End Class
