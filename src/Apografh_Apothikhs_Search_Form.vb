' Looks up items for an inventory count list and hands the chosen item, and for items that track
' serial numbers the chosen serial, back through public fields. The caller sets Input_String,
' Apografh_ID and Mh_Apografomena, calls Fr_Call_Me_Before_Load, shows the form, and reads
' Return_PNO, Return_MK and Return_SN once it has closed. Fr_Call_Me_Before_Load prepares the
' checkbox editor and the banded view, then runs one of two queries into the "List" table of
' TMP_DataSet and binds that table to Grid_List. A double click, Enter or the row menu's select
' item all lead to Fr_Egine_Epilogh. It either fills the return fields and closes, or reloads the
' same grid with that item's serial numbers through Fr_Show_Serials. The view layout is read back
' by form name and view name when the grid is built, and written again when the form closes.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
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
Imports MySql.Data.MySqlClient

Public Class Apografh_Apothikhs_Search_Form
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Holds a single table named "List" that each query replaces; the grid is always bound to the
    ''' current "List" table.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' The row menu is rebuilt every time it opens and takes its initial check state from this
    ''' field, so the header-copy choice carries over from one opening to the next.
    ''' </summary>
    Private Copy_Headers_Enabled As Boolean = False

    ''' <summary>
    ''' Search text. It is escaped and inserted into every LIKE pattern, and it is also set as the
    ''' grid's find text after loading.
    ''' </summary>
    Public Input_String As String
    ''' <summary>
    ''' Count list whose physical quantities are summed per item. It is escaped before use, and
    ''' Nothing becomes an empty literal, so list_id = '' is matched.
    ''' </summary>
    Public Apografh_ID As String
    ''' <summary>
    ''' The calling count form's choice to list also items that take no part in stock-taking.
    ''' </summary>
    Public Mh_Apografomena As Boolean
    ''' <summary>
    ''' These stay "" unless exactly one row is picked. They are read by the caller after the form
    ''' closes, and Return_SN is "" for rows that carry no serial number.
    ''' </summary>
    Public Return_PNO As String = ""
    Public Return_MK As String = ""
    Public Return_SN As String = ""

    ''' <summary>
    ''' Maps the flag column's text to check states: "1" is checked, "0" is unchecked and "Pending"
    ''' is grayed. The queries only ever produce '0' or '1' for that column. The images and the
    ''' toggle style are set later, in Fr_Load_Defaults.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit() With {.AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}

    Private Sub Apografh_Apothikhs_Search_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Returns "" for Nothing, so a missing value turns into an empty quoted literal. Any other
    ''' value goes through MySqlHelper.EscapeString, which escapes quote and backslash characters so
    ''' they stay inside the surrounding '...' literal.
    ''' </summary>
    Private Shared Function Fr_Sql_Escape(Value As String) As String
        If Value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(Value)
    End Function

    ''' <summary>
    ''' Entry point. Set Input_String, Apografh_ID and Mh_Apografomena first, then call this before showing the form.
    ''' The Load handler is empty, so without this call the grid stays empty.
    ''' </summary>
    Public Sub Fr_Call_Me_Before_Load()
        ' A failure anywhere below only shows a message. Because Fr_Arxikopoihsh_View_Main has
        ' already set the data source to Nothing, the grid is then left empty.
        Try
            ' Processes pending window messages before the blocking query runs.
            Application.DoEvents()

            ' The editor must be registered first, because the view set-up that follows assigns it
            ' to the serial-flag column.
            Call Fr_Load_Defaults()
            Call Fr_Arxikopoihsh_View_Main()

            ' The default query is a UNION of two parts. The first part lists the items whose
            ' code, descriptions, supplier, type, manufacturer, group or family text contains the
            ' search text. Its Serial Number column shows '[Με Επιλογή]' when the item has any i31
            ' rows and '' otherwise. The second part adds one row for each serial-tracked item
            ' whose i31.p02 contains the search text, with that serial in the column. UNION drops
            ' rows that are exactly identical. The quantity column is the SUM of pos_fysikh for
            ' the item in this list, and IFNULL turns 0 matched rows into 0.
            Dim SqlString As String = "SET SESSION group_concat_max_len = 1000000;
                SELECT
                    i00.nr01                                            AS `ΜΚ Είδους`,
                    i00.pno                                             AS `Κωδικός Είδους`,
					i00.p9001															    AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,

                    IFNULL(
                        (SELECT sum(pos_fysikh) FROM [DEM_DB].m0_apografh_eidh
                        WHERE list_id   = '[%%Apografh_ID%%]'
                          AND mk_eidous = i00.nr01)
                    , 0)                                                AS `Ποσότητα (Φυσικής Απογραφής)`,

					i00.name													AS `Περιγραφή`,
					i00.p9000															        AS `Δεύτερη Περιγραφή`,
					i00.p01																    AS `Barcode`,
                    IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	        AS `Παρακολουθεί Serial Number`,

                    (SELECT
                        IF(COUNT(nr01) >0, '[Με Επιλογή]', '')
                    FROM [PEG_DB].i31 WHERE i31.p01 = i00.pno)          AS `Serial Number`,

					CONCAT('[', i00.p602, '] ', a00.p19)				AS `Προμηθευτής`,
					CONCAT('[', i00.ths, '] ', i24.p02)					AS `Μονάδα Μέτρησης`,
					CONCAT('[', i00.p62, '] ', i10.p02)				    AS `Τύπος Είδους`,
 					CONCAT('[', i00.p9907, '] ', i49.p02)               AS `Κατασκευαστής`,
					CONCAT('[', i00.p9901, '] ', i21.p00)					AS `Ομάδα`,
					CONCAT('[', i00.p9902, '] ', i22.p00)					AS `Υποομάδα`,
					CONCAT('[', i00.p910, '] ', i29.p00)					AS `Οικογένεια`,
					CONCAT('[', i00.p911, '] ', i30.p00)					AS `Υποοικογένεια`,
					ROUND(i00.timh1, 2)											            AS `Τιμή Κόστους`,
					ROUND(i00.p610, 2)											            AS `Τιμή Αγοράς`
 
                FROM [PEG_DB].i00
                LEFT JOIN [PEG_DB].a00 ON i00.p602  = a00.nr01                                  /* Προμηθευτές */
                LEFT JOIN [PEG_DB].i24 ON i00.ths   = i24.p01                                   /* Μονάδες Μέτρησης */
                LEFT JOIN [PEG_DB].i10 ON i00.p62   = i10.p01                                   /* Τύποι Ειδών */
                LEFT JOIN [PEG_DB].i49 ON i00.p9907 = i49.p01                                   /* Κατασκευαστές */
                LEFT JOIN [PEG_DB].i21 ON i00.p9901 = i21.nr01                                  /* Ομάδες */
                LEFT JOIN [PEG_DB].i22 ON i00.p9902 = i22.nr01                                  /* Υποομάδες */
                LEFT JOIN [PEG_DB].i29 ON i00.p910  = i29.nr01                                  /* Οικογένειες */
                LEFT JOIN [PEG_DB].i30 ON i00.p911  = i30.nr01                                  /* Υποοικογένειες */

                WHERE i00.p203 = '0'                            /* Μόνο Ενεργά Είδη */
                  AND i00.p202 IN [%%Symmetexei_Se_Apografh%%]  /* Μόνο αυτά που συμμετέχουν σε απογραφή ή σε όλα */
                  
                  AND (    i00.p9001 LIKE '%[%%Input_String%%]%'        /* Αντιστοιχία (Κωδ. Εργοστασίου) */
                        OR i00.name  LIKE '%[%%Input_String%%]%'        /* Περιγραφή */
                        OR i00.p9000 LIKE '%[%%Input_String%%]%'        /* Δεύτερη Περιγραφή */
                        OR a00.p19   LIKE '%[%%Input_String%%]%'        /* Προμηθευτής */
                        OR i10.p02   LIKE '%[%%Input_String%%]%'        /* Τύπος Είδους */
                        OR i49.p02   LIKE '%[%%Input_String%%]%'        /* Κατασκευαστής */
                        OR i21.p00   LIKE '%[%%Input_String%%]%'        /* Ομάδα */
                        OR i22.p00   LIKE '%[%%Input_String%%]%'        /* Υποομάδα */
                        OR i29.p00   LIKE '%[%%Input_String%%]%'        /* Οικογένεια */
                        OR i30.p00   LIKE '%[%%Input_String%%]%'        /* Υποοικογένεια */
                      )

                UNION SELECT
                    i00.nr01                                    AS `ΜΚ Είδους`,
                    i00.pno                                     AS `Κωδικός Είδους`,
					i00.p9001															        AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,

                    IFNULL(
                        (SELECT sum(pos_fysikh) FROM [DEM_DB].m0_apografh_eidh
                        WHERE list_id   = '[%%Apografh_ID%%]'
                          AND mk_eidous = i00.nr01)
                    , 0)                                         AS `Ποσότητα (Φυσικής Απογραφής)`,

					i00.name													        AS `Περιγραφή`,
					i00.p9000															AS `Δεύτερη Περιγραφή`,
					i00.p01																AS `Barcode`,
                    IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	        AS `Παρακολουθεί Serial Number`,
                    i31.p02															    AS `Serial Number`,
					CONCAT('[', i00.p602, '] ', a00.p19)				AS `Προμηθευτής`,
					CONCAT('[', i00.ths, '] ', i24.p02)					AS `Μονάδα Μέτρησης`,
					CONCAT('[', i00.p62, '] ', i10.p02)				    AS `Τύπος Είδους`,
					CONCAT('[', i00.p9907, '] ', i49.p02)               AS `Κατασκευαστής`,
					CONCAT('[', i00.p9901, '] ', i21.p00)					AS `Ομάδα`,
					CONCAT('[', i00.p9902, '] ', i22.p00)					AS `Υποομάδα`,
					CONCAT('[', i00.p910, '] ', i29.p00)					AS `Οικογένεια`,
					CONCAT('[', i00.p911, '] ', i30.p00)					AS `Υποοικογένεια`,
					ROUND(i00.timh1, 2)											AS `Τιμή Κόστους`,
					ROUND(i00.p610, 2)											AS `Τιμή Αγοράς`
 
                FROM [PEG_DB].i31
                LEFT JOIN [PEG_DB].i00 ON i31.p01   = i00.pno       /* Είδη Αποθήκης */
                LEFT JOIN [PEG_DB].a00 ON i00.p602  = a00.nr01      /* Προμηθευτές */
                LEFT JOIN [PEG_DB].i24 ON i00.ths   = i24.p01       /* Μονάδες Μέτρησης */
                LEFT JOIN [PEG_DB].i10 ON i00.p62   = i10.p01       /* Τύποι Ειδών */
                LEFT JOIN [PEG_DB].i49 ON i00.p9907 = i49.p01       /* Κατασκευαστές */
                LEFT JOIN [PEG_DB].i21 ON i00.p9901 = i21.nr01      /* Ομάδες */
                LEFT JOIN [PEG_DB].i22 ON i00.p9902 = i22.nr01      /* Υποομάδες */
                LEFT JOIN [PEG_DB].i29 ON i00.p910  = i29.nr01      /* Οικογένειες */
                LEFT JOIN [PEG_DB].i30 ON i00.p911  = i30.nr01      /* Υποοικογένειες */

                WHERE i00.p203 = '0'                            /* Μόνο Ενεργά Είδη */
                  AND i00.p202 IN [%%Symmetexei_Se_Apografh%%]  /* Μόνο αυτά που συμμετέχουν σε απογραφή ή σε όλα */
                  AND i00.ps01 = '1'                            /* Μόνο όσα παρακολουθούν Serial Number */
                  AND i31.p02 LIKE '%[%%Serial_Number%%]%'      /* Να ταιριάζει το Serial Number με το λεκτικό Αναζήτησης */

                ORDER BY `Κωδικός Είδους`"

            ' When the count form's Parakolouthei_SN is False, the query is swapped for a version
            ' that lists only items with ps01 = '0' and always returns '' as the serial. In that
            ' case no row can lead to the serial list.
            If Not My.Forms.Apografh_Apothikhs.Parakolouthei_SN Then
                SqlString = "SET SESSION group_concat_max_len = 1000000;
                SELECT
                    i00.nr01                                            AS `ΜΚ Είδους`,
                    i00.pno                                             AS `Κωδικός Είδους`,
					i00.p9001															    AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,

                    IFNULL(
                        (SELECT sum(pos_fysikh) FROM [DEM_DB].m0_apografh_eidh
                        WHERE list_id   = '[%%Apografh_ID%%]'
                          AND mk_eidous = i00.nr01)
                    , 0)                                                AS `Ποσότητα (Φυσικής Απογραφής)`,

					i00.name													            AS `Περιγραφή`,
					i00.p9000															    AS `Δεύτερη Περιγραφή`,
					i00.p01																    AS `Barcode`,
                    IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	        AS `Παρακολουθεί Serial Number`,
                    ''                                                  AS `Serial Number`,
					CONCAT('[', i00.p602, '] ', a00.p19)				AS `Προμηθευτής`,
					CONCAT('[', i00.ths, '] ', i24.p02)					AS `Μονάδα Μέτρησης`,
					CONCAT('[', i00.p62, '] ', i10.p02)				    AS `Τύπος Είδους`,
 					CONCAT('[', i00.p9907, '] ', i49.p02)               AS `Κατασκευαστής`,
					CONCAT('[', i00.p9901, '] ', i21.p00)					AS `Ομάδα`,
					CONCAT('[', i00.p9902, '] ', i22.p00)					AS `Υποομάδα`,
					CONCAT('[', i00.p910, '] ', i29.p00)					AS `Οικογένεια`,
					CONCAT('[', i00.p911, '] ', i30.p00)					AS `Υποοικογένεια`,
					ROUND(i00.timh1, 2)											            AS `Τιμή Κόστους`,
					ROUND(i00.p610, 2)											            AS `Τιμή Αγοράς`
 
                FROM [PEG_DB].i00
                LEFT JOIN [PEG_DB].a00 ON i00.p602  = a00.nr01                                  /* Προμηθευτές */
                LEFT JOIN [PEG_DB].i24 ON i00.ths   = i24.p01                                   /* Μονάδες Μέτρησης */
                LEFT JOIN [PEG_DB].i10 ON i00.p62   = i10.p01                                   /* Τύποι Ειδών */
                LEFT JOIN [PEG_DB].i49 ON i00.p9907 = i49.p01                                   /* Κατασκευαστές */
                LEFT JOIN [PEG_DB].i21 ON i00.p9901 = i21.nr01                                  /* Ομάδες */
                LEFT JOIN [PEG_DB].i22 ON i00.p9902 = i22.nr01                                  /* Υποομάδες */
                LEFT JOIN [PEG_DB].i29 ON i00.p910  = i29.nr01                                  /* Οικογένειες */
                LEFT JOIN [PEG_DB].i30 ON i00.p911  = i30.nr01                                  /* Υποοικογένειες */

                WHERE i00.p203 = '0'                            /* Μόνο Ενεργά Είδη */
                  AND i00.p202 IN [%%Symmetexei_Se_Apografh%%]  /* Μόνο αυτά που συμμετέχουν σε απογραφή ή σε όλα */
                  AND i00.ps01 = '0'                            /* Μόνο όσα ΔΕΝ παρακολουθούν Serial Number */
                  
                  AND (    i00.p9001 LIKE '%[%%Input_String%%]%'        /* Αντιστοιχία (Κωδ. Εργοστασίου) */
                        OR i00.name  LIKE '%[%%Input_String%%]%'        /* Περιγραφή */
                        OR i00.p9000 LIKE '%[%%Input_String%%]%'        /* Δεύτερη Περιγραφή */
                        OR a00.p19   LIKE '%[%%Input_String%%]%'        /* Προμηθευτής */
                        OR i10.p02   LIKE '%[%%Input_String%%]%'        /* Τύπος Είδους */
                        OR i49.p02   LIKE '%[%%Input_String%%]%'        /* Κατασκευαστής */
                        OR i21.p00   LIKE '%[%%Input_String%%]%'        /* Ομάδα */
                        OR i22.p00   LIKE '%[%%Input_String%%]%'        /* Υποομάδα */
                        OR i29.p00   LIKE '%[%%Input_String%%]%'        /* Οικογένεια */
                        OR i30.p00   LIKE '%[%%Input_String%%]%'        /* Υποοικογένεια */
                      )

                ORDER BY `Κωδικός Είδους`"
            End If
            ' The tokens are filled by plain string Replace, so every occurrence is substituted.
            ' For example, Input_String "abc" turns each pattern into LIKE '%abc%'. An empty
            ' Input_String gives '%%', which matches any non-NULL value. The [DEM_DB] and [PEG_DB]
            ' tokens pass through untouched to RETURN_TABLE.
            SqlString = SqlString.Replace("[%%Apografh_ID%%]", Fr_Sql_Escape(Apografh_ID))
            ' The list is fixed text, so it is inserted unescaped. With Mh_Apografomena set, it
            ' also admits items with p202 = 1. Unchecked, it admits only p202 = 0.
            SqlString = SqlString.Replace("[%%Symmetexei_Se_Apografh%%]", If(Mh_Apografomena, "(0, 1)", "(0)"))
            ' The serial token appears only in the UNION query's second part, and it gets the same
            ' escaped search text. In the other query this Replace finds nothing and changes
            ' nothing.
            SqlString = SqlString.Replace("[%%Serial_Number%%]", Fr_Sql_Escape(Input_String))
            SqlString = SqlString.Replace("[%%Input_String%%]", Fr_Sql_Escape(Input_String))

            ' DataSet.Tables.Add throws if a table with the same name is already present, and
            ' Remove by name throws if it is absent. The Contains check covers the first call,
            ' when no table exists yet.
            If TMP_DataSet.Tables.Contains("List") Then TMP_DataSet.Tables.Remove("List")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SqlString, "List"))

            ' Binding after the table is added lets the grid fill the 19 columns already built,
            ' matching each one by FieldName against the SQL aliases.
            Grid_List.DataSource = TMP_DataSet.Tables("List")
            ' The find panel is hidden, but its text still applies through the find options set in
            ' Fr_Arxikopoihsh_View_Main: Search behavior and the And parser.
            GV_List.FindFilterText = Input_String

        Catch ex As Exception
            ' The message shows the exception text plus the inner exception, if there is one. The
            ' ?. operator leaves that part empty when there is none.
            XtraMessageBox.Show(Me, "Αδύνατη ανανέωση λίστας." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the images for the three check states on the shared checkbox editor, gives it the
    ''' toggle style and registers it with the grid. It has to run before Fr_Arxikopoihsh_View_Main
    ''' uses the editor.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CheckBoxStyle.SvgToggle1
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds GV_List from scratch: it clears the data source, views, columns and bands, sets
    ''' options, creates one band of 19 columns, and then restores a saved layout or applies the
    ''' default look.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' Unbinding and clearing first means the view is rebuilt with no data attached, and no
            ' columns or bands are left over from an earlier build.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            ' Βασική Οθόνη Προβολής
            With GV_List
                ' This name, together with the form's Name, is the key used by Load_Grid_Layout
                ' here and by Save_Grid_Layout in FormClosing.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()

                ' The layout is saved with all of these parts. So a restored layout brings back
                ' its own stored options, appearance and format rules on top of the values set in
                ' this block.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Sorting and column moving stay available, but filtering and grouping are turned
                ' off.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True                       ' True: Να προσαρμόζει αυτόματα το ύψος του κελιού στο περιεχόμενο.
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False                     ' Συγχώνευση κελιών
                .OptionsView.EnableAppearanceEvenRow = True

                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                ' The find panel starts hidden. Fr_Show_Serials turns it on for the serial list.
                .OptionsFind.ShowFindButton = False                     ' Εμφάνισης Κουμπιού Αναζήτηση
                .OptionsFind.AllowFindPanel = False                     ' Εμφάνισης περιοχής εισαγωγής Αναζήτηση
                .OptionsFind.ShowCloseButton = False                    ' Εμφάνισης Κουμπιού Κλεισίματος της περιοχής εισαγωγής Αναζήτησης
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And

                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' The grid is read-only, and rows are only chosen, never edited.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.EnableAppearanceFocusedRow = True
                .OptionsSelection.EnableAppearanceFocusedCell = False
                ' With multi-select off, GetSelectedRows returns the focused row, so
                ' Fr_Egine_Epilogh receives at most one handle.
                .OptionsSelection.MultiSelect = False

                ' Starts with header copying off, which matches the initial False of
                ' Copy_Headers_Enabled.
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            End With

            ' Each FieldName must equal a column alias in the SQL text exactly. If one side is
            ' renamed and the other is not, that column stays blank.
            Dim Column_1 As New BandedGridColumn With {.FieldName = "ΜΚ Είδους", .Visible = True}
            Dim Column_2 As New BandedGridColumn With {.FieldName = "Κωδικός Είδους", .Visible = True}
            Dim Column_3 As New BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Visible = True}
            Dim Column_4 As New BandedGridColumn With {.FieldName = "Ποσότητα (Φυσικής Απογραφής)", .Visible = True}
            Dim Column_5 As New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
            Dim Column_6 As New BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = True}
            Dim Column_7 As New BandedGridColumn With {.FieldName = "Barcode", .Visible = True}
            ' The serial flag column shows the '0' and '1' text as toggle glyphs through the
            ' shared checkbox editor.
            Dim Column_8 As New BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
            Dim Column_9 As New BandedGridColumn With {.FieldName = "Serial Number", .Visible = True}
            Dim Column_10 As New BandedGridColumn With {.FieldName = "Προμηθευτής", .Visible = True}
            Dim Column_11 As New BandedGridColumn With {.FieldName = "Μονάδα Μέτρησης", .Visible = True}
            Dim Column_12 As New BandedGridColumn With {.FieldName = "Τύπος Είδους", .Visible = True}
            Dim Column_13 As New BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = True}
            Dim Column_14 As New BandedGridColumn With {.FieldName = "Ομάδα", .Visible = True}
            Dim Column_15 As New BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = True}
            Dim Column_16 As New BandedGridColumn With {.FieldName = "Οικογένεια", .Visible = True}
            Dim Column_17 As New BandedGridColumn With {.FieldName = "Υποοικογένεια", .Visible = True}
            Dim Column_18 As New BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = True}
            Dim Column_19 As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}

            ' Both price columns use a currency pattern. For example, 1234.5 shows as 1,234.50 €
            ' when the culture uses "," for thousands and "." for decimals.
            With Column_18
                .DisplayFormat.FormatType = FormatType.Numeric
                .DisplayFormat.FormatString = "#,0.00 €"
            End With

            With Column_19
                .DisplayFormat.FormatType = FormatType.Numeric
                .DisplayFormat.FormatString = "#,0.00 €"
            End With

            ' Χωρισμός σε Ομάδες Στηλών (Bands) μέσα στην Κύρια Οθόνη Προβολής
            Dim Band_1 As New GridBand With {.Caption = "Στοιχεία Ειδών (Αναζήτηση)", .Name = "Στοιχεία Ειδών (Αναζήτηση)", .VisibleIndex = 0}
            Band_1.ImageOptions.Image = My.Resources.Doctor_16x16

            ' The view is put back into the collection that was cleared above, so that FormClosing
            ' finds it and saves its layout.
            Grid_List.ViewCollection.Add(GV_List)

            ' Προσθήκη Ομάδων Σε Κύρια Προβολή
            GV_List.Bands.AddRange({Band_1})

            ' Προσθήκη Στηλών Στις Ομάδες 
            Band_1.Columns.Add(Column_1)
            Band_1.Columns.Add(Column_2)
            Band_1.Columns.Add(Column_3)
            Band_1.Columns.Add(Column_4)
            Band_1.Columns.Add(Column_5)
            Band_1.Columns.Add(Column_6)
            Band_1.Columns.Add(Column_7)
            Band_1.Columns.Add(Column_8)
            Band_1.Columns.Add(Column_9)
            Band_1.Columns.Add(Column_10)
            Band_1.Columns.Add(Column_11)
            Band_1.Columns.Add(Column_12)
            Band_1.Columns.Add(Column_13)
            Band_1.Columns.Add(Column_14)
            Band_1.Columns.Add(Column_15)
            Band_1.Columns.Add(Column_16)
            Band_1.Columns.Add(Column_17)
            Band_1.Columns.Add(Column_18)
            Band_1.Columns.Add(Column_19)

            ' Έλεγχος Αν Υπάρχει Saved_Layout Αλλιώς Μορφοποίηση αυτού
            Dim Saved_Layout As Byte() = Load_Grid_Layout(Name, GV_List.Name)

            ' A restored layout replaces the defaults. Widths, colors and footer summaries then
            ' come only from what the layout stored.
            If Saved_Layout IsNot Nothing Then
                Dim StreamData As New IO.MemoryStream(Saved_Layout)
                GV_List.RestoreLayoutFromStream(StreamData)

            Else
                ' The band color is set before the loop, so the loop copies Aquamarine to every
                ' column header.
                Band_1.AppearanceHeader.BackColor = Color.Aquamarine

                ' Μορφοποίηση Ομάδων Στηλών
                For i = 0 To GV_List.Bands.Count - 1
                    GV_List.Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Bands(i).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold

                    For C = 0 To GV_List.Bands(i).Columns.Count - 1
                        GV_List.Bands(i).Columns(C).AppearanceHeader.BackColor = GV_List.Bands(i).AppearanceHeader.BackColor
                        GV_List.Bands(i).Columns(C).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next C
                Next i

                ' Μορφοποίηση Στηλών
                GV_List.Columns("ΜΚ Είδους").Width = 80 * MainForm.X_Ratio
                GV_List.Columns("Κωδικός Είδους").Width = 70 * MainForm.X_Ratio
                GV_List.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = 120 * MainForm.X_Ratio
                GV_List.Columns("Ποσότητα (Φυσικής Απογραφής)").Width = 110 * MainForm.X_Ratio
                GV_List.Columns("Περιγραφή").Width = 400 * MainForm.X_Ratio
                GV_List.Columns("Δεύτερη Περιγραφή").Width = 200 * MainForm.X_Ratio
                GV_List.Columns("Barcode").Width = 100 * MainForm.X_Ratio
                GV_List.Columns("Παρακολουθεί Serial Number").Width = 90 * MainForm.X_Ratio
                GV_List.Columns("Serial Number").Width = 100 * MainForm.X_Ratio
                GV_List.Columns("Προμηθευτής").Width = 230 * MainForm.X_Ratio
                GV_List.Columns("Μονάδα Μέτρησης").Width = 120 * MainForm.X_Ratio
                GV_List.Columns("Τύπος Είδους").Width = 120 * MainForm.X_Ratio
                GV_List.Columns("Κατασκευαστής").Width = 180 * MainForm.X_Ratio
                GV_List.Columns("Ομάδα").Width = 140 * MainForm.X_Ratio
                GV_List.Columns("Υποομάδα").Width = 140 * MainForm.X_Ratio
                GV_List.Columns("Οικογένεια").Width = 140 * MainForm.X_Ratio
                GV_List.Columns("Υποοικογένεια").Width = 140 * MainForm.X_Ratio
                GV_List.Columns("Τιμή Κόστους").Width = 80 * MainForm.X_Ratio
                GV_List.Columns("Τιμή Αγοράς").Width = 80 * MainForm.X_Ratio

                ' Only the two code columns and the serial column have centered cell text.
                GV_List.Columns("ΜΚ Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                GV_List.Columns("Κωδικός Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                GV_List.Columns("Serial Number").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                ' This header color overrides the Aquamarine copied in the loop. The footer
                ' painters also use it as the fill inside the quantity total cell.
                GV_List.Columns("Ποσότητα (Φυσικής Απογραφής)").AppearanceHeader.BackColor = Color.LightYellow

                ' Δημιουργία Αθροιστικής Συνάρτησης στο πεδίο ΜΚ Είδους
                GV_List.Columns("ΜΚ Είδους").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "ΜΚ Είδους", "# {0} # "))
                ' Sums the counted quantities. For example, 1234.5 shows as "1,234.5 Τεμ. " with
                ' "," as the thousands mark, and a whole number shows no decimals.
                GV_List.Columns("Ποσότητα (Φυσικής Απογραφής)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Ποσότητα (Φυσικής Απογραφής)", "{0:#,0.##} Τεμ. "))
            End If

        Catch ex As Exception
            ' Errors while building the view are reported but not rethrown, so the load goes on
            ' and binds to whatever columns exist.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the row context menu with the form's own items and trims the footer summary menu.
    ''' Any error is swallowed, so the menu simply opens as it is.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Try
            ' A row menu on a real data row with a column under the pointer. Handles below zero,
            ' such as the new-item row, are excluded.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                CType(e.Menu, DXSubMenuItem).Items.Clear()

                ' The check item starts in the remembered state. OnHeaders_Enabled_ItemCheck
                ' stores the new state when it changes.
                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf Me.OnHeaders_Enabled_ItemCheck)))
                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή", New EventHandler(AddressOf Me.OnCopy_PainText_ItemClick), My.Resources.copy_16x16))
                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή (Formated)", New EventHandler(AddressOf Me.OnCopy_Formated_ItemClick), My.Resources.copy_16x16))
                ' BeginGroup draws a separator, so selecting an item sits apart from the copy
                ' commands.
                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Επιλογή Είδους", New EventHandler(AddressOf Me.OnSelect_ItemClick), My.Resources.apply_16x16) With {.BeginGroup = True})
            End If

            ' In the footer menu, Average, Max, Min and Sum are removed, leaving the other summary
            ' kinds.
            If e.MenuType = GridMenuType.Summary Then
                CType(e.Menu, ViewMenu).Remove(GridStringId.MenuFooterAverage)
                CType(e.Menu, ViewMenu).Remove(GridStringId.MenuFooterMax)
                CType(e.Menu, ViewMenu).Remove(GridStringId.MenuFooterMin)
                CType(e.Menu, ViewMenu).Remove(GridStringId.MenuFooterSum)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Repaints the total footer cells of the count and quantity columns in bold, each framed by a
    ''' blue border.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            ' Other footer cells keep the grid's default look.
            If Not {"ΜΚ Είδους", "Ποσότητα (Φυσικής Απογραφής)"}.Contains(e.Column.FieldName) Then Exit Sub

            ' The default painting runs first and is then overpainted. The text drawn last uses
            ' the display text that was already computed.
            e.DefaultDraw()

            ' Create the smaller area within the cell to draw the Tag.
            Dim SubTotalRectangle As Rectangle = e.Bounds
            ' Shrinks the rectangle by one pixel on each side. For example, bounds of 100×20 at
            ' (0,0) become 98×18 at (1,1).
            SubTotalRectangle.Inflate(-1, -1)

            ' Μορφοποίηση Στηλών που υπολογίζονται στο SubFooter
            Using SubTotalFont As New Font("Tahoma", 10, FontStyle.Bold), SubTotalBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)

                ' Filling the full bounds in blue and then the inset area in the header color
                ' leaves a 1-pixel blue frame.
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(SubTotalBrush, SubTotalRectangle)

                e.Appearance.Font = SubTotalFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, SubTotalRectangle)
            End Using

            ' Marks the cell as painted, so the grid does not draw over it again.
            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints group row footers for the same two columns the same way as the total footer, but with
    ''' a red frame.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"ΜΚ Είδους", "Ποσότητα (Φυσικής Απογραφής)"}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()

            ' Create the smaller area within the cell to draw the Tag.
            Dim SubTotalRectangle As Rectangle = e.Bounds
            SubTotalRectangle.Inflate(-1, -1)

            ' Μορφοποίηση Στηλών που υπολογίζονται στο FixedFooter
            Using SubTotalFont As New Font("Tahoma", 10, FontStyle.Bold), SubTotalBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)

                e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                e.Graphics.FillRectangle(SubTotalBrush, SubTotalRectangle)

                e.Appearance.Font = SubTotalFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, SubTotalRectangle)
            End Using

            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A double click on a data row or cell picks that row. Clicks on headers, footers or empty
    ''' space are ignored.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim ee = TryCast(e, DXMouseEventArgs)
            ' The hit test uses the click location carried by DXMouseEventArgs. If the cast fails,
            ' the exception is swallowed and nothing happens.
            Dim info = TryCast(sender, GridView).CalcHitInfo(ee.Location)

            If info.InRow OrElse info.InRowCell Then
                Call Fr_Egine_Epilogh(GV_List.GetSelectedRows)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter picks the focused row, and Escape closes without a pick, so the return fields stay as
    ''' they were.
    ''' </summary>
    Private Sub GV_List_KeyDown(sender As Object, e As KeyEventArgs) Handles GV_List.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Call Fr_Egine_Epilogh(GV_List.GetSelectedRows)

            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors the check item's new state into both the remembered flag and the grid's clipboard
    ''' option. The next copy, and the next menu opening, follow it.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If Not TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        Else
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' The clipboard mode stays set after the copy, so later copies in the grid also use plain text
    ''' until the other copy item is chosen.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As System.Object, e As System.EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            GV_List.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Formatted mode copies cells with their display formats, such as the € price pattern.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As System.Object, e As System.EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            GV_List.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same path as double click and Enter, with its own error message.
    ''' </summary>
    Private Sub OnSelect_ItemClick(sender As System.Object, e As System.EventArgs)
        Try
            Call Fr_Egine_Epilogh(GV_List.GetSelectedRows)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα κατά την επιλογή του είδους." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turns one selected row into the form's result. A row marked for serial choice reloads the
    ''' grid with the item's serials instead of closing.
    ''' </summary>
    Private Sub Fr_Egine_Epilogh(Selected_Rows As Integer())
        Try
            ' Έλεγχος Αν είναι Μονή Επιλογή
            If Selected_Rows.Count <> 1 Then Exit Sub

            ' Αν είναι Είδος με Serial Numbers
            If CBool(GV_List.GetRowCellValue(Selected_Rows(0), GV_List.Columns("Παρακολουθεί Serial Number"))) AndAlso GV_List.GetRowCellValue(Selected_Rows(0), GV_List.Columns("Serial Number")).ToString = "[Με Επιλογή]" Then
                Call Fr_Show_Serials(GV_List.GetRowCellValue(Selected_Rows(0), GV_List.Columns("Κωδικός Είδους")).ToString)
                Exit Sub
            End If

            ' All three values are read from the row as text. Serial Number is '' for items
            ' without a serial pick, and the actual serial for rows that came from the serial
            ' query.
            Return_PNO = GV_List.GetRowCellValue(Selected_Rows(0), GV_List.Columns("Κωδικός Είδους")).ToString
            Return_MK = GV_List.GetRowCellValue(Selected_Rows(0), GV_List.Columns("ΜΚ Είδους")).ToString
            Return_SN = GV_List.GetRowCellValue(Selected_Rows(0), GV_List.Columns("Serial Number")).ToString
            ' Closing ends the form with the return fields filled, and the caller reads them from
            ' here.
            Me.Close()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα κατά την επιλογή του είδους." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid with one row per serial of the chosen item code, so that a second pick
    ''' returns a concrete serial. It has no handler of its own: errors reach the one in
    ''' Fr_Egine_Epilogh.
    ''' </summary>
    Private Sub Fr_Show_Serials(Selected_PNO As String)
        Me.Text = "Επιλέξτε Serial Number"
        ' Values are escaped and concatenated directly rather than through tokens. The WHERE test
        ' on i31.p023 = '0' drops items with no i31 row, even though the join is a LEFT JOIN. The
        ' quantity subquery also matches sn = i31.p02, so each serial shows its own counted
        ' amount, or 0 when it has none.
        Dim SqlString As String = "SET SESSION group_concat_max_len = 1000000;
                SELECT
                    i00.nr01                                    AS `ΜΚ Είδους`,
                    i00.pno                                     AS `Κωδικός Είδους`,
					i00.p9001															        AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,

                    IFNULL(
                        (SELECT IFNULL(pos_fysikh, 0) FROM [DEM_DB].m0_apografh_eidh
                        WHERE list_id = '" & Fr_Sql_Escape(Apografh_ID) & "'
                          AND mk_eidous = i00.nr01
                          AND sn = i31.p02)
                    , 0)                                        AS `Ποσότητα (Φυσικής Απογραφής)`,

					i00.name													        AS `Περιγραφή`,
					i00.p9000															AS `Δεύτερη Περιγραφή`,
					i00.p01																AS `Barcode`,
                    IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	        AS `Παρακολουθεί Serial Number`,
                    IFNULL(i31.p02, '')                         AS `Serial Number`,
					CONCAT('[', i00.p602, '] ', a00.p19)				AS `Προμηθευτής`,
					CONCAT('[', i00.ths, '] ', i24.p02)					AS `Μονάδα Μέτρησης`,
					CONCAT('[', i00.p62, '] ', i10.p02)				    AS `Τύπος Είδους`,
					CONCAT('[', i00.p9907, '] ', i49.p02)               AS `Κατασκευαστής`,
					CONCAT('[', i00.p9901, '] ', i21.p00)					AS `Ομάδα`,
					CONCAT('[', i00.p9902, '] ', i22.p00)					AS `Υποομάδα`,
					CONCAT('[', i00.p910, '] ', i29.p00)					AS `Οικογένεια`,
					CONCAT('[', i00.p911, '] ', i30.p00)					AS `Υποοικογένεια`,
					ROUND(i00.timh1, 2)											AS `Τιμή Κόστους`,
					ROUND(i00.p610, 2)											AS `Τιμή Αγοράς`
 
                FROM [PEG_DB].i00
                LEFT JOIN [PEG_DB].a00 ON i00.p602  = a00.nr01      /* Προμηθευτές */
                LEFT JOIN [PEG_DB].i24 ON i00.ths   = i24.p01       /* Μονάδες Μέτρησης */
                LEFT JOIN [PEG_DB].i10 ON i00.p62   = i10.p01       /* Τύποι Ειδών */
                LEFT JOIN [PEG_DB].i49 ON i00.p9907 = i49.p01       /* Κατασκευαστές */
                LEFT JOIN [PEG_DB].i21 ON i00.p9901 = i21.nr01      /* Ομάδες */
                LEFT JOIN [PEG_DB].i22 ON i00.p9902 = i22.nr01      /* Υποομάδες */
                LEFT JOIN [PEG_DB].i29 ON i00.p910  = i29.nr01      /* Οικογένειες */
                LEFT JOIN [PEG_DB].i30 ON i00.p911  = i30.nr01      /* Υποοικογένειες */
                LEFT JOIN [PEG_DB].i31 ON i00.pno   = i31.p01       /* Serial Numbers */

                WHERE i00.p203 = '0'                            /* Μόνο Ενεργά Είδη */
                  AND i00.p202 IN [%%Symmetexei_Se_Apografh%%]  /* Μόνο αυτά που συμμετέχουν σε απογραφή ή σε όλα */
                  AND i00.pno  = '" & Fr_Sql_Escape(Selected_PNO) & "'
                  AND i31.p023 = '0'                            /* Μόνο Ενεργά Serial Numbers */
                ORDER BY i00.pno"

        ' Same participation list as the first query, so the serial list respects the same
        ' Mh_Apografomena choice.
        SqlString = SqlString.Replace("[%%Symmetexei_Se_Apografh%%]", If(Mh_Apografomena, "(0, 1)", "(0)"))

        ' Removing the table does not unbind the grid; the new table is bound further down.
        If TMP_DataSet.Tables.Contains("List") Then TMP_DataSet.Tables.Remove("List")
        TMP_DataSet.Tables.Add(RETURN_TABLE(SqlString, "List"))

        ' Έλεγχος Αν υπάρχει Αποτέλεσμα στην Δεύτερη Ερώτηση...
        If TMP_DataSet.Tables("List").Rows.Count = 0 Then
            ' With no serials found, the form closes with empty return fields, and an information
            ' message follows.
            Me.Close()
            XtraMessageBox.Show("Δεν βρέθηκαν Serial Numbers για το είδος που επιλέξατε.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The old search text is cleared so that all of the item's serials show. The find panel is
        ' then turned on so the user can type into it to narrow the list.
        GV_List.FindFilterText = ""
        GV_List.OptionsFind.AlwaysVisible = True
        GV_List.OptionsFind.ShowFindButton = True
        GV_List.OptionsFind.AllowFindPanel = True

        ' Rebinding keeps the existing columns, because the serial query returns the same aliases
        ' as the first one.
        Grid_List.DataSource = TMP_DataSet.Tables("List")
    End Sub

    ''' <summary>
    ''' Escape on the form closes it without a pick, just as Escape does in the grid.
    ''' </summary>
    Private Sub Apografh_Apothikhs_Search_Form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Saves the layout of every view under the form's Name and the view's Name, the same key that
    ''' Fr_Arxikopoihsh_View_Main reads. A failure for one view is swallowed so closing always goes
    ''' on.
    ''' </summary>
    Private Sub Apografh_Apothikhs_Search_Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        For Each View_Item In Grid_List.ViewCollection
            Try
                ' The layout is written to memory, and its bytes are handed to Save_Grid_Layout.
                Dim Temp_Stream As New IO.MemoryStream
                TryCast(View_Item, BandedGridView).SaveLayoutToStream(Temp_Stream)
                Call Save_Grid_Layout(Name, TryCast(View_Item, BandedGridView).Name, Temp_Stream.ToArray)

            Catch ex As Exception
            End Try
        Next
    End Sub
End Class
