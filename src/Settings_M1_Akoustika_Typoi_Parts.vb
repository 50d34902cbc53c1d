' Shows, for one Type and one Part_Name, the records of m1_akoustika_typoi_parts in a banded
' DevExpress grid, and lets the user add, edit, delete, filter and export them. On load the form
' sets its title and captions, loads the user's saved row filters into a ribbon lookup, builds the
' View_Main grid view (restoring a stored layout when one is returned), then refreshes. Refreshing
' fills the View_Main table of TMP_DataSet from a SQL template kept in Query_GV_List. After an add
' or edit in the separate dialog form, the same template is rerun for that single record and
' merged into View_Main instead of reloading the whole list. Editing and deleting take a record
' lock first and release it afterwards, and the grid layout is saved for each view when the form
' closes.
Imports System.IO
Imports System.Globalization
Imports DevExpress.Export
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports System.Text.RegularExpressions
Imports System.ComponentModel

''' <summary>
''' Form state is shared through fields: the public Type, Part_Name and Nr01_Typou_B2B_Settings
''' shape the query and captions, TMP_DataSet holds every table the grid and the filter lookup bind
''' to, and Query_GV_List keeps the SQL template between the full refresh and the single-record
''' refreshes.
''' </summary>
Public Class Settings_M1_Akoustika_Typoi_Parts

    ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Holds up to three tables, each dropped and re-added by name on every reload: View_Main (the
    ''' grid source), View_Main_Edited_Rows (the one-record result after an add or edit) and Filters
    ''' (the saved-filter lookup).
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Mirrors the grid's clipboard header option, because the context menu is rebuilt on every
    ''' right-click and its check item must start from the current state.
    ''' </summary>
    Dim Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' A single font object shared by both footer draw handlers, so painting does not create a new
    ''' font each time.
    ''' </summary>
    ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)
    ''' <summary>
    ''' Stays empty until the first refresh; the edit and delete routines treat an empty value as
    ''' "no list loaded". When filled it keeps its [%%WHERE%%], [%%HAVING%%], [%%GROUP%%] and
    ''' [%%ORDER%%] placeholders so each caller can substitute its own clauses.
    ''' </summary>
    Dim Query_GV_List As String = ""
    ''' <summary>
    ''' Table name used for the record lock, the unlock and the DELETE, so all three act on the same
    ''' table.
    ''' </summary>
    Dim SQL_Table_Name As String = "m1_akoustika_typoi_parts"

    ''' <summary>
    ''' These three are read during Load (title, band captions, button caption and the SQL WHERE),
    ''' so the caller must assign them before the form is shown; changing them later affects only
    ''' the next refresh and not the captions already built.
    ''' </summary>
    Public Type As String = ""
    Public Part_Name As String = ""
    Public Nr01_Typou_B2B_Settings As String = ""


    ''' <summary>
    ''' Image check editor that maps the stored text values "1", "0" and "Pending" to checked,
    ''' unchecked and grayed. AllowGrayed is what lets the third value be shown. Its images are
    ''' assigned in Fr_Load_Defaults because resources are set at runtime.
    ''' </summary>
    ReadOnly Col_Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {
        .AllowGrayed = True,
        .ValueChecked = "1",
        .ValueUnchecked = "0",
        .ValueGrayed = "Pending",
        .Caption = "",
        .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near,
        .ContentAlignment = DevExpress.Utils.HorzAlignment.Center
        }

    ''' <summary>
    ''' CustomDrawFilterPanel has no Handles clause, so it is attached here right after the designer
    ''' controls exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler GV_List.CustomDrawFilterPanel, AddressOf GV_List_CustomDrawFilterPanel
    End Sub

#Region "Form Functions KeyDown Events"

    'Τρέχει όταν φορτώνει η φόρμα
    Private Sub Settings_M1_Akoustika_Typoi_Parts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each step is wrapped so that an error in any of them ends the load with a message box
        ' instead of an unhandled exception.
        Try

            ' Lets pending paint messages run so the form appears before the database work starts.
            Application.DoEvents()

            'Καθορισμός των επιλογών της φόρμας 
            Fr_Load_Defaults()

            ' Order matters: defaults first (title, check editor), then the filter lookup, then
            ' the view build, and last the refresh. The refresh goes through PerformClick so it
            ' uses the same handler as the ribbon button, including its wait form.
            Fr_Load_Row_Filters()

            'Καθορισμός της αρχικής κατάστασης του View_Main
            Fr_Arxikopoihsh_View_Main()

            'Αυτόματη αναζήτηση - ανανέωση
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Typoi_Parts_Load)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies settings that depend on Type and Part_Name. For example, Type "X" and Part_Name
    ''' "Καλώδια" append "   [X]  /  [Καλώδια]" to the form title and set the button caption to two
    ''' lines, "Κελύφη [X]" and "Συμβατά [Καλώδια]".
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try

            'Απενεργοποίηση των "Προεπιλεγμένων" Επιλογών που π.χ. δν θέλουμε να εμφανίζονται στο περιβάλλον της φόρμας
            RibbonControl1.ShowToolbarCustomizeItem = False


            'Επαναφορά των πεδίων checkbox του repositoryItem σε μορφή εικονιδίου και απαλοιφή του κειμένου αυτών των πεδίων
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16

            ' The style value is applied after the images, and the item is only usable by grid
            ' columns once it is in the grid's repository collection.
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)
            ' Adding the item to Grid_List.RepositoryItems makes the grid own this editor, so
            ' columns of any of its views can reference it.
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)


            'Προσθήκη στον τίτλο της φόρμας του Τύπου και του Part
            Me.Text = Me.Text & "   [" & Type & "]" & "  /  " & "[" & Part_Name & "]"

            '----------------------------------------------------------------------------------------------------------Καθορισμός των επιλογών του layout view_finished---------------------------------------------------------------------------------------------------------------------------------
            Select Case Part_Name
                ' Only these three exact Part_Name strings change the caption; any other value,
                ' including an empty string, leaves the designer caption of BTN_Ekmageia_Parts
                ' unchanged.
                Case "Thin Tubes"
                    BTN_Ekmageia_Parts.Caption = "Εκμαγεία [" & Type & "]" & vbCrLf & "Συμβατά [Thin Tubes]"

                Case "Μεγάφωνα"
                    BTN_Ekmageia_Parts.Caption = "Κελύφη [" & Type & "]" & vbCrLf & "Συμβατά [Μεγάφωνα]"

                Case "Καλώδια"
                    BTN_Ekmageia_Parts.Caption = "Κελύφη [" & Type & "]" & vbCrLf & "Συμβατά [Καλώδια]"

            End Select

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds GV_List from scratch: detach data, clear views, bands and columns, set options,
    ''' create columns and bands, put the view back into the grid, then either restore the stored
    ''' layout or apply coded defaults. It is called on load and again by Restore Layout, so every
    ''' step must be safe to repeat.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try

            'Καθορισμός του New View στο Grid_List
            Grid_List.DataSource = Nothing
            ' The view is removed here and added back further down, before the bands are attached;
            ' clearing the DataSource first keeps the grid from binding old data to a half-built
            ' view.
            Grid_List.ViewCollection.Clear()

            With GV_List
                ' This name is the key for the stored layout (with Me.Name) and is matched in the
                ' popup-menu handler, so renaming it orphans saved layouts and removes the record
                ' menu items.
                .Name = "View_Main"

                ' Clearing columns and bands stops a second run from Restore Layout from adding
                ' duplicates.
                .Columns.Clear()
                .Bands.Clear()

                '-------------------------------------------Καθορισμός της αποθήκευσης του layout -------------------------------------------
                .OptionsLayout.StoreAllOptions = True
                ' Storing appearance, data settings and format rules means a restored layout
                ' brings back colours, widths, sort and summaries by itself, which is why the
                ' default branch below runs only when no layout is returned.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                '------------------------------------------------------------------------------------------------------------------------------

                '--------------------------------------------Αλλαγή Χρώματος γραμμής που επιλέχθηκε---------------------------------------------
                .Appearance.FocusedRow.ForeColor = Color.Blue
                ' Only affects printing and printable exports: detail rows are printed together
                ' with their master rows.
                .OptionsPrint.PrintDetails = True


                '-----------------------------------------Καθορισμός Αν θα επιτρέπονται οι ακόλουθες επιλογές-----------------------------------------
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Column filtering starts off and is switched on only by the row-filter ribbon
                ' checkbox.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True


                '----------------------------------------Αλλαγή συμπεριφοράς cell με μήκος μεγαλύτερο του cell-----------------------------------------
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                ' With auto width off, the fixed widths set below are kept and the grid scrolls
                ' horizontally instead of squeezing columns.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer must be visible for the count summary on the code column to appear.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers, which carry the group count summary, show only for expanded
                ' groups.
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                'ΑΠΟΤΡΕΠΕΙ ΤΗΝ ΕΝΩΣΗ ΚΕΛΙΩΝ ΕΝΕΡΓΟΠΟΙΕΙΤΑΙ ΜΕ ΤΗΝ ΑΠΕΝΕΡΓΟΠΟΙΗΣΗ ΤΩΝ ΟΜΑΔΩΝ
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True


                'Το παρακάτω επιτρέπει στην φόρμα με τα αθροιστικά να εμφανίζει στην παράθυρο "(ST_S)" την ολική τιμή αντί για το όνομα του Column
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                ' The footer context menu is disabled, so users cannot add or change footer
                ' summaries.
                .OptionsMenu.EnableFooterMenu = False 'Το απενεργοποιεί
                .OptionsMenu.ShowConditionalFormattingItem = False


                .OptionsFind.ShowFindButton = False
                ' The built-in find panel is not offered; it appears only when the find checkbox
                ' sets AlwaysVisible.
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                ' The mixed parser determines how the text typed into the find panel is turned
                ' into search conditions.
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed


                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' Cells cannot be edited in place; every change goes through the add or edit
                ' dialog.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = False


                'Επιτρέπει την πολλαπλή επιλογή
                .OptionsSelection.MultiSelect = True
                ' Selection is by cell, so the copy menu items copy exactly the cells the user
                ' marked, which may span several rows and columns.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect


                'Καθορίζει αν το "ctrl + c" θα αντιγράψει με Headers
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

                'Καθορισμός της Mode των Paste 
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
                '---------------------------------------------------------------------------------------------------------------------------------

                '-----------------------------------------------------------------------Grid Columns---------------------------------------------------------------------
                Dim Col_Grid_Nr01 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "Κωδ.",
                    .Visible = True
                    }


                ' Each FieldName must match a column alias produced by Fr_Load_SQL_Query character
                ' for character, or the column stays empty. The short captions rely on the band
                ' caption above to tell the two groups of characteristics apart.
                Dim Col_Akoustiko_STX1 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Ακουστικό] Τεχν. Χαρ. 1",
                    .Caption = "Χαρακτηριστικό 1",
                    .Visible = True
                    }
                Dim Col_Akoustiko_STX1_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Ακουστικό] Τιμές Τεχν. Χαρ. 1",
                    .Caption = "Τιμές Χαρακτηριστικού 1",
                    .Visible = True
                    }

                Dim Col_Akoustiko_STX2 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Ακουστικό] Τεχν. Χαρ. 2",
                    .Caption = "Χαρακτηριστικό 2",
                    .Visible = True
                    }

                Dim Col_Akoustiko_STX2_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Ακουστικό] Τιμές Τεχν. Χαρ. 2",
                    .Caption = "Τιμές Χαρακτηριστικού 2",
                    .Visible = True
                    }

                Dim Col_Akoustiko_STX3 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Ακουστικό] Τεχν. Χαρ. 3",
                    .Caption = "Χαρακτηριστικό 3",
                    .Visible = True
                    }

                Dim Col_Akoustiko_STX3_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Ακουστικό] Τιμές Τεχν. Χαρ. 3",
                    .Caption = "Τιμές Χαρακτηριστικού 3",
                    .Visible = True
                    }

                ' Same captions as band 1 (Χαρακτηριστικό 1, 2): the band caption, which includes
                ' Part_Name, is what distinguishes them on screen.
                Dim Col_Part_Ypoomada As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Part] Υποομάδα Ειδών",
                    .Caption = "Υποομάδα Ειδών",
                    .Visible = True
                    }

                Dim Col_Part_STX1 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Part] Τεχν. Χαρ. 1",
                    .Caption = "Χαρακτηριστικό 1",
                    .Visible = True
                    }
                Dim Col_Part_STX1_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Part] Τιμές Τεχν. Χαρ. 1",
                    .Caption = "Τιμές Χαρακτηριστικού 1",
                    .Visible = True
                    }

                Dim Col_Part_STX2 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Part] Τεχν. Χαρ. 2",
                    .Caption = "Χαρακτηριστικό 2",
                    .Visible = True
                    }

                Dim Col_Part_STX2_Value As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "[Part] Τιμές Τεχν. Χαρ. 2",
                    .Caption = "Τιμές Χαρακτηριστικού 2",
                    .Visible = True
                    }

                ' The query returns the stored discount divided by 100, and the P2 format
                ' multiplies it back for display. For example, a stored 12.5 becomes 0.125 and is
                ' shown as 12.50 with a percent sign, placed according to the current culture.
                Dim Col_ekptwsh_ergasthriou As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "Έκπτωση Εργαστηρίου",
                    .Visible = True
                    }
                Col_ekptwsh_ergasthriou.DisplayFormat.FormatType = FormatType.Numeric
                Col_ekptwsh_ergasthriou.DisplayFormat.FormatString = "P2"


                Dim Col_ekptwsh_stock As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "Έκπτωση Stock",
                    .Visible = True
                    }
                Col_ekptwsh_stock.DisplayFormat.FormatType = FormatType.Numeric
                Col_ekptwsh_stock.DisplayFormat.FormatString = "P2"

                'Στοιχεία Εγγραφής
                Dim Col_Grid_Remfdate As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "Ημ. Καταχώρησης",
                    .Visible = True
                    }
                ' The query builds this value with CAST(... AS DATETIME), so it arrives as a date
                ' and the pattern shows both date and time to the second.
                Col_Grid_Remfdate.DisplayFormat.FormatType = FormatType.DateTime
                Col_Grid_Remfdate.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                Dim Col_Grid_Remfuser As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "Χρήστης Καταχώρησης",
                    .Visible = True
                    }


                Dim Col_Grid_Remdate As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "Ημ. Τροποποίησης",
                    .Visible = True
                    }
                Col_Grid_Remdate.DisplayFormat.FormatType = FormatType.DateTime
                Col_Grid_Remdate.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                Dim Col_Grid_Remuser As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                    .FieldName = "Χρήστης Τροποποίησης",
                    .Visible = True
                    }


                ' Band captions embed Type and Part_Name, so they are fixed when the view is
                ' built; changing Type afterwards needs another rebuild.
                Dim Band1 As New GridBand With {
                    .Caption = "Στοιχεία Ακουστικού" & "  " & "[" & Type & "]",
                    .Name = "Στοιχεία Ακουστικού",
                    .VisibleIndex = 0
                    }

                Dim Band2 As New GridBand With {
                    .Caption = "Στοιχεία Συμβατού Part" & "  " & "[" & Part_Name & "]",
                    .Name = "Στοιχεία Συμβατού Part",
                    .VisibleIndex = 1
                    }

                Dim Band3 As New GridBand With {
                    .Caption = "Ρυθμίσεις Παραγγελιών B2B",
                    .Name = "Ρυθμίσεις Παραγγελιών B2B",
                    .VisibleIndex = 2
                    }

                ' The record-info band starts hidden; users can bring it back from the column
                ' customization form, and a stored layout keeps that choice.
                Dim Band4 As New GridBand With {
                    .Caption = "Στοιχεία Εγγραφής",
                    .Name = "Στοιχεία Εγγραφής",
                    .VisibleIndex = 3,
                    .Visible = False
                    }


                '---------------------------------Καθορισμός των Εικονίδιών στους header των view----------------------------------------
                Band1.ImageOptions.Image = My.Resources.Akoustiko_Icon_16x16
                ' Band icons are coded only here and not in the default branch below, so they are
                ' set on every rebuild.
                Band2.ImageOptions.Image = My.Resources.initialstate_16x16
                Band3.ImageOptions.Image = My.Resources.ide_16x16
                Band4.ImageOptions.Image = My.Resources.Record_Info_16x16
                '----------------------------------------------------------------------------------------------------------------------

                '---------------------------------------------------------------------------------------------------------------------

                '-----------------------------------------------------------------Grid Columns Visibility and Caption Names-----------------------------------------------------------------
                Grid_List.ViewCollection.Add(GV_List)

                ' Bands are attached after the view is back in the grid's collection, and columns
                ' are placed into bands after that; within a band, columns appear in the order
                ' they are added.
                .Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Band1, Band2, Band3, Band4})

                Band1.Columns.Add(Col_Grid_Nr01)
                Band1.Columns.Add(Col_Akoustiko_STX1)
                Band1.Columns.Add(Col_Akoustiko_STX1_Value)
                Band1.Columns.Add(Col_Akoustiko_STX2)
                Band1.Columns.Add(Col_Akoustiko_STX2_Value)
                Band1.Columns.Add(Col_Akoustiko_STX3)
                Band1.Columns.Add(Col_Akoustiko_STX3_Value)

                Band2.Columns.Add(Col_Part_Ypoomada)
                Band2.Columns.Add(Col_Part_STX1)
                Band2.Columns.Add(Col_Part_STX1_Value)
                Band2.Columns.Add(Col_Part_STX2)
                Band2.Columns.Add(Col_Part_STX2_Value)

                Band3.Columns.Add(Col_ekptwsh_ergasthriou)
                Band3.Columns.Add(Col_ekptwsh_stock)

                Band4.Columns.Add(Col_Grid_Remfdate)
                Band4.Columns.Add(Col_Grid_Remfuser)
                Band4.Columns.Add(Col_Grid_Remdate)
                Band4.Columns.Add(Col_Grid_Remuser)
                '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------


                '-------------------------------------------------Καθορισμός Προεπιλεγμένου-/Αποθηκευμένου Layout-------------------------------------------------
                Dim Layout_From_Server = Load_Grid_Layout(Me.Name, .Name)

                ' A non-Nothing byte array is treated as a saved layout and applied over the
                ' columns and bands just created; otherwise the coded colours, alignment, widths
                ' and summaries below are applied.
                If Layout_From_Server IsNot Nothing Then
                    ' The stream is positioned at the start of the stored bytes, so
                    ' RestoreLayoutFromStream reads the whole saved layout.
                    Dim ms = New IO.MemoryStream(Layout_From_Server)
                    .RestoreLayoutFromStream(ms)
                Else
                    ' Band colours are set before the loop below, because the loop copies each
                    ' band's colour to its columns.
                    Band1.AppearanceHeader.BackColor = Color.Aquamarine
                    Band2.AppearanceHeader.BackColor = Color.SkyBlue
                    Band3.AppearanceHeader.BackColor = Color.PaleTurquoise
                    Band4.AppearanceHeader.BackColor = Color.LightBlue

                    '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------

                    'Κεντράρει όλα τα groups και headers του Layout
                    For i = 0 To .Bands.Count - 1 Step 1
                        ' Every column header takes its band's back colour, so each band reads as
                        ' one coloured block; the customization form handlers later reuse these
                        ' colours.
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For ii = 0 To .Bands(i).Columns.Count - 1 Step 1
                            ' Copies the band colour to each column; without it, column headers
                            ' keep the default look under a coloured band.
                            .Bands(i).Columns(ii).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(ii).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next
                    Next

                    '----------------------------------------------Καθορισμός του Μεγέθους στα Columns-------------------------------------------------

                    '---------------------------Grid Band 1---------------------------
                    .Columns("Κωδ.").Width = 60 * MainForm.X_Ratio

                    ' Widths scale with the screen ratio kept on MainForm; for example, a ratio of
                    ' 1.5 turns 110 into 165 and 180 into 270.
                    .Columns("[Ακουστικό] Τεχν. Χαρ. 1").Width = 110 * MainForm.X_Ratio
                    .Columns("[Ακουστικό] Τιμές Τεχν. Χαρ. 1").Width = 180 * MainForm.X_Ratio

                    .Columns("[Ακουστικό] Τεχν. Χαρ. 2").Width = 110 * MainForm.X_Ratio
                    .Columns("[Ακουστικό] Τιμές Τεχν. Χαρ. 2").Width = 180 * MainForm.X_Ratio

                    .Columns("[Ακουστικό] Τεχν. Χαρ. 3").Width = 110 * MainForm.X_Ratio
                    .Columns("[Ακουστικό] Τιμές Τεχν. Χαρ. 3").Width = 180 * MainForm.X_Ratio
                    '-----------------------------------------------------------------

                    '---------------------------Grid Band 2---------------------------
                    .Columns("[Part] Υποομάδα Ειδών").Width = 110 * MainForm.X_Ratio

                    .Columns("[Part] Τεχν. Χαρ. 1").Width = 110 * MainForm.X_Ratio
                    .Columns("[Part] Τιμές Τεχν. Χαρ. 1").Width = 180 * MainForm.X_Ratio

                    .Columns("[Part] Τεχν. Χαρ. 2").Width = 110 * MainForm.X_Ratio
                    .Columns("[Part] Τιμές Τεχν. Χαρ. 2").Width = 180 * MainForm.X_Ratio
                    '-----------------------------------------------------------------

                    '---------------------------Grid Band 3---------------------------
                    .Columns("Έκπτωση Εργαστηρίου").Width = 80 * MainForm.X_Ratio
                    .Columns("Έκπτωση Stock").Width = 80 * MainForm.X_Ratio
                    '-----------------------------------------------------------------

                    '---------------------------Grid Band 4---------------------------
                    .Columns("Ημ. Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio

                    .Columns("Ημ. Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    '-----------------------------------------------------------------

                    '----------------------------Στοίχιση στο Κέντρο στις ημερομηνίες & ώρες-----------------------------------------
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    ' Only the two date columns are centred; other cells keep the default
                    ' alignment.
                    .Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    '------------------------------------------------------------------------------------------------------------------------

                    '-------------------------------------------------Καθορισμός των αθροιστικών στο View_Main-------------------------------------------------
                    .Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))

                    'Καθορισμός των Αθροιστικών στις ομάδες
                    .GroupSummary.Clear()
                    ' Groups get the same count as the footer, formatted "# {0} # ", so a group of
                    ' 37 rows shows "# 37 # ". GroupSummary is cleared first so a rebuild does not
                    ' stack duplicate items.
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))

                End If
            End With

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Grid List"

    ''' <summary>
    ''' Shows the wait form only if one is not already open, so a refresh started from Restore
    ''' Layout reuses that caller's wait form; the Finally block closes it in every case.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try

            ' Calling ShowWaitForm while a wait form is already visible is avoided by this check.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            'Εκτέλεση της Query Function
            Fr_Load_SQL_Query()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closing in Finally means a failed query still removes the wait form after the error
            ' message.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the full query template in Query_GV_List, substitutes the clauses for the full list,
    ''' and rebinds the grid. The first two acoustic columns depend only on Nr01_Typou_B2B_Settings
    ''' and not on the row, so every row shows the same values there. The other characteristic
    ''' columns come from each row's own fields through LEFT JOINs, so a missing match gives NULL
    ''' instead of dropping the row.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        ' The value subqueries expand a comma list into names. A list "3, 7, 12" has each ", "
        ' replaced by a quote-comma-space-quote and is wrapped in quotes, giving '3', '7', '12'; a
        ' row of the value table with code 7 matches LIKE '%'7'%', while code 1 does not match
        ' because '1' with its quotes does not appear. The matching names are joined with ", " by
        ' GROUP_CONCAT.
        Try

            'Query για την λίστα στο View_Main
            Query_GV_List = ("SELECT
                    Parts.nr01                                                                                                                                      AS `Κωδ.`,

                    (SELECT i53.p02
                        FROM [DEM_DB].M1_B2B_Settings
                        LEFT JOIN [PEG_DB].i53 ON M1_B2B_Settings.ID1 = i53.nr01
                        WHERE M1_B2B_Settings.nr01 = '" & EscapeSTR(Nr01_Typou_B2B_Settings) & "')                                                                               AS `[Ακουστικό] Τεχν. Χαρ. 1`,

                    (SELECT GROUP_CONCAT(p02 SEPARATOR ', ')
	                    FROM [PEG_DB].i60
	                    WHERE CONCAT('\'', REPLACE((SELECT ID2
                                                        FROM [DEM_DB].M1_B2B_Settings
                                                        WHERE nr01 = '" & EscapeSTR(Nr01_Typou_B2B_Settings) & "'), ', ', '\', \''), '\'') LIKE CONCAT('%\'', i60.nr01, '\'%'))  AS `[Ακουστικό] Τιμές Τεχν. Χαρ. 1`,

                    AK_STX2.p02                                                                                                                                     AS `[Ακουστικό] Τεχν. Χαρ. 2`,
                    (SELECT GROUP_CONCAT(p02 SEPARATOR ', ')
	                    FROM [PEG_DB].i60
	                    WHERE CONCAT('\'', REPLACE(Parts.Akoustika_STX2_Value, ', ', '\', \''), '\'') LIKE CONCAT('%\'', i60.nr01, '\'%'))                          AS `[Ακουστικό] Τιμές Τεχν. Χαρ. 2`,

                    AK_STX3.p02                                                                                                                                     AS `[Ακουστικό] Τεχν. Χαρ. 3`,
                    (SELECT GROUP_CONCAT(p02 SEPARATOR ', ')
	                    FROM [PEG_DB].i60
	                    WHERE CONCAT('\'', REPLACE(Parts.Akoustika_STX3_Value, ', ', '\', \''), '\'') LIKE CONCAT('%\'', i60.nr01, '\'%'))                          AS `[Ακουστικό] Τιμές Τεχν. Χαρ. 3`,

                    (SELECT p00 FROM [PEG_DB].i22 WHERE nr01 = Part_Ypoomada)                                                                                       AS `[Part] Υποομάδα Ειδών`,

                    PART_STX1.p02                                                                                                                                   AS `[Part] Τεχν. Χαρ. 1`,
                    (SELECT GROUP_CONCAT(p02 SEPARATOR ', ')
	                    FROM [PEG_DB].i60
	                    WHERE CONCAT('\'', REPLACE(Parts.Part_STX1_Value, ', ', '\', \''), '\'') LIKE CONCAT('%\'', i60.nr01, '\'%'))                               AS `[Part] Τιμές Τεχν. Χαρ. 1`,

                    PART_STX2.p02                                                                                                                                   AS `[Part] Τεχν. Χαρ. 2`,
                    (SELECT GROUP_CONCAT(p02 SEPARATOR ', ')
	                    FROM [PEG_DB].i60
	                    WHERE CONCAT('\'', REPLACE(Parts.Part_STX2_Value, ', ', '\', \''), '\'') LIKE CONCAT('%\'', i60.nr01, '\'%'))                               AS `[Part] Τιμές Τεχν. Χαρ. 2`,

                    (Parts.ekptwsh_ergasthriou / 100)                                                                                                               AS `Έκπτωση Εργαστηρίου`,
                    (Parts.ekptwsh_stock / 100)                                                                                                                     AS `Έκπτωση Stock`,

                    CAST(CONCAT(Parts.remfdate, ' ', Parts.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                    Parts.remfuser                                                  AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(Parts.remdate, ' ', Parts.remtime) AS DATETIME)     AS `Ημ. Τροποποίησης`,
                    Parts.remuser                                                   AS `Χρήστης Τροποποίησης`


                FROM [DEM_DB].m1_akoustika_typoi_parts AS `Parts`
                LEFT JOIN peg_erp00.i53 `AK_STX2`   ON Parts.Akoustika_STX2 = AK_STX2.nr01
                LEFT JOIN peg_erp00.i53 `AK_STX3`   ON Parts.Akoustika_STX3 = AK_STX3.nr01
                LEFT JOIN peg_erp00.i53 `PART_STX1`  ON Parts.Part_STX1      = PART_STX1.nr01
                LEFT JOIN peg_erp00.i53 `PART_STX2`  ON Parts.Part_STX2      = PART_STX2.nr01

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]")

            'Εξάλειψη των Παραμέτρων εντός των [%%..%%] του Query
            Dim Query_GV_List_Search As String = Query_GV_List
            ' The WHERE clause keeps only rows of this form's Type and Part_Name, both passed
            ' through EscapeSTR before being placed between quotes.
            Query_GV_List_Search = Query_GV_List_Search.Replace("[%%WHERE%%]", "WHERE parts.type = '" & EscapeSTR(Type) & "' AND parts.Part_Name = '" & EscapeSTR(Part_Name) & "'")
            ' Every placeholder must be replaced, even with an empty string, or the literal marker
            ' would remain in the SQL text.
            Query_GV_List_Search = Query_GV_List_Search.Replace("[%%HAVING%%]", "")
            ' Grouping by the record key gives one row per record; the GROUP_CONCAT subqueries
            ' already return one value each, so the grouping does not merge different records.
            Query_GV_List_Search = Query_GV_List_Search.Replace("[%%GROUP%%]", "GROUP BY parts.nr01")
            ' Rows come back sorted by key, so a newly added record, imported at the end later,
            ' also falls in key order unless the user sorts differently.
            Query_GV_List_Search = Query_GV_List_Search.Replace("[%%ORDER%%]", "ORDER BY Parts.nr01")

            'Peform Search
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            ' The old table is removed by name before the new one is added, because the DataSet
            ' does not allow two tables with the same name. The grid is then rebound to the new
            ' table object.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_GV_List_Search, "View_Main"))

            'Καθορισμός του DataSource του Grid_List
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    '------------------------------------------------------------------ Επαναφορά του προκαθορισμένου Layout του φόρμας----------------------------------------------------------------
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        ' Resets the grid to its coded defaults: it clears find and row filters, deletes the
        ' stored layout of every view for this form, rebuilds View_Main and reloads the data.
        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' Lets the wait form paint before the database deletes run.
            Application.DoEvents()

            '-----------------Αφαίρεση των φίλτρων και εύρεσης που τοποθετήθηκαν απο τον χρήστη----------------
            Chk_Show_Find.Checked = False
            ' Unchecking both boxes fires their CheckedChanged handlers, which clear the find text
            ' and the column filters, so no filter survives the rebuild.
            Chk_Show_Row_Filters.Checked = False


            '--------------------------------------------Διαγραφή του αποθηκευμένου Layout στην Βάση Δεδομένων---------------------------------------
            For Each ColView As BandedGridView In Grid_List.ViewCollection
                ' Deleting first matters: the rebuild loads a stored layout if one is returned and
                ' applies the coded colours, widths and summaries only otherwise.
                Delete_Grid_Layout(Me.Name, ColView.Name)
            Next

            '----------------------Ξανασυν/ση των defaults του View_Main. Εδώ καθορίζονται και τα Layout Defaults------------------------
            Fr_Arxikopoihsh_View_Main()

            'Αυτόματη αναζήτηση - ανανέωση
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the error box so the message is not covered by it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Also runs after success; by then the refresh handler has usually closed the wait
            ' form already, and the visibility check makes a second close harmless.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

#End Region

#Region "Ribbon - Grid Options"

    ''' <summary>
    ''' Checked shows the find panel permanently and the search-mode selector; unchecked hides both
    ''' and empties the find text, so no hidden search keeps filtering or highlighting rows.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try

            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    ' The text is cleared before the panel is hidden; hiding alone could leave the
                    ' last search applied.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Value "1" highlights matches while keeping all rows; "2" hides rows that do not match. Any
    ''' other value leaves the behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    ''' <summary>
    ''' Turning row filters on shows the saved-filter selector, allows column filtering and the
    ''' auto-filter row, and reapplies the filter currently chosen in the lookup. Turning them off
    ''' hides these and clears every column filter.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try

            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always

                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' The lookup stores only the key, so the filter text is read back from the
                        ' Filters table row with that key.
                        Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = DRV.Item("Filter").ToString
                    End If
                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' Clearing the column filters removes the filter from the data even though the
                    ' saved filter stays selected in the lookup.
                    GV_List.ClearColumnsFilter()

            End Select

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Row Filters"

    ''' <summary>
    ''' Reloads the saved filters of the current user for this form into the ribbon lookup. The
    ''' UNION always puts a first row with key '-1' and an empty filter, so choosing it removes any
    ''' filter. Keys, names and filter text come back under the aliases the lookup binds to.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try

            'Βρίσκει τα αποθηκευμένα φίλτρα και τα φορτώνει στο εργαλείο του Ribbon
            Dim Query_Exist As String = ("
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
				  AND Form_Name = '" & Me.Name & "'")

            ' Removing by name before adding keeps a single Filters table in TMP_DataSet across
            ' reloads.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Exist, "Filters"))

            ' The user sees the name while the key is stored as EditValue; later lookups by key
            ' depend on this pairing.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates the columns in query order, code, name, filter, which the
            ' index and column settings below rely on.
            REP_LUE_Row_Filter.PopulateColumns()

            ' Index 1 is the name column, so typing in the lookup searches by filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The filter text is kept in the data but hidden from the drop-down.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Resetting to Nothing raises EditValueChanged if a filter was selected, which clears
            ' the active filter; callers that want a selection set EditValue again after this
            ' reload.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the selected saved filter. Nothing clears the filter, and the '-1' row carries an
    ''' empty string, which also removes any filter.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
                Exit Sub
            End If

            Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            GV_List.ActiveFilterString = DRV.Item("Filter").ToString

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try

            'Elegxos gia na dw an o user exei orisei filtro prin th sosei tou
            If GV_List.ActiveFilterString.ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The editor and arguments drive a DevExpress input box; the first button is the
            ' default for Enter.
            Dim TEB As New TextEdit
            Dim ARGS As New XtraInputBoxArgs With {
                .Caption = "Νέο Φίλτρο",
                .Prompt = "Όνομα Φίλτρου:",
                .Editor = TEB,
                .DefaultButtonIndex = 0
                }

            ' A Nothing result means the box was cancelled, and then nothing is stored.
            Dim Result = XtraInputBox.Show(ARGS)

            If Result IsNot Nothing Then
                ' The name is passed through String_Limit with 50 before it is escaped and
                ' inserted.
                Result = String_Limit(Result.ToString, 50)

                'Εισαγωγή νέων δεδομένων στο πίνακα
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                'Ανανεώνει το repositoriItemLookupEdit
                Fr_Load_Row_Filters()

                ' The new row is found by its name, since no key is taken from the INSERT. Names
                ' are not checked for duplicates, so of the rows with this name the highest key,
                ' the newest, is taken.
                Dim DRV As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                ' After the reload the new filter is selected by its key, converted with CULng,
                ' which raises EditValueChanged and applies its stored text.
                LUE_Row_Filter.EditValue = CULng(DRV.Item("Κωδ."))

                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the saved filter chosen in the lookup after a Yes/No confirmation, then clears the
    ''' column filters and reloads the lookup, which resets the selection to Nothing.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try

            'Αν δεν έχει επιλεγεί ΦΙΛΤΡΟ στο δεξί κουτί, τότε θα επιστρέψει
            If LUE_Row_Filter.EditValue Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Εύρεση Ονόματος Φίλτρου προς διαγραφή
            Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            ' The name is read only for the confirmation text; the DELETE itself uses the key.
            Dim Name_FIL As String = DRV.Item("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Name_FIL & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' Rows are matched by key, so two filters with the same name are never both
                ' removed.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")

                'Αφαιρεί το τρέχον φίλτρο και ανανέωνει τα ΦΙΛΤΡΑ στο Ribbon
                GV_List.ClearColumnsFilter()
                ' The reload rebuilds the lookup from the database, so the deleted entry
                ' disappears and the selection is reset.
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the stored text of the selected filter with the grid's current filter. The '-1'
    ''' row is rejected because it is not a stored filter.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try

            'Αν δεν έχει επιλεγεί ΦΙΛΤΡΟ στο δεξί κουτί, τότε θα επιστρέψει
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is kept as text before the reload, because the reload resets the lookup's
            ' EditValue to Nothing.
            Dim Nr01 As String = LUE_Row_Filter.EditValue.ToString

            '----------------------Αποθήκευση στο δίσκο----------------------
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Nr01 & "'")

            'Ανανεώνει το repositoriItemLookupEdit
            Fr_Load_Row_Filters()

            ' Re-selecting the same key after the reload applies the just-saved filter text again.
            LUE_Row_Filter.EditValue = CULng(Nr01)

            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the selected saved filter through an input box; the '-1' row is rejected and a
    ''' cancelled box changes nothing.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            'Αν δεν έχει επιλεγεί ΦΙΛΤΡΟ στο δεξί κουτί, τότε θα επιστρέψει
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Captured before the reload, which clears EditValue.
            Dim Nr01 As String = LUE_Row_Filter.EditValue.ToString

            Dim TEB As New TextEdit
            Dim ARGS As New XtraInputBoxArgs With {
                .Caption = "Μετονομασία Φίλτρου",
                .Prompt = "Νέο Όνομα Φίλτρου:",
                .Editor = TEB,
                .DefaultButtonIndex = 0
                }

            Dim Result = XtraInputBox.Show(ARGS)

            If Result IsNot Nothing Then
                ' The new name is passed through String_Limit with 50, as when saving.
                Result = String_Limit(Result.ToString, 50)

                '----------------------Αποθήκευση στο δίσκο----------------------
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result.ToString) & "' WHERE nr01 = '" & Nr01 & "'")

                'Ανανεώνει το repositoriItemLookupEdit
                Fr_Load_Row_Filters()

                ' Re-selects the renamed filter so the lookup shows its new name.
                LUE_Row_Filter.EditValue = CULng(Nr01)
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Exports"

    ''' <summary>
    ''' Exports the whole grid control to an xlsx file. When the grid has more than one view, the
    ''' user chooses between a data-aware and a WYSIWYG export. A successful export offers to open
    ''' the file.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try

            '----------------------------------------------------Ui----------------------------------------------------
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            '----------------------------------------------------Export----------------------------------------------------
            Dim MC As New MessageControl

            ' With one view the dialog is skipped and MC keeps its default value "1", so the
            ' export below is data-aware.
            If Grid_List.Views.Count > 1 Then
                Dim UserLook As New UserLookAndFeel(Me)
                UserLook.SetSkinStyle(SkinStyle.Bezier)
                ' Cancelling or closing this dialog ends the export before any file is chosen.
                If XtraDialog.Show(UserLook, MC, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then Exit Sub
            End If

            Dim XSFD As New XtraSaveFileDialog With {
                            .Filter = "Excel Documents (.xlsx)|*.xlsx",
                            .Title = "Αποθήκευση Αρχείου",
                            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If XSFD.ShowDialog = DialogResult.OK Then

                'define export options
                Dim Opt = New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                'define what kind of data will be exported
                If MC.RDG_Value = "1" Then
                    ' ExportSettings.DefaultExportType is a static library setting, so the mode
                    ' chosen here stays in effect for later exports anywhere in the application.
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If

                ' The export is called on Grid_List (the control and all its views) instead of
                ' GV_List, so expanded detail views can be included.
                Grid_List.ExportToXlsx(XSFD.FileName, Opt)

                ' The open prompt appears only if Check_File_Exists returns True; the path is
                ' wrapped in quotes so Process.Start opens it with its associated program even
                ' when it contains spaces.
                If Check_File_Exists(XSFD.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start("""" & XSFD.FileName & """")
                End If

            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf &
                                                                     "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports only GV_List to a single Word file; each row keeps its height, so multi-line cells
    ''' are not cut.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try

            '----------------------------------------------------Ui----------------------------------------------------
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim XSFD As New XtraSaveFileDialog With {
                            .Filter = "Word Documents (.docx)|*.docx",
                            .Title = "Αποθήκευση Αρχείου",
                            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If XSFD.ShowDialog = DialogResult.OK Then

                ' SingleFile mode writes one continuous document; KeepRowHeight keeps the heights
                ' of rows grown by RowAutoHeight.
                Dim DocxOptions = New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(XSFD.FileName, DocxOptions)

                If Check_File_Exists(XSFD.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start("""" & XSFD.FileName & """")
                End If

            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf &
                                                                     "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List to PDF with the library's default options, then offers to open the file if
    ''' it exists.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            '----------------------------------------------------Ui----------------------------------------------------
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim XSFD As New XtraSaveFileDialog With {
                            .Filter = "PDF Documents (.pdf)|*.pdf",
                            .Title = "Αποθήκευση Αρχείου",
                            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If XSFD.ShowDialog = DialogResult.OK Then

                ' Uses the view's print settings, including PrintDetails set when the view was
                ' built.
                GV_List.ExportToPdf(XSFD.FileName)

                If Check_File_Exists(XSFD.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start("""" & XSFD.FileName & """")
                End If

            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf &
                                                                     "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#End Region

#Region "Grid List"

    '------------------------------------------------------------------Μόνο η επιλογή (Added in V2.2.9)---------------------------------------------------------------------------
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        ' For one hit-test case, every link of the ribbon customization menu stays visible except
        ' the one whose caption equals a specific localized bar string; comparing through the
        ' active localizer keeps the match working in any UI language. Any exception is ignored so
        ' the menu still opens.
        Try

            'Απενεργοποιεί την προεπιλεγμένη επιλογή για εμφάνιση του Text δίπλα (δν εμφανίζεται όταν έχουμε Manager Style)
            If e.HitInfo.HitTest = CType(10, DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest) Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    'Aν ισχύει τότε ενεργοποίηση - Αλλιώς απενεργοποίηση
                    link.Visible = (link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(CType(24, DevExpress.XtraBars.Localization.BarString)))
                Next link
            End If

        Catch ex As Exception
        End Try
    End Sub

    '-----------------------------------------------------Change Band Text Color Like the Actual Column Visible----------------------------------------------
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            ' Applies only inside the customization form that lists hidden bands, giving each band
            ' the back colour it has in the grid; bands without a colour are drawn normally.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch
        End Try
    End Sub

    '-----------------------------------------------------Change Column Text Color Like the Actual Column Visible----------------------------------------------
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            ' Same as for bands: hidden columns listed in the customization form keep their header
            ' colour, so the user can tell which band they belong to.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Attached in the constructor instead of through Handles.
    ''' </summary>
    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs)
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    '-------------------------------------------- Εμφανίζει το αναδυόμενο μενού με δυνατότητα επιλογής Row ή Cell Mode (Added in V2.2.9)----------------------------
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        ' The handler works with the view that raised the event, so the name check below decides
        ' which items are added.
        Dim view As GridView = TryCast(sender, GridView)

        Try
            'Εδώ το μενού θα εμφανιστεί στην περιοχή ΚΕΛΙΩΝ
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                'Διαγραφή ΟΛΩΝ των Μενού Εντολών
                e.Menu.Items.Clear()

                '----------------------------------------------------Προσθήκη νέων----------------------------------------------------
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf OnHeaders_Enabled_ItemCheck)))
                ' Both copy items copy the focused view's selection; they differ only in the
                ' clipboard mode set before copying.
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", New EventHandler(AddressOf OnCopy_PainText_ItemClick), My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", New EventHandler(AddressOf OnCopy_Formated_ItemClick), My.Resources.copy_16x16))


                '-----------------Τα επόμενα Add_Items θα εμφανιστούν μόνο για συγκεκριμένο Grid View-----------------
                Select Case view.Name.ToString
                    ' The record items are offered only in View_Main, and each item calls the same
                    ' routine as the matching ribbon button.
                    Case "View_Main"
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Συμβατών Parts", New EventHandler(AddressOf On_add_GV_List), My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Συμβατών Parts", New EventHandler(AddressOf On_Edit_GV_List), My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Συμβατών Parts", New EventHandler(AddressOf On_Remove_GV_List), My.Resources.remove_16x16))

                End Select
            End If

            'Εδώ το μενού θα εμφανιστεί στην περιοχή ΕΠΙΚΕΦΑΛΙΔΩΝ
            If e.MenuType = GridMenuType.Column Then

                '-----------------Διαγράφει το Column Option που δίνει την δυνατότητα να εμφανίσουμε την φόρμα των Options, των φίλτρων και των αθροιστικών ----------------
                Select Case view.Name.ToString()
                    Case "View_Main"
                        ' Two items of the default column-header menu are removed by their string
                        ' identifiers; the rest of that menu is kept.
                        e.Menu.Remove(CType(96, GridStringId))
                        e.Menu.Remove(CType(95, GridStringId))

                End Select

            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Only the look and title of the column chooser change; its contents stay the library's own.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"

    End Sub

    'Diamorfwsh tou Bottom Row
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        ' Custom-paints the total-footer cell of the code column only: the default drawing runs,
        ' then a 1-pixel blue frame with the header colour inside and the count text in the bold
        ' footer font is drawn over it. Hidden columns and all other columns keep the default
        ' look.
        Try

            If Not e.Column.Visible Then Exit Sub

            ' Only the code column carries a summary, so only its footer cell is repainted.
            If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()

            Dim bounds = e.Bounds
            ' Shrinking by one pixel on each side leaves the frame; an 80×20 cell at (0,0) gets an
            ' inner area of 78×18 at (1,1).
            bounds.Inflate(-1, -1)

            'Περγράγωμα
            Dim Cell_Font As Font = Footer_Font
            ' The whole cell is filled blue first, and the inner fill leaves only its 1-pixel edge
            ' visible.
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            ' The inner fill uses the column's header colour, which the default layout copies from
            ' its band.
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), bounds)

            'Γέμισμα cell with Text
            e.Appearance.Font = Cell_Font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, bounds)
            ' Handled stops the grid from drawing the cell again over this painting.
            e.Handled = True

        Catch
        End Try
    End Sub

    'Diamorfwsh tou Bottom Row2
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        ' Same drawing as the total footer but for group footers, with a red frame so group counts
        ' look different from the grand total.
        Try

            If Not e.Column.Visible Then Exit Sub

            If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()

            Dim bounds = e.Bounds
            bounds.Inflate(-1, -1)

            'Περγράγωμα
            Dim Cell_Font As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), bounds)

            'Γέμισμα cell with Text
            e.Appearance.Font = Cell_Font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, bounds)
            e.Handled = True

        Catch
        End Try
    End Sub

    'Αφαίρεση στοιχείων από το column Color Preview σε όλο το grid_list
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        ' Blanks the text of a column named Χρώμα when its value is not Nothing, so only its cell
        ' colour is seen; no other column is affected.
        Try

            If Not {"Χρώμα"}.Contains(e.Column.FieldName) Then Exit Sub

            'Αφαίρεση κειμένου από το Column Color Preview
            If e.Value Is Nothing Then Exit Sub
            e.DisplayText = ""

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on a row or cell opens the edit dialog for the focused record; clicks on
    ''' headers, footers or empty space do nothing.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim ea = TryCast(e, DXMouseEventArgs)
            ' Hit info is computed from the click position in the view that raised the event.
            Dim info As GridHitInfo = (TryCast(sender, GridView)).CalcHitInfo(ea.Location)

            If info.InRow OrElse info.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If

        Catch
        End Try
    End Sub

#Region "Classic Menu Options"

    '-----------------------------------------------------------------------Popup Menus - Options----------------------------------------------------------------------------
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        ' Reads the new check state from the menu item; both branches store it so the next context
        ' menu shows the same state.
        Dim check As Boolean = (TryCast(sender, DXMenuCheckItem)).Checked

        If check Then
            Copy_Headers_Enabled = check
            'Emfanisi Header sto excel
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = check
            'Apokripsi Header sto excel
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused view's selection as plain text, with or without headers depending on the
    ''' header check item.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try

            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' The clipboard mode is set on each copy, because the two copy items share one view
            ' and each leaves its own mode behind.
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText

            View.CopyToClipboard()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain copy, but formatted mode keeps the grid formatting such as the percent and
    ''' date formats.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try

            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted

            View.CopyToClipboard()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Ribbon - Bar_Buttons"
    ''' <summary>
    ''' The context-menu handlers below simply forward to the same routines as the ribbon buttons,
    ''' so both paths behave the same.
    ''' </summary>
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Opens the dialog in add mode. On OK with a positive new key, it loads only that record with
    ''' the stored template, appends it to View_Main, and selects and focuses it. The dialog's
    ''' default instance is disposed afterwards whatever the outcome.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try

            ' The dialog reads Do_Edit to know whether it is adding or editing, so it is reset
            ' here in case an earlier edit left it True.
            Settings_M1_Akoustika_Typoi_Parts_Add_Edit.Do_Edit = False
            If Settings_M1_Akoustika_Typoi_Parts_Add_Edit.ShowDialog = DialogResult.OK Then
                ' A key of 0 or less is treated as "nothing inserted", and the list is left
                ' unchanged.
                If Settings_M1_Akoustika_Typoi_Parts_Add_Edit.Last_Inserted_ID > 0 Then

                    '----------------------------------Ανανέωση View_Main--------------------------------
                    Dim Last_Inserted_ID As Integer = Settings_M1_Akoustika_Typoi_Parts_Add_Edit.Last_Inserted_ID
                    Dim Row_To_Select_After_Refresh As Integer = -1

                    ' Refreshes only the new record into View_Main_Edited_Rows instead of
                    ' reloading the whole list.
                    Fr_Search_After_Add_Edit_GV_List(Last_Inserted_ID)

                    '--------------------------------Προσθήκη νέας εγγραφής στο GV_List-----------------------------
                    'Add_New_Row
                    For Each Ek_DR As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' ImportRow copies each row with its values into View_Main; since the grid
                        ' is bound to that table, the new row appears at once.
                        TMP_DataSet.Tables("View_Main").ImportRow(Ek_DR)
                    Next

                    ' The new row is found by the display text of its code, for example 57 matched
                    ' as "57"; a negative result means it is not visible, for example because of
                    ' an active filter, and nothing is selected.
                    Row_To_Select_After_Refresh = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Last_Inserted_ID.ToString)
                    If Row_To_Select_After_Refresh >= 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(Row_To_Select_After_Refresh)
                        GV_List.FocusedRowHandle = Row_To_Select_After_Refresh
                    End If

                End If
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbCrLf &
                                                     "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Disposing the default instance means the next add or edit gets a fresh form with no
            ' leftover values.
            Settings_M1_Akoustika_Typoi_Parts_Add_Edit.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the stored template narrowed to one record key and puts the result in
    ''' View_Main_Edited_Rows. It depends on Query_GV_List having been filled by a full refresh.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ByVal ID As Integer)

        'Σύνταξη Query για τα δεδομένα που επανήλθαν μετά την μεταβολή
        Dim Query_GV_List_Edit As String = Query_GV_List

        'Update the Parameters
        Query_GV_List_Edit = Query_GV_List_Edit.Replace("[%%WHERE%%]", "WHERE parts.nr01 = " & ID)
        ' The ID is an Integer and is placed in the WHERE clause unquoted, for example "WHERE
        ' parts.nr01 = 57".
        Query_GV_List_Edit = Query_GV_List_Edit.Replace("[%%HAVING%%]", "")
        Query_GV_List_Edit = Query_GV_List_Edit.Replace("[%%GROUP%%]", "GROUP BY parts.nr01")
        Query_GV_List_Edit = Query_GV_List_Edit.Replace("[%%ORDER%%]", "ORDER BY parts.nr01")

        'Πραγματοποίηση της Αναζήτησης με αποτέλεσμα το View_Main_Edited_Rows
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        ' Replaces any earlier single-record result, so callers always read just the latest
        ' record.
        TMP_DataSet.Tables.Add(RETURN_TABLE(Query_GV_List_Edit, "View_Main_Edited_Rows"))
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub


    ''' <summary>
    ''' Opens the dialog in edit mode for the focused record, after checking that a list is loaded
    ''' and a row with a code is focused, and after taking a record lock. On OK the matching row of
    ''' View_Main is overwritten with freshly queried values.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        ' Starts at -1 so the Finally block has a value to pass to the unlock call even when no
        ' record was read.
        Dim ID As Integer = -1
        Try

            '----------------------------------------------------Error Message----------------------------------------------------
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If


            Dim Focusrow As Integer = GV_List.FocusedRowHandle
            ' The code column holds the record key used for the lock, the dialog and the refresh.
            ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            '----------------------------------------------------Locked Record----------------------------------------------------
            If Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then Exit Sub


            '----------------------------------------------------Ui----------------------------------------------------
            Settings_M1_Akoustika_Typoi_Parts_Add_Edit.Do_Edit = True
            ' The dialog reads this key to load the record being edited.
            Settings_M1_Akoustika_Typoi_Parts_Add_Edit.Do_Edit_ID = ID

            ' Any result other than OK skips the refresh, leaving the row as it was.
            If Settings_M1_Akoustika_Typoi_Parts_Add_Edit.ShowDialog = DialogResult.OK Then

                '----------------------------------Ανανέωση View_Main--------------------------------
                Fr_Search_After_Add_Edit_GV_List(ID)

                '-----------------------------Ενημέρωση εγγραφής στο GV_List-------------------------
                For Each EkDR As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' Select returns an array of the matching rows, for example every row with
                    ' code 57, so rows are updated by position without searching the table twice.
                    For Each Existing_DR In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                        Dim index = TMP_DataSet.Tables("View_Main").Rows.IndexOf(Existing_DR)
                        If index >= 0 Then
                            ' Replacing ItemArray updates all columns at once, which relies on the
                            ' single-record query returning its columns in the same order as the
                            ' full list.
                            TMP_DataSet.Tables("View_Main").Rows(index).ItemArray = EkDR.ItemArray
                        End If
                    Next Existing_DR
                Next EkDR

            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally runs on every exit, including the early Exit Sub paths, so the unlock and
            ' the dialog disposal always happen once the routine has started.
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
            Settings_M1_Akoustika_Typoi_Parts_Add_Edit.Dispose()
        End Try
    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Deletes the focused record after a lock and two confirmations, then removes it from
    ''' View_Main without reloading. The lock is released after any answer and also on an error.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        Dim ID As Integer = -1
        Try

            '----------------------------------------------------Error Message----------------------------------------------------
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Focusrow As Integer = GV_List.FocusedRowHandle
            ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            '----------------------------------------------------Locked Record----------------------------------------------------
            If Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then
                Exit Sub
            End If

            '----------------------------------------------------Ui----------------------------------------------------
            If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία συμβατών Parts [Κωδ. " & ID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The second Yes is needed before anything is deleted; No at either prompt only
                ' releases the lock.
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    '---------------------------------------------Διαγραφή Εγγραφής----------------------------------------------
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & ID & "'")

                    '-------------Αφαίρεση της εγγραφής από τον πίνακα View_Main-------------
                    For Each GVDR In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                        ' Select returns an array, so rows can be removed from the table inside
                        ' this loop without changing the collection being looped over.
                        TMP_DataSet.Tables("View_Main").Rows.Remove(GVDR)
                    Next

                    DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ' Every answer releases the lock taken above.
            Unlock_Record_After_Edit(SQL_Table_Name, ID)

        Catch ex As Exception
            ' Releases the lock on failure too; if the error came before the ID was read, the call
            ' gets -1.
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & ID & vbCrLf &
                                                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Form Radio Group Grid View Settings"

    ''' <summary>
    ''' Content of the export dialog: a question, a two-option radio group ("1" for the main list
    ''' only, "2" for the main and detail lists) and notes, laid out vertically. The export handler
    ''' reads the chosen option through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        ReadOnly Question_Label1 As New LabelControl
        ReadOnly Question_Label2 As New LabelControl
        ReadOnly Question_Label3 As New LabelControl
        ReadOnly Question_Label4 As New LabelControl
        ReadOnly RDG_Type As New RadioGroup


        ''' <summary>
        ''' Read-only fields can be reassigned here because this is the constructor; the new
        ''' instances replace the ones created by the field initializers.
        ''' </summary>
        Public Sub New()
            Dim LC As New LayoutControl With {
                .Dock = DockStyle.Fill
                }

            Question_Label1 = New LabelControl With {
            .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf,
                                .AutoSizeMode = LabelAutoSizeMode.Vertical
                                }

            ' The empty labels act as spacers between the question, the radio group and the notes.
            Question_Label2 = New LabelControl With {
            .Text = ""
            }

            ' "1" is preselected, so pressing OK without a choice exports the main list only.
            RDG_Type = New RadioGroup With {
            .EditValue = "1"
            }

            Question_Label3 = New LabelControl With {
            .Text = ""
            }

            Question_Label4 = New LabelControl With {
            .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf &
                    "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf,
                                .AutoSizeMode = LabelAutoSizeMode.Vertical,
                                .ForeColor = Color.Blue
                                }

            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {
                            New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"},
                            New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
                            })
            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1


            ' Items are added in display order; the empty or blank captions keep the layout text
            ' area out of sight.
            LC.AddItem(String.Empty, Question_Label1)
            LC.AddItem(String.Empty, Question_Label2)
            LC.AddItem(" ", RDG_Type)
            LC.AddItem(String.Empty, Question_Label3)
            LC.AddItem("  ", Question_Label4)

            Me.Controls.Add(LC)
            ' The size scales with the screen ratios kept on MainForm, for example 500 wide
            ' becoming 625 at a ratio of 1.25.
            Me.Height = (150 * MainForm.Y_Ratio)
            Me.Width = (500 * MainForm.X_Ratio)

        End Sub

        ''' <summary>
        ''' Returns the value of the selected radio item as text, "1" or "2".
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class

#End Region

#End Region

#Region "Form Closing"

    ''' <summary>
    ''' Unchecking both boxes first clears the find text and column filters through their handlers,
    ''' so the saved layout does not keep a temporary filter. Then every view's layout is saved
    ''' under this form's name and the view's name.
    ''' </summary>
    Private Sub Settings_M1_Akoustika_Typoi_Parts_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'Εξαφάνιση όλων των ενεργοποιημένων φίλτρων
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        'Αποθήκευση του Layout
        For Each ColView In Grid_List.ViewCollection
            ' Each view is saved in its own Try, so a failure on one view does not stop the others
            ' from being saved.
            Try
                Dim ms As New IO.MemoryStream()
                ' The layout is written to memory and its bytes are passed on with ToArray; this
                ' is the same byte form that Fr_Arxikopoihsh_View_Main restores from.
                TryCast(ColView, BandedGridView).SaveLayoutToStream(ms)
                Save_Grid_Layout(Me.Name, TryCast(ColView, BandedGridView).Name, ms.ToArray())
            Catch ex As Exception
            End Try
        Next

        ' The form is disposed as soon as the layouts are saved.
        Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Opens the related form modally; its button caption was set in Fr_Load_Defaults according to
    ''' Part_Name.
    ''' </summary>
    Private Sub BTN_Ekmageia_Parts_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Ekmageia_Parts.ItemClick
        Settings_M1_Ekmageia_Parts_Edit.ShowDialog()
    End Sub
End Class
