' Builds the main list view of the customer grid, a banded view with two bands: customer details,
' and record entry and modification info. Grid behaviour options are set first. The columns are
' then created and attached to their bands, so that any saved layout read through Load_Grid_Layout
' has matching columns and bands to restore into. If no layout is saved, default colours, widths,
' hidden columns and count summaries are applied instead. In both cases every column ends up
' locked against editing. The view GV_List, the grid Grid_List and the form-level Col_Grid_*
' editors are shared with the rest of the form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.OleDb
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.Utils.VisualEffects
Imports DevExpress.Export


Partial Public Class Pelates
    Inherits XtraForm


#Region "Κανόνες Για Όλα Τα Grid Των Forms"


#Region "1. Οι διαφορετικές καρτέλες εμφάνισης πεδίων πίνακα πρέπει να τοποθετούνται σε διαφορετικές περιοχές (bands ). "


    ''' <summary>
    ''' Rebuilds GV_List from scratch and decides between the saved layout and the built-in
    ''' defaults. The column width and alignment lookups further down go by FieldName, so a renamed
    ''' FieldName must be renamed in those lookups too. Otherwise the lookup returns no column, the
    ''' following property access throws, and setup stops at that point.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        ' Any failure below ends setup early and is reported through the message box in the Catch,
        ' leaving the view only partly configured.
        Try
            ' Every dotted member inside this block refers to GV_List, the banded view of
            ' Grid_List.
            With GV_List



                '------------------------------------------------------
                .Name = "View_Main"
                ' Clearing columns and bands first lets this routine run more than once without
                ' leaving duplicate columns or bands behind.
                .Columns.Clear()
                .Bands.Clear()

                'Αυτόματη Αποθήκευση του Grid Layout
                .OptionsLayout.StoreAllOptions = True
                ' These Store flags decide which parts of the view go into a layout stream. They
                ' control what a later RestoreLayoutFromStream can bring back, including
                ' appearance, data settings and format rules.
                .OptionsLayout.Columns.StoreAppearance = True


                'Part Of The Solution: Make it possible, for users, to save and restore GridControl and GridView layouts
                'http://www.devexpress.com/Support/Center/Example/Details/T170070/part-of-the-solution-make-it-possible-for-users-to-save-and-restore-gridco
                .OptionsLayout.StoreVisualOptions = True
                ' StoreAppearance is needed for the band and column header colours set in the
                ' default branch to survive a save and restore cycle.
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                'Χρώμα Επιλεγμένου Κελιού.
                .Appearance.FocusedCell.ForeColor = Color.Blue

                'Χρώμα Επιλεγμένης Γραμμής.
                .Appearance.FocusedRow.ForeColor = Color.Blue


                'Global Ενεργοποίηση/Απενεργοποίηση Επιλογών Grid .
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Users may sort and group, but not filter through the column headers.
                .OptionsCustomization.AllowFilter = False

                ' Grouping works together with ShowGroupPanel below, where users drag column
                ' headers to group by them.
                .OptionsCustomization.AllowGroup = True

                'Show Colum Edit On 1 click
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

                'Απομάκρυνση 1ης Αριστερής Αδειάς Κολώνας.
                .OptionsView.ColumnAutoWidth = False
                ' With ColumnAutoWidth off, the fixed widths set later are kept as given instead
                ' of being stretched to fill the grid. RowAutoHeight lets a row grow taller for
                ' multi-line cell content.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

                ' The footer must be visible for the Count summary on the Κωδικός column to be
                ' displayed.
                .OptionsView.ShowFooter = True 'Show Total Summary.
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded

                'Απενεργοποίηση Merged Cells.
                .OptionsView.AllowCellMerge = False

                'Ενεργοποίηση EvenRow (Ζέβρα)
                .OptionsView.EnableAppearanceEvenRow = True

                'Απενεργοποίηση διαθέσιμων Summary για όλες τις στήλες.
                .OptionsMenu.ShowGroupSummaryEditorItem = False 'Αφαίρεση Group Summary.
                ' With these menu items off, users cannot add or change the footer and group
                ' summaries, so only the summaries defined below appear.
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                'Απομάκρυνση εικόνας Find Button.
                .OptionsFind.ShowFindButton = False

                'Find Gridview Behavior.
                .OptionsFind.AllowFindPanel = False 'Απενεργοποίηση Γρήγορου εντοπισμού κειμένου.
                ' These find settings only matter if the find panel is shown; AllowFindPanel is
                ' False just above.
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
                .OptionsFind.Behavior = FindPanelBehavior.Search

                'Separate Ediring Cell With Etermark On Screen.
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused

                'Grid Editable ή Readonly.
                .OptionsBehavior.Editable = True
                ' Editing is enabled at view level, but the loops at the end of this routine mark
                ' every column non-editable and read-only. The net result is a grid that only
                ' displays values.
                .OptionsBehavior.ReadOnly = False


                'Multi Row Select
                .OptionsSelection.MultiSelect = True
                ' CellSelect mode lets the user select a rectangular block of cells rather than
                ' whole rows. Together with the clipboard options, Ctrl+C copies only the selected
                ' values, without headers.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect


                'Copy Rows To Excel Without Headers
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                ' In Update mode, pasted values go into the existing rows instead of being
                ' appended as new rows.
                .OptionsClipboard.PasteMode = PasteMode.Update

                '------------------------------------------------------

                Dim colCode As New BandedGridColumn With
                     {.FieldName = "Κωδικός",
                      .Tag = "[PEG_DB].a01.nr01",
                      .Visible = True}

                ' ColumnEdit attaches a form-level repository editor, which controls how the cell
                ' is drawn. Here the Ενεργός flag is shown as an image check box.
                Dim colActive As New BandedGridColumn With
                    {.FieldName = "Ενεργός",
                     .Tag = "[PEG_DB].a01.p0400",
                     .Visible = True,
                .ColumnEdit = Col_Grid_Image_Checkbox}

                Dim colEpwnymia As New BandedGridColumn With
                     {.FieldName = "Επωνυμία",
                      .Tag = "[PEG_DB].a01.p19",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_Epwnymia}

                Dim colDiakritiko As New BandedGridColumn With
                     {.FieldName = "Διακριτικό",
                      .Tag = "[PEG_DB].a01.p190",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_Diakritiko}

                Dim colEponymo As New BandedGridColumn With
                     {.FieldName = "Επώνυμο",
                      .Tag = "[PEG_DB].a01.p2",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_Epwnymo}

                Dim colOnoma As New BandedGridColumn With
                     {.FieldName = "Όνομα",
                      .Tag = "[PEG_DB].a01.p3",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_Onoma}


                Dim colEpaggelma As New BandedGridColumn With
                     {.FieldName = "Επάγγελμα",
                      .Tag = "[PEG_DB].a01.p23",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_Epaggelma}

                Dim colAfm As New BandedGridColumn With
                     {.FieldName = "Α.Φ.Μ",
                      .Tag = "[PEG_DB].a01.p20",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_AFM}

                ' Code columns such as this one have no Tag and no editor. Each sits next to its
                ' descriptive lookup column and is hidden in the default layout.
                Dim colKwdDoy As New BandedGridColumn With
                     {.FieldName = "Κωδικός Δ.Ο.Υ",
                      .Visible = True}

                ' Δ.Ο.Υ is shown through a lookup editor, Col_Grid_LUE_DOY, paired with the hidden
                ' code column before it.
                Dim colDoy As New BandedGridColumn With
                     {.FieldName = "Δ.Ο.Υ",
                      .Tag = "[PEG_DB].a01.pc22",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_LUE_DOY}

                Dim colDieuthinsi As New BandedGridColumn With
                     {.FieldName = "Διεύθυνση",
                      .Tag = "[PEG_DB].a01.p4",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_Dieythynsh}

                Dim colTk As New BandedGridColumn With
                     {.FieldName = "Τ.Κ",
                    .Tag = "[PEG_DB].a01.p7",
                    .Visible = True,
                    .ColumnEdit = Col_Grid_Text_TK}

                Dim colPerioxh As New BandedGridColumn With
                     {.FieldName = "Περιοχή",
                      .Tag = "[PEG_DB].a01.p5",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_Perioxh}

                Dim colThl1 As New BandedGridColumn With
                     {.FieldName = "Τηλέφωνο 1",
                      .Tag = "[PEG_DB].a01.p8",
                      .Visible = True,
                     .ColumnEdit = Col_Grid_Text_thl1}

                Dim colThl2 As New BandedGridColumn With
                             {.FieldName = "Τηλέφωνο 2",
                              .Tag = "[PEG_DB].a01.p9",
                              .Visible = True,
                             .ColumnEdit = Col_Grid_Text_thl2}

                Dim colFax As New BandedGridColumn With
                     {.FieldName = "ΦΑΞ",
                      .Tag = "[PEG_DB].a01.p10",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_Fax}

                Dim colEmail As New BandedGridColumn With
                     {.FieldName = "Email",
                      .Tag = "[PEG_DB].a01.p01",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Text_Email}


                Dim colKwdTmhmhtwn As New BandedGridColumn With
                     {.FieldName = "Κωδικός Τιμοκαταλόγου",
                      .Visible = True}

                Dim colTmhmtwn As New BandedGridColumn With
                     {.FieldName = "Τιμοκατάλογος",
                      .Tag = "[PEG_DB].a01.p48",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_LUE_Timokatalogos}

                Dim colkwdTroposEispraksis As New BandedGridColumn With
                     {.FieldName = "Κωδικός Τρόπου Είσπραξης",
                      .Visible = True}

                Dim colTroposEispraksis As New BandedGridColumn With
                     {.FieldName = "Τρόπος Είσπραξης",
                      .Tag = "[PEG_DB].a01.p02",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_LUE_Tropos_Eisprakshs}

                Dim colOrio_Pistwshs As New BandedGridColumn With
                     {.FieldName = "Όριο Πίστωσης",
                      .Tag = "[PEG_DB].a01.p27",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_Spin_Orio_Pistwshs}
                ' The numeric format uses the current culture's separators. For example, 1234.5
                ' appears as 1,234.50 € under an English culture.
                colOrio_Pistwshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                colOrio_Pistwshs.DisplayFormat.FormatString = "#,0.00 €"
                ' The n2 mask limits the editor to two decimal places. The mask is set on the
                ' shared repository item, so it applies to every column that uses
                ' Col_Grid_Spin_Orio_Pistwshs.
                Col_Grid_Spin_Orio_Pistwshs.MaskSettings.MaskExpression = "n2"

                Dim colKwdKath1 As New BandedGridColumn With
                     {.FieldName = "Κωδικός Κατηγορίας 1",
                      .Visible = True}

                Dim colKath1 As New BandedGridColumn With
                     {.FieldName = "Κατηγορία 1",
                      .Tag = "[PEG_DB].a01.p03",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_LUE_Kathgoria1}

                Dim colKwdKath2 As New BandedGridColumn With
                     {.FieldName = "Κωδικός Κατηγορίας 2",
                      .Visible = True}

                Dim colKath2 As New BandedGridColumn With
                     {.FieldName = "Κατηγορία 2",
                      .Tag = "[PEG_DB].a01.p04",
                      .Visible = True,
                      .ColumnEdit = Col_Grid_LUE_Kathgoria2}



            ' The four audit columns that follow have no Tag and no editor, and they go into the
            ' second band.
            Dim colImeromhniaKatax As New BandedGridColumn With
                     {.FieldName = "Ημ. Καταχώρησης",
                      .Visible = True}
            ' Dates use a two-digit day and month, a four-digit year and a 24-hour clock with
            ' seconds.
            colImeromhniaKatax.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            colImeromhniaKatax.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            Dim colXrhsthsKatax As New BandedGridColumn With
             {.FieldName = "Χρήστης Καταχώρησης",
              .Visible = True}

            Dim colImeromhniaTropop As New BandedGridColumn With
             {.FieldName = "Ημ. Τελευταίας Τροποποίησης",
              .Visible = True}
            colImeromhniaTropop.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            colImeromhniaTropop.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            Dim colXrhsthsTropop As New BandedGridColumn With
             {.FieldName = "Χρήστης Τελευταίας Τροποποίησης",
              .Visible = True}


            ' The two bands group the columns visually. The first holds the customer details and
            ' the second holds the entry and modification audit fields.
            Dim BndStoixeia_Pelath As New GridBand
            Dim BndStoixeia_Eggrafis As New GridBand

            BndStoixeia_Pelath.Caption = "Στοιχεία Πελάτη"
            BndStoixeia_Pelath.Name = "Στοιχεία Πελάτη"
            ' VisibleIndex 1 and 2 put the customer band left of the audit band.
            BndStoixeia_Pelath.VisibleIndex = 1

            BndStoixeia_Eggrafis.Caption = "Στοιχεία Εγγραφής Πελάτη"
            BndStoixeia_Eggrafis.Name = "Στοιχεία Εγγραφής Πελάτη"
            BndStoixeia_Eggrafis.VisibleIndex = 2

            ''----------------------------------------------------------------

            BndStoixeia_Pelath.ImageOptions.Image = My.Resources.usergroup_16x16
            ' Band header icons come from the project resources.
            BndStoixeia_Eggrafis.ImageOptions.Image = My.Resources.Record_Info_16x16


                '----------------------------------------------------------------


                'Δημιουργία και σύνδεση Ενεργού View με το Grid.
                Grid_List.ViewCollection.Add(GV_List)


                ' The bands must belong to the view before columns are added to them, so that the
                ' columns end up in GV_List.
                .Bands.AddRange(New GridBand() {BndStoixeia_Pelath, BndStoixeia_Eggrafis})

                ' The order of these Add calls sets the left-to-right order of columns inside the
                ' band. The later .Columns lookups find these columns only through the bands,
                ' because nothing adds them to .Columns directly.
                BndStoixeia_Pelath.Columns.Add(colCode)
                BndStoixeia_Pelath.Columns.Add(colActive)
                BndStoixeia_Pelath.Columns.Add(colEpwnymia)
                BndStoixeia_Pelath.Columns.Add(colDiakritiko)
                BndStoixeia_Pelath.Columns.Add(colEponymo)
                BndStoixeia_Pelath.Columns.Add(colOnoma)

                BndStoixeia_Pelath.Columns.Add(colEpaggelma)
                BndStoixeia_Pelath.Columns.Add(colAfm)
                BndStoixeia_Pelath.Columns.Add(colKwdDoy)
                BndStoixeia_Pelath.Columns.Add(colDoy)
                BndStoixeia_Pelath.Columns.Add(colDieuthinsi)
                BndStoixeia_Pelath.Columns.Add(colTk)

                BndStoixeia_Pelath.Columns.Add(colPerioxh)
                BndStoixeia_Pelath.Columns.Add(colThl1)
                BndStoixeia_Pelath.Columns.Add(colThl2)
                BndStoixeia_Pelath.Columns.Add(colFax)
                BndStoixeia_Pelath.Columns.Add(colEmail)

                BndStoixeia_Pelath.Columns.Add(colKwdTmhmhtwn)
                BndStoixeia_Pelath.Columns.Add(colTmhmtwn)


                BndStoixeia_Pelath.Columns.Add(colkwdTroposEispraksis)
                BndStoixeia_Pelath.Columns.Add(colTroposEispraksis)
                BndStoixeia_Pelath.Columns.Add(colOrio_Pistwshs)

                BndStoixeia_Pelath.Columns.Add(colKwdKath1)
                BndStoixeia_Pelath.Columns.Add(colKath1)
                BndStoixeia_Pelath.Columns.Add(colKwdKath2)
                BndStoixeia_Pelath.Columns.Add(colKath2)

                ' Only the four audit columns go into the second band, which is hidden in the
                ' default layout.
                BndStoixeia_Eggrafis.Columns.Add(colImeromhniaKatax)
                BndStoixeia_Eggrafis.Columns.Add(colXrhsthsKatax)

                BndStoixeia_Eggrafis.Columns.Add(colImeromhniaTropop)
                BndStoixeia_Eggrafis.Columns.Add(colXrhsthsTropop)

                '-----------------------------------Restore Grid Layout------------------------------------------------------------                   


                Dim my_Layout As Byte() = Load_Grid_Layout(Name, .Name)


                ' Load_Grid_Layout is called with the form Name and the view Name "View_Main".
                ' When it returns bytes, the saved layout is restored and none of the default
                ' colours, widths, hidden columns or summaries below are applied.
                If my_Layout IsNot Nothing Then
                    ' The stream is read by RestoreLayoutFromStream of the grid's focused view.
                    ' The layout can only be applied after the columns and bands above exist.
                    Dim ms As New IO.MemoryStream(my_Layout)
                    Grid_List.FocusedView.RestoreLayoutFromStream(ms)

                Else

                    ' These two colours must be set before the loop below, because the loop copies
                    ' each band's header colour onto its column headers.
                    BndStoixeia_Pelath.AppearanceHeader.BackColor = Color.Aquamarine
                    BndStoixeia_Eggrafis.AppearanceHeader.BackColor = Color.SkyBlue


                    '----------------------------------------------------------------
                    For bndIndex = 0 To .Bands.Count - 1
                        ' Band headers are centred and drawn in bold.
                        .Bands(bndIndex).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(bndIndex).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold

                        For colIndex = 0 To .Bands(bndIndex).Columns.Count - 1
                            ' Each column header takes its band's colour. For example, all
                            ' customer columns get Aquamarine and the four audit columns get
                            ' SkyBlue.
                            .Bands(bndIndex).Columns(colIndex).AppearanceHeader.BackColor = .Bands(bndIndex).AppearanceHeader.BackColor
                            .Bands(bndIndex).Columns(colIndex).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next colIndex

                    Next bndIndex

                    ''----------------------------------------------------------------


                    .Columns("Κωδικός").Width = 70
                    ' Widths are in pixels and stay fixed because ColumnAutoWidth is off. The
                    ' string keys must match the FieldName values given above.
                    .Columns("Ενεργός").Width = 60
                    .Columns("Επωνυμία").Width = 230
                    .Columns("Διακριτικό").Width = 150
                    .Columns("Επώνυμο").Width = 140
                    .Columns("Όνομα").Width = 120

                    .Columns("Επάγγελμα").Width = 200
                    .Columns("Α.Φ.Μ").Width = 80
                    .Columns("Κωδικός Δ.Ο.Υ").Width = 60
                    .Columns("Δ.Ο.Υ").Width = 120
                    .Columns("Διεύθυνση").Width = 150
                    .Columns("Τ.Κ").Width = 60

                    .Columns("Περιοχή").Width = 100
                    .Columns("Τηλέφωνο 1").Width = 80
                    .Columns("Τηλέφωνο 2").Width = 80
                    .Columns("ΦΑΞ").Width = 80
                    .Columns("Email").Width = 140
                    .Columns("Κωδικός Τιμοκαταλόγου").Width = 90
                    .Columns("Τιμοκατάλογος").Width = 90

                    .Columns("Κωδικός Τρόπου Είσπραξης").Width = 90
                    .Columns("Τρόπος Είσπραξης").Width = 110
                    .Columns("Όριο Πίστωσης").Width = 80

                    .Columns("Κωδικός Κατηγορίας 1").Width = 90
                    .Columns("Κατηγορία 1").Width = 110
                    .Columns("Κωδικός Κατηγορίας 2").Width = 90
                    .Columns("Κατηγορία 2").Width = 110

                    ' Short code-like values, such as tax number, postcode, phones and the code
                    ' columns, are centred in their cells.
                    .Columns("Α.Φ.Μ").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδικός Δ.Ο.Υ").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Τ.Κ").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Τηλέφωνο 1").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Τηλέφωνο 2").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("ΦΑΞ").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδικός Τιμοκαταλόγου").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδικός Τρόπου Είσπραξης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδικός Κατηγορίας 1").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδικός Κατηγορίας 2").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center


                    ' The audit columns get their own widths and centred date cells, even though
                    ' their band starts hidden.
                    .Columns("Ημ. Καταχώρησης").Width = 120
                    .Columns("Χρήστης Καταχώρησης").Width = 110
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' The code columns stay in the view but are hidden. Users can bring them back
                    ' through column customization, and their visibility is saved with the layout.
                    .Columns("Κωδικός Δ.Ο.Υ").Visible = False
                    .Columns("ΦΑΞ").Visible = False
                    .Columns("Κωδικός Τιμοκαταλόγου").Visible = False
                    .Columns("Κωδικός Τρόπου Είσπραξης").Visible = False
                    .Columns("Κωδικός Κατηγορίας 1").Visible = False
                    .Columns("Κωδικός Κατηγορίας 2").Visible = False


                    ' Hiding the audit band hides all four of its columns at once by default.
                    BndStoixeia_Eggrafis.Visible = False


                    ''----------------------------------------------------------------


                    .Columns("Κωδικός").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδικός", "# {0} # "))
                    ' Clearing group summaries first keeps the two Count items below from being
                    ' added twice.
                    .GroupSummary.Clear()
                    ' This Count item is tied to the Κωδικός column, so it appears in the group
                    ' footer under that column. For a group of 25 rows it reads "# 25 # ".
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδικός", .Columns("Κωδικός"), "# {0} # "))
                    'Επανεμφάνιση Total Summary (Footer) Με το Καθαρό Πλήθος Μόνο.

                    Dim resultGroupSummary = New GridGroupSummaryItem() {New GridGroupSummaryItem With {.FieldName = "Κωδικός", .DisplayFormat = " [Σύνολο Πελατών = {0} ] ", .SummaryType = DevExpress.Data.SummaryItemType.Count}}
                    ' This second Count item has no column link, so it appears in the group row
                    ' text. For 25 rows it reads " [Σύνολο Πελατών = 25 ] ".
                    .GroupSummary.AddRange(resultGroupSummary)

                End If


            'Disable All Columns Όλων των καρτελών.
            For i = 0 To .Columns.Count - 1
                ' This runs after either branch, so every column is non-editable even when a saved
                ' layout says otherwise.
                .Columns(i).OptionsColumn.AllowEdit = False
            Next

            'Readonly All Columns Όλων των καρτελών.
            For i = 0 To .Columns.Count - 1
                ' ReadOnly is set in a second pass over the same columns. Together with AllowEdit
                ' False, it stops both in-place editing and changes through editors.
                .Columns(i).OptionsColumn.ReadOnly = True

            Next


            End With

        Catch ex As Exception

            ' The message shows the exception text, plus the full text of the inner exception when
            ' there is one.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region


#End Region


End Class
