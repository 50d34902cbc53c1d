' Moves the lines of one existing order, chosen by Do_Edit_ID, to another store and warehouse by
' creating a new internal-movement order from them. Load runs Fr_Load_Defaults for the lookups and
' the user's defaults, then Fr_Arxikopoihsh_View_Main to build the banded grid, and only then
' reads the order header into text boxes and its lines into the grid. Query results live as named
' tables in TMP_DataSet and are read back by name. BTN_OK_Click inserts the new a61 header, a62
' lines and i32 serial rows, then updates the original a58 lines and a57 header. Grid layouts are
' restored on build, saved on closing and deleted by the restore button.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Repository
Imports System.Globalization
Imports System.IO

''' <summary>
''' The caller sets Do_Edit_ID before the form loads, since Load reads it to find the order header
''' and its lines; the form returns OK only after BTN_OK_Click has written everything.
''' </summary>
Public Class Paraggelies_Allagh_Katasthma

    Dim ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Used only to format prices and quantities in the insert statements, so the decimal separator
    ''' is a point whatever the user's culture; e.g. 12.5 with F3 becomes 12.500, where el-GR would
    ''' give 12,500.
    ''' </summary>
    Dim ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Public Do_Edit As Boolean
    ''' <summary>
    ''' Key of the order being moved; it is concatenated into the header and line queries in Load
    ''' and into the WHERE of the final a57 update in BTN_OK_Click, so it must be set before Load
    ''' runs.
    ''' </summary>
    Public Do_Edit_ID As Long

    ''' <summary>
    ''' Holds each query result under a fixed table name: Proepiloges, Katasthmata, Katastaseis,
    ''' Paraggelia, View_Main and Apothikes_Katasthmatos. Every refresh removes the name before
    ''' adding it again, because DataTableCollection.Add throws on a duplicate table name.
    ''' </summary>
    Private ReadOnly TMP_DataSet As DataSet = New DataSet
    ''' <summary>
    ''' Remembers the state of the copy-headers check item, because the row menu is rebuilt on each
    ''' right-click and the new item would otherwise start unchecked.
    ''' </summary>
    Dim Copy_Headers_Enabled As Boolean = False

    ''' <summary>
    ''' The order of steps matters: defaults first, since the settings check below needs the
    ''' Proepiloges table; the grid build second, so columns exist before data is bound; the header
    ''' and line queries last. Any exception lands in the catch, which closes the form through
    ''' BTN_Cancel.
    ''' </summary>
    Private Sub Paraggelies_Allagh_Katasthma_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' If this step fails before Proepiloges is added, its own catch shows a message and
            ' the table is missing, so the row count below throws and the outer catch closes the
            ' form.
            Fr_Load_Defaults()

            ' Exactly one settings row is required: zero means the user has no defaults, and
            ' BTN_OK_Click reads only Rows(0) for the document, status, store, purpose, vehicle
            ' and notes of the new order.
            If TMP_DataSet.Tables("Proepiloges").Rows.Count <> 1 Then
                XtraMessageBox.Show(Me, "Δεν βρέθηκαν ρυθμίσεις για τον χρήστη [" & MainForm.Fullname & "]." & vbCrLf & vbCrLf & "Ελέγξτε τις [Ρυθμίσεις Προεπιλογών].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
                Exit Sub
            End If

            ' Here View_Main does not exist yet, so this method binds the grid to Nothing; the
            ' real binding happens after the line query further down.
            Fr_Arxikopoihsh_View_Main()

            Dim SQL_Str As String
            ' Every code column passes through IFNULL(..., -1), so a missing reference shows as -1
            ' in the code boxes instead of empty text. The a71 join matches on the customer alone
            ' and can return one row per branch; GROUP BY a57.nr01 folds these into one row per
            ' order. Date and time parts are joined with spaces and cast to DATETIME.
            SQL_Str = "SELECT
                    a57.nr01                                                                        AS `Κωδ.`,
                    CAST(CONCAT(a57.p01, '   ', a57.p02) AS DATETIME)                               AS `Ημερομηνία`,
                    a57.p03                                                                         AS `Κωδ. Πελάτη`,
                    CONCAT(TRIM(a01.p19), IF(a01.p190='', '', CONCAT(' (', TRIM(a01.p190), ')')))   AS `Περιγραφή Πελάτη`,
                    IFNULL(a57.p04, -1)                                                             AS `Κωδ. Υποκαταστήματος Πελάτη`,
                    CONCAT(a71.p603, IF(a71.p605='', '', CONCAT(' (', a71.p605, ')')))              AS `Περιγραφή Υποκαταστήματος Πελάτη`,
                    IFNULL(a57.p05, -1)                                                             AS `Κωδ. Παραστατικού`,
                    a10.p02                                                                         AS `Περιγραφή Παραστατικού`,
                    IFNULL(a57.p590, -1)                                                            AS `Κωδ. Κατάστασης`,
                    a33.p02                                                                         AS `Περιγραφή Κατάστασης`,
                    IFNULL(a33.p101, -1)                                                            AS `Κωδ. Χρώματος Κατάστασης`,
                    IFNULL(a57.p016, -1)                                                            AS `Κωδ. Πωλητή`,
                    IF(us0.p100='', us0.p01, us0.p100)                                              AS `Περιγραφή Πωλητή`,
                    erpa13.nr01                                                                     AS `Κωδ. Σκοπού Διακίνησης`,
                    erpa13.p01                                                                      AS `Περιγραφή Σκοπού Διακίνησης`,
                    IFNULL(a57.p0121, -1)                                                           AS `Κωδ. Καταστήματος Κίνησης`,
                    CONCAT(t07.p02,
                        IF(t07.tit_line1 = '', '', CONCAT(' / ', t07.tit_line1)),
                        IF(t07.tit_line2 = '', '', CONCAT(' / ', t07.tit_line2)))                   AS `Περιγραφή Καταστήματος Κίνησης`,
                    IFNULL(a57.p703, -1)                                                            AS `Κωδ. Αποθήκης Κίνησης`,
                    IFNULL(i16.p01, '')                                                             AS `Περιγραφή Αποθήκης Κίνησης`,
                    a57.p011                                                                        AS `Παρατηρήσεις`,
                    a57.p30                                                                         AS `Σημειώσεις`

                    FROM [PEG_DB].a57
                    LEFT JOIN [PEG_DB].a01      ON a57.p03   = a01.nr01                         /* Πελάτες */
                    LEFT JOIN [PEG_DB].a71      ON a01.nr01  = a71.p601                         /* Υποκαταστήματα Πελατών */
                    LEFT JOIN [PEG_DB].a10      ON a57.p05   = a10.p01                          /* Παραστατικά Πελατών */
                    LEFT JOIN [PEG_DB].a33      ON a57.p590  = a33.nr01                         /* Καταστάσεις Παραγγελιών */
                    LEFT JOIN [PEG_DB].us0      ON a57.p016  = us0.p01                          /* Χρήστες Προγράμματος - Πωλητές */
                    LEFT JOIN [PEG_DB].erpa13   ON a57.p012  = erpa13.p01 AND erpa13.p101 = 1   /* Σκοποί Διακίνησης */
                    LEFT JOIN [PEG_DB].t07      ON a57.p0121 = t07.p01                          /* Καταστήματα Επιχείρισης */
                    LEFT JOIN [PEG_DB].i16      ON a57.p703  = i16.p00                          /* Αποθήκες */

                WHERE a57.nr01 = '" & Do_Edit_ID & "'
                GROUP BY a57.nr01"

            If TMP_DataSet.Tables.Contains("Paraggelia") = True Then TMP_DataSet.Tables.Remove("Paraggelia")
            ' The name given to RETURN_TABLE must be the one used below, since every read of the
            ' header goes through Tables("Paraggelia").
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Str, "Paraggelia"))

            ' Any count other than one, including zero for an ID with no header row, shows this
            ' message and closes the form through the cancel button before any field is filled.
            If TMP_DataSet.Tables("Paraggelia").Rows.Count <> 1 Then
                XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                BTN_Cancel.PerformClick()
                Exit Sub
            Else

                ' From here each header value is copied as text; the code boxes may hold the -1
                ' produced by IFNULL, and several of them become fallbacks in BTN_OK_Click.
                Me.Text = "Εσωτερική Διακίνηση Παραγγελίας [" & Do_Edit_ID.ToString & "]"
                TXT_Kwdikos.Text = Do_Edit_ID.ToString
                ' The DATETIME value is shown with the current culture's default date and time
                ' pattern.
                TXT_Hmeromhnia.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Ημερομηνία").ToString

                TXT_Pelaths_Kwd.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Κωδ. Πελάτη").ToString
                TXT_Pelaths.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Περιγραφή Πελάτη").ToString

                TXT_Ypokatasthma_Kwd.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Κωδ. Υποκαταστήματος Πελάτη").ToString
                TXT_Ypokatasthma.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Περιγραφή Υποκαταστήματος Πελάτη").ToString

                TXT_Parastatiko_Kwd.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Κωδ. Παραστατικού").ToString
                TXT_Parastatiko.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Περιγραφή Παραστατικού").ToString

                TXT_Katastash_Kwd.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Κωδ. Κατάστασης").ToString

                ' The code box above must already be filled: setting this text fires
                ' TXT_Katastash_EditValueChanged, which looks up the colour by TXT_Katastash_Kwd.
                TXT_Katastash.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Περιγραφή Κατάστασης").ToString

                TXT_Pwlhths_Kwd.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Κωδ. Πωλητή").ToString
                TXT_Pwlhths.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Περιγραφή Πωλητή").ToString

                TXT_Skopos_Diakinhshs_Kwd.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Κωδ. Σκοπού Διακίνησης").ToString
                TXT_Skopos_Diakinhshs.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Περιγραφή Σκοπού Διακίνησης").ToString

                ' These store and warehouse codes are the fallbacks in the final a57 update;
                ' TXT_Apothikh_Kwd is also the source warehouse (p03) of the new order and the
                ' reference value for the orange highlight in GV_List_RowCellStyle.
                TXT_Katasthma_Kwd.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Κωδ. Καταστήματος Κίνησης").ToString
                TXT_Katasthma.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Περιγραφή Καταστήματος Κίνησης").ToString

                TXT_Apothikh_Kwd.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Κωδ. Αποθήκης Κίνησης").ToString
                TXT_Apothikh.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Περιγραφή Αποθήκης Κίνησης").ToString

                Memo_Parathrhseis.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Παρατηρήσεις").ToString
                Memo_Shmeiwseis.Text = TMP_DataSet.Tables("Paraggelia").Rows(0)("Σημειώσεις").ToString

                ' Lines are matched by a58.p00 equal to the order key. Item, warehouse, subgroup
                ' and serial fields fall back to 0 or '' when a join finds nothing. This query has
                ' no GROUP BY, so a line with more than one i32 row of type '2' appears once per
                ' match.
                SQL_Str = "SELECT
                            a58.vd100                                           AS `Α/Α`,
                            a58.nr01                                            AS `Κωδ. Εγγραφής Είδους`,
                            IFNULL(i32.nr01, 0)                                 AS `Κωδ. Εγγραφής Serial Number`, 
                            IFNULL(i00.nr01, 0)                                 AS `ΜΚ Είδους`,
                            a58.v101                                            AS `Κωδ. Είδους`,
                            IFNULL(i00.p9001, '')                               AS `Κωδ. Εργοστασίου`,
                            IFNULL(i00.p01, '')                                 AS `Barcode`,
                            a58.v102                                            AS `Περιγραφή`,
                            IFNULL(i00.p9000, '')                               AS `Δεύτερη Περιγραφή`,
                            a58.vapc1                                           AS `Κωδ. Αποθήκης Κίνησης`,
                            IFNULL(i16.p01, '')                                 AS `Αποθήκη Κίνησης`,
                            IFNULL(i31.nr01, 0)                                 AS `ΜΚ Serial Number`,
                            IFNULL(i31.p02, '')                                 AS `Serial Number`,
                            IFNULL(i31.p015, '')                                AS `Barcode ΕΟΠΥΥ`,
                            IFNULL(i00.p9902, 0)                                AS `Κωδ. Υποομάδας`,
                            IFNULL(i22.p00, '')                                 AS `Υποομάδα`,
                            a58.v308                                            AS `Κωδ. Συσκευασίας`,
                            a58.timh2                                           AS `Τιμή Λιανικής`,
                            a58.timh3                                           AS `Τιμή Χονδρικής`,
                            a58.timh4                                           AS `Τιμή Υπερχονδρικής`,
                            a58.timh1                                           AS `Τιμή Κόστους`,
                            a58.v103                                            AS `Ποσότητα`,
                            a58.v108                                            AS `Κωδ. Φ.Π.Α`,

                            CAST(CONCAT(a58.remfdate, ' ', a58.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                            a58.remfuser                                                AS `Χρήστης Καταχώρησης`,
                            CAST(CONCAT(a58.remdate, ' ', a58.remtime) AS DATETIME)     AS `Ημ. Τροποποίησης`,
                            a58.remuser                                                 AS `Χρήστης Τροποποίησης`
                        
                        FROM [PEG_DB].a58
                        LEFT JOIN [PEG_DB].i00                              ON a58.v101     = i00.pno                               /* Είδη Αποθήκης */
                        LEFT JOIN [PEG_DB].i16                              ON a58.vapc1    = i16.p00                               /* Αποθήκες */
                        LEFT JOIN [PEG_DB].i22                              ON i00.p9902    = i22.nr01                              /* Υποομάδες Ειδών */
                        LEFT JOIN [PEG_DB].i32                              ON a58.nr01     = i32.p00   AND i32.p010 = '2'          /* Κινήσεις Serial Numbers */
                        LEFT JOIN [PEG_DB].i31                              ON i32.p02      = i31.p02                               /* Serial Numbers */

                        WHERE a58.p00 = '" & Do_Edit_ID & "'"

                If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Str, "View_Main"))

                ' Bound only now; the columns built earlier pick up fields by their Greek aliases,
                ' so a column whose alias is renamed in the query shows empty cells.
                Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

            End If

        Catch ex As Exception
            ' Closes the wait form if one is showing so it does not stay over the error box; the
            ' same step opens the other catch blocks of this form.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Paraggelies_EOPYY_Add_Edit_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Closes the form; for a form shown with ShowDialog the caller then receives Cancel.
            BTN_Cancel.PerformClick()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the two lookups the user chooses from and the user's internal-movement defaults. On an
    ''' exception it shows its own message and returns, so any table it had not reached is missing
    ''' from TMP_DataSet.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try

            Dim sql_str As String

            ' ΚΑΤΑΣΤΗΜΑΤΑ
            sql_str = "SELECT
                    p01                                                                                                             AS `Κωδ.`,
	    			CONCAT(p02, IF(tit_line1 = '', '', CONCAT(' / ', tit_line1)), IF(tit_line2 = '', '', CONCAT(' / ', tit_line2))) AS `Περιγραφή`
                FROM [PEG_DB].t07
                ORDER BY p01"
            If TMP_DataSet.Tables.Contains("Katasthmata") = True Then TMP_DataSet.Tables.Remove("Katasthmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(sql_str, "Katasthmata"))

            ' The lookup shows the description while its EditValue is the Κωδ. value, which
            ' LUE_Pros_Katasthma_EditValueChanged copies into TXT_Pros_Katasthma_Kwd.
            LUE_Pros_Katasthma.Properties.DisplayMember = "Περιγραφή"
            LUE_Pros_Katasthma.Properties.ValueMember = "Κωδ."
            LUE_Pros_Katasthma.Properties.DataSource = TMP_DataSet.Tables("Katasthmata")
            LUE_Pros_Katasthma.Properties.PopulateColumns()
            ' Sizes scale with MainForm's screen ratios; e.g. with X_Ratio 1.25 the popup is at
            ' least 650 pixels wide and the code column 50.
            LUE_Pros_Katasthma.Properties.PopupFormMinSize = New Size(520 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            ' PopulateColumns creates the lookup columns from the table, so this lookup of Κωδ. by
            ' name works only after it has run.
            LUE_Pros_Katasthma.Properties.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio

            ' Καταστάσεις
            sql_str = "SELECT
                    nr01                AS `Κωδ.`,
	    			p02                 AS `Περιγραφή`,
                    p101                AS `Χρώμα`
                FROM [PEG_DB].a33
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Katastaseis") = True Then TMP_DataSet.Tables.Remove("Katastaseis")
            TMP_DataSet.Tables.Add(RETURN_TABLE(sql_str, "Katastaseis"))

            LUE_Nea_Katastash.Properties.DisplayMember = "Περιγραφή"
            LUE_Nea_Katastash.Properties.ValueMember = "Κωδ."
            LUE_Nea_Katastash.Properties.DataSource = TMP_DataSet.Tables("Katastaseis")
            LUE_Nea_Katastash.Properties.PopulateColumns()
            LUE_Nea_Katastash.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            ' Χρώμα is hidden but kept, because LUE_Nea_Katastash_EditValueChanged reads it
            ' through GetColumnValue and LUE_Nea_Katastash_CustomDrawCell reads it from this same
            ' table.
            LUE_Nea_Katastash.Properties.Columns("Χρώμα").Visible = False

            ' Προεπιλογές
            sql_str = "SELECT
                    Settings.nr01               AS `Κωδ.`,
                    Settings.esw_parastatiko    AS `Εσω. Παραστατικό`,
                    Settings.esw_katastash      AS `Εσω. Κατάσταση`,
                    erpa13.p01                  AS `Εσω. Σκοπός Διακίνησης`,
                    a20.p01                     AS `Εσω. Όχημα`,
                    Settings.esw_katasthma      AS `Εσω. Κατάστημα`,
                    Settings.esw_shmeiwseis     AS `Εσω. Σημειώσεις`
                FROM [DEM_DB].m1_paraggelies_settings AS `Settings`
                LEFT JOIN [PEG_DB].erpa13   ON Settings.esw_skopos_diakinhshs = erpa13.nr01  AND erpa13.p101 = 1     /* Σκοποί Διακίνησης */
                LEFT JOIN [PEG_DB].a20      ON Settings.esw_oxhma             = a20.nr01                            /* Οχήματα */
                WHERE peg_user = '" & EscapeSTR(MainForm.Username) & "' "
            If TMP_DataSet.Tables.Contains("Proepiloges") = True Then TMP_DataSet.Tables.Remove("Proepiloges")
            TMP_DataSet.Tables.Add(RETURN_TABLE(sql_str, "Proepiloges"))

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds GV_List from scratch: clears the grid, sets the options, creates three bands of
    ''' columns, then either restores a saved layout or applies default colours, widths and footer
    ''' summaries. It runs at load and again from the restore button, so it clears the previous view
    ''' list, bands and columns before adding new ones.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try

            ' The data source is detached first so columns can be cleared and re-created without
            ' the view reading a bound table in between.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            With GV_List

                ' This name, together with the form's name, keys the layout in Load_Grid_Layout,
                ' Save_Grid_Layout and Delete_Grid_Layout, and GV_List_PopupMenuShowing tests it
                ' as well.
                .Name = "View_Main"

                .Columns.Clear()
                .Bands.Clear()

                ' Storing all options, appearance, data settings and format rules means a restored
                ' layout also brings back colours, widths and summaries, which is why the defaults
                ' further down are applied only when no layout is found.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True

                .OptionsCustomization.AllowColumnMoving = True
                ' With sorting, filtering and grouping off, row handles 0 to DataRowCount-1 follow
                ' the table order, which is the order BTN_OK_Click walks through and writes.
                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = False

                .OptionsView.ShowFilterPanelMode = ShowFilterPanelMode.Never

                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Filter
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
                .OptionsFind.HighlightFindResults = False


                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' The grid is view-only; lines change only through the statements in BTN_OK_Click,
                ' never by editing cells.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                ' Cell selection feeds the two copy items of the row menu, which copy the selected
                ' block of cells.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                ' Starts without headers to match Copy_Headers_Enabled's initial False.
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' The row number and the two record keys sit in band 01, which starts hidden; Κωδ.
                ' Εγγραφής Είδους is the a58 key that BTN_OK_Click uses to update each original
                ' line.
                Dim Col_Num_01 As New BandedGridColumn With {.FieldName = "Α/Α", .Visible = True}
                Dim Col_Num_02 As New BandedGridColumn With {.FieldName = "Κωδ. Εγγραφής Είδους", .Visible = True}
                Dim Col_Num_03 As New BandedGridColumn With {.FieldName = "Κωδ. Εγγραφής Serial Number", .Visible = True}

                ' Hidden columns are still bound, so BTN_OK_Click can read their values with
                ' GetRowCellValue.
                Dim Col_Text_01 As New BandedGridColumn With {.FieldName = "ΜΚ Είδους", .Visible = False}
                Dim Col_Text_02 As New BandedGridColumn With {.FieldName = "Κωδ. Είδους", .Visible = True}
                Dim Col_Text_03 As New BandedGridColumn With {.FieldName = "Κωδ. Εργοστασίου", .Visible = False}
                Dim Col_Text_04 As New BandedGridColumn With {.FieldName = "Barcode", .Visible = False}
                Dim Col_Text_05 As New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
                Dim Col_Text_06 As New BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = False}
                Dim Col_Text_07 As New BandedGridColumn With {.FieldName = "Κωδ. Αποθήκης Κίνησης", .Visible = False}
                Dim Col_Text_08 As New BandedGridColumn With {.FieldName = "Αποθήκη Κίνησης", .Visible = True}
                Dim Col_Text_09 As New BandedGridColumn With {.FieldName = "ΜΚ Serial Number", .Visible = False}
                Dim Col_Text_10 As New BandedGridColumn With {.FieldName = "Serial Number", .Visible = True}
                Dim Col_Text_11 As New BandedGridColumn With {.FieldName = "Barcode ΕΟΠΥΥ", .Visible = True}
                Dim Col_Text_12 As New BandedGridColumn With {.FieldName = "Κωδ. Υποομάδας", .Visible = False}
                Dim Col_Text_13 As New BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = False}
                Dim Col_Text_14 As GridColumn = New BandedGridColumn With {.FieldName = "Κωδ. Συσκευασίας", .Visible = False}

                Dim Col_Price_01 As New BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = False}
                Dim Col_Price_02 As New BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = False}
                Dim Col_Price_03 As New BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = False}
                Dim Col_Price_04 As GridColumn = New BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = False}
                Dim Col_Price_05 As New BandedGridColumn With {.FieldName = "Ποσότητα", .Visible = True}
                Dim Col_Price_06 As New BandedGridColumn With {.FieldName = "Κωδ. Φ.Π.Α", .Visible = False}

                ' Prices show three decimals and a euro sign, e.g. 1234.5 as 1,234.500 € under
                ' en-US; the quantity below shows two decimals.
                Col_Price_01.DisplayFormat.FormatType = FormatType.Numeric
                Col_Price_01.DisplayFormat.FormatString = "#,0.000 €"

                Col_Price_02.DisplayFormat.FormatType = FormatType.Numeric
                Col_Price_02.DisplayFormat.FormatString = "#,0.000 €"

                Col_Price_03.DisplayFormat.FormatType = FormatType.Numeric
                Col_Price_03.DisplayFormat.FormatString = "#,0.000 €"

                Col_Price_04.DisplayFormat.FormatType = FormatType.Numeric
                Col_Price_04.DisplayFormat.FormatString = "#,0.000 €"

                Col_Price_05.DisplayFormat.FormatType = FormatType.Numeric
                Col_Price_05.DisplayFormat.FormatString = "#,0.00"

                Dim Col_DateTime_01 As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col_DateTime_02 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_DateTime_03 As New BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
                Dim Col_DateTime_04 As New BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}

                ' Day-first pattern with 24-hour time and seconds; the two user columns beside the
                ' dates keep plain text.
                Col_DateTime_01.DisplayFormat.FormatType = FormatType.DateTime
                Col_DateTime_01.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                Col_DateTime_03.DisplayFormat.FormatType = FormatType.DateTime
                Col_DateTime_03.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' Band 01 starts hidden. Each band's header colour, set further down, is later
                ' copied to its columns' headers.
                Dim Val_Band_01 As New GridBand With {.Caption = "Στοιχεία Πίνακα", .Name = "Στοιχεία Πίνακα", .VisibleIndex = 0, .Visible = False}
                Dim Val_Band_02 As New GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}
                Dim Val_Band_03 As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 2}

                Val_Band_01.ImageOptions.Image = My.Resources.grid_16x16
                Val_Band_02.ImageOptions.Image = My.Resources.boproduct_16x16
                Val_Band_03.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view is re-added after the ViewCollection was cleared at the top, because
                ' the restore button and FormClosing find the views to delete or save through that
                ' collection.
                Grid_List.ViewCollection.Add(GV_List)

                .Bands.AddRange({Val_Band_01, Val_Band_02, Val_Band_03})

                Val_Band_01.Columns.Add(Col_Num_01)
                Val_Band_01.Columns.Add(Col_Num_02)
                Val_Band_01.Columns.Add(Col_Num_03)

                Val_Band_02.Columns.Add(Col_Text_01)
                Val_Band_02.Columns.Add(Col_Text_02)
                Val_Band_02.Columns.Add(Col_Text_03)
                Val_Band_02.Columns.Add(Col_Text_04)
                Val_Band_02.Columns.Add(Col_Text_05)
                Val_Band_02.Columns.Add(Col_Text_06)
                Val_Band_02.Columns.Add(Col_Text_07)
                Val_Band_02.Columns.Add(Col_Text_08)
                Val_Band_02.Columns.Add(Col_Text_09)
                Val_Band_02.Columns.Add(Col_Text_10)
                Val_Band_02.Columns.Add(Col_Text_11)
                Val_Band_02.Columns.Add(Col_Text_12)
                Val_Band_02.Columns.Add(Col_Text_13)
                ' The packaging code and the four prices are read back by name below and in BTN_OK_Click.
                Val_Band_02.Columns.Add(Col_Text_14)
                Val_Band_02.Columns.Add(Col_Price_01)
                Val_Band_02.Columns.Add(Col_Price_02)
                Val_Band_02.Columns.Add(Col_Price_03)
                Val_Band_02.Columns.Add(Col_Price_04)

                Val_Band_02.Columns.Add(Col_Price_05)
                Val_Band_02.Columns.Add(Col_Price_06)

                Val_Band_03.Columns.Add(Col_DateTime_01)
                Val_Band_03.Columns.Add(Col_DateTime_02)
                Val_Band_03.Columns.Add(Col_DateTime_03)
                Val_Band_03.Columns.Add(Col_DateTime_04)

                ' Layout bytes are keyed by form name and view name; when bytes come back, the
                ' stored layout is applied over the new columns instead of the widths, colours and
                ' summaries in the other branch.
                Dim MemLay As Byte() = Load_Grid_Layout(Me.Name, .Name)

                If MemLay IsNot Nothing Then

                    Dim MemoryGridLayout As New MemoryStream(MemLay)
                    .RestoreLayoutFromStream(MemoryGridLayout)

                Else

                    ' No saved layout: apply the default band colours. Through the copy loop below
                    ' they also become the column header colours and the footer fill colour.
                    Val_Band_01.AppearanceHeader.BackColor = Color.Yellow
                    Val_Band_02.AppearanceHeader.BackColor = Color.Aquamarine
                    Val_Band_03.AppearanceHeader.BackColor = Color.LightBlue

                    ' Copies each band's colour to its columns' headers;
                    ' GV_List_CustomDrawColumnHeader uses it in the customization form and
                    ' GV_List_CustomDrawFooterCell fills footer cells with it.
                    For i As Integer = 0 To .Bands.Count - 1

                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For b As Integer = 0 To .Bands(i).Columns.Count - 1

                            .Bands(i).Columns(b).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(b).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

                        Next

                    Next

                    ' Widths are base pixels times MainForm.X_Ratio; e.g. Περιγραφή at 220 becomes
                    ' 275 with a ratio of 1.25.
                    .Columns("Α/Α").Width = 50 * MainForm.X_Ratio
                    .Columns("Κωδ. Εγγραφής Είδους").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδ. Εγγραφής Serial Number").Width = 80 * MainForm.X_Ratio

                    .Columns("Α/Α").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Εγγραφής Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Εγγραφής Serial Number").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    .Columns("ΜΚ Είδους").Width = 60 * MainForm.X_Ratio
                    .Columns("Κωδ. Είδους").Width = 60 * MainForm.X_Ratio
                    .Columns("Κωδ. Εργοστασίου").Width = 100 * MainForm.X_Ratio
                    .Columns("Barcode").Width = 90 * MainForm.X_Ratio
                    .Columns("Περιγραφή").Width = 220 * MainForm.X_Ratio
                    .Columns("Δεύτερη Περιγραφή").Width = 200 * MainForm.X_Ratio
                    .Columns("Κωδ. Αποθήκης Κίνησης").Width = 70 * MainForm.X_Ratio
                    .Columns("Αποθήκη Κίνησης").Width = 190 * MainForm.X_Ratio
                    .Columns("ΜΚ Serial Number").Width = 60 * MainForm.X_Ratio
                    .Columns("Serial Number").Width = 90 * MainForm.X_Ratio
                    .Columns("Barcode ΕΟΠΥΥ").Width = 140 * MainForm.X_Ratio
                    .Columns("Κωδ. Υποομάδας").Width = 70 * MainForm.X_Ratio
                    .Columns("Υποομάδα").Width = 100 * MainForm.X_Ratio
                    .Columns("Κωδ. Συσκευασίας").Width = 70 * MainForm.X_Ratio

                    .Columns("Τιμή Λιανικής").Width = 100 * MainForm.X_Ratio
                    .Columns("Τιμή Χονδρικής").Width = 100 * MainForm.X_Ratio
                    .Columns("Τιμή Υπερχονδρικής").Width = 100 * MainForm.X_Ratio
                    .Columns("Τιμή Κόστους").Width = 100 * MainForm.X_Ratio
                    .Columns("Ποσότητα").Width = 60 * MainForm.X_Ratio
                    .Columns("Κωδ. Φ.Π.Α").Width = 60 * MainForm.X_Ratio

                    .Columns("ΜΚ Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Barcode").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Αποθήκης Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Αποθήκη Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("ΜΚ Serial Number").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Serial Number").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Υποομάδας").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Υποομάδα").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Εργοστασίου").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Barcode ΕΟΠΥΥ").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Φ.Π.Α").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    .Columns("Ημ. Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' Footer summaries: a line count under Περιγραφή, shown e.g. as "# 12 # " for
                    ' twelve lines, and the quantity sum with two decimals. These are the only two
                    ' fields GV_List_CustomDrawFooterCell repaints.
                    .Columns("Περιγραφή").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Περιγραφή", "# {0} # "))
                    .Columns("Ποσότητα").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα", "{0:#,0.00} "))

                End If

            End With

            ' On first load View_Main does not exist yet and this binds Nothing; after the restore
            ' button it rebinds the lines already loaded.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the stored layout of every view, then rebuilds the grid, which takes its defaults
    ''' branch when no layout bytes come back. The rebuilt layout is stored again by FormClosing.
    ''' </summary>
    Private Sub BTN_Layout_Restore_ItemClick(sender As Object, e As EventArgs) Handles BTN_Layout_Restore.Click
        Try

            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            ' DoEvents lets the wait form paint its text before the layout calls run on the same
            ' thread.
            Application.DoEvents()

            ' For Each casts each element to BandedGridView, so every view in the collection must
            ' be of that type.
            For Each Single_View As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, Single_View.Name)
            Next

            Fr_Arxikopoihsh_View_Main()

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Colours band headers only inside the customization form; AllowColoring lets the band's own
    ''' BackColor show there. Drawing errors are ignored so painting carries on.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            ' Bands without a set colour keep their default look.
            If e.Info.CustomizationForm = True AndAlso e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the band handler but for column headers, whose colours come from the copy loop in
    ''' Fr_Arxikopoihsh_View_Main or from a saved layout.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            If e.Info.CustomizationForm = True AndAlso e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Row menus are replaced by copy actions; column menus of View_Main lose the customization,
    ''' filter, group-box, find and auto-filter entries, matching the options turned off when the
    ''' view is built.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Dim Single_View As GridView = TryCast(sender, GridView)

        Try

            ' Acts only on a data cell: RowHandle above -1 excludes the negative handles of
            ' special rows, and a column must be under the pointer.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                ' Καθαρισμός default επιλογών
                e.Menu.Items.Clear()

                ' The check item starts from Copy_Headers_Enabled so it shows the state chosen at
                ' the previous right-click.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

            End If

            If e.MenuType = GridMenuType.Column Then

                Dim FocViewName As String = Single_View.Name.ToString

                If FocViewName = "View_Main" Then

                    e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                    e.Menu.Remove(GridStringId.MenuColumnBandCustomization)
                    e.Menu.Remove(GridStringId.MenuColumnFilterEditor)
                    e.Menu.Remove(GridStringId.MenuColumnGroupBox)
                    e.Menu.Remove(GridStringId.MenuColumnFindFilterShow)
                    e.Menu.Remove(GridStringId.MenuColumnAutoFilterRowShow)

                End If

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints the two summary footers with a one-pixel blue frame around a fill in the column's
    ''' header colour, with bold 10-point Tahoma text.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            If e.Column.Visible = False Then Exit Sub
            If {"Περιγραφή", "Ποσότητα"}.Contains(e.Column.FieldName) = False Then Exit Sub

            ' The default drawing runs first; the fills below then paint over it.
            e.DefaultDraw()

            ' Inflate(-1, -1) shrinks the rectangle by one pixel on each side, so filling the full
            ' bounds blue and then the inner area leaves a blue border; e.g. a 100×20 cell gets a
            ' 98×18 inner fill.
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Using myFont As New Font("Tahoma", 10, FontStyle.Bold), br As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(br, r)
                e.Appearance.Font = myFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using

            ' Handled stops the grid from drawing the cell again over this painting.
            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Marks orange the visible warehouse cells whose value, as text, differs from the header
    ''' warehouse code in TXT_Apothikh_Kwd; e.g. a cell value 3 against a header code "3" stays
    ''' plain, against "-1" it turns orange.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try

            If e.Column.Visible = False Then Exit Sub
            If {"Κωδ. Αποθήκης Κίνησης", "Αποθήκη Κίνησης"}.Contains(e.Column.FieldName) = False Then Exit Sub

            If e.CellValue.ToString <> TXT_Apothikh_Kwd.Text Then
                e.Appearance.BackColor = Color.Orange
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The check item's Checked already holds the new state when this runs; it is stored in
    ''' Copy_Headers_Enabled and applied to the clipboard options of every view in the grid, so both
    ''' copy items follow it.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)

        Dim d As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)

        For i As Integer = 0 To Grid_List.Views.Count - 1

            Dim lvParent As GridView = Grid_List.Views(i)

            If d.Checked = True Then
                Copy_Headers_Enabled = True

                lvParent.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
            Else
                Copy_Headers_Enabled = False

                lvParent.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            End If

        Next

    End Sub

    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        ' The mode is set before each copy, because both copy items share one view and the mode
        ' stays as last set.
        GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
        GV_List.CopyToClipboard()
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        ' Same as the plain copy but in formatted clipboard mode.
        GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
        GV_List.CopyToClipboard()
    End Sub

    ''' <summary>
    ''' Colours the read-only status box from a33.p101, looked up by TXT_Katastash_Kwd.
    ''' ColorTranslator.FromOle reads the number as an OLE colour with red in the low byte, so e.g.
    ''' 255 gives pure red. Any exception is ignored, leaving the previous colour.
    ''' </summary>
    Private Sub TXT_Katastash_EditValueChanged(sender As Object, e As EventArgs) Handles TXT_Katastash.EditValueChanged
        Try

            Dim Color_Num As Long
            Dim sql_str As String
            sql_str = "SELECT p101 AS `Χρώμα`
                FROM [PEG_DB].a33
                WHERE nr01 = '" & EscapeSTR(TXT_Katastash_Kwd.Text) & "'
                LIMIT 1"

            Color_Num = RETURN_SINGLE_VALUE_LONG(sql_str)

            TXT_Katastash.BackColor = System.Drawing.ColorTranslator.FromOle(Color_Num)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a target store clears the target warehouse and its code first, so a warehouse of
    ''' the previously chosen store cannot stay selected, then reloads the warehouse list for the
    ''' new store.
    ''' </summary>
    Private Sub LUE_Pros_Katasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pros_Katasthma.EditValueChanged
        Try

            ' A cleared selection exits here, so the code box keeps its last value.
            If LUE_Pros_Katasthma.EditValue Is Nothing Then Exit Sub

            ' BTN_OK_Click writes this code as the header's new p0121 when it is numeric.
            TXT_Pros_Katasthma_Kwd.Text = LUE_Pros_Katasthma.EditValue.ToString

            LUE_Pros_Apothikh.EditValue = Nothing
            TXT_Pros_Apothikh_Kwd.Text = ""

            ' Φόρτωση των Αποθηκών του Καταστήματος
            If LUE_Pros_Katasthma.EditValue IsNot Nothing AndAlso IsNumeric(LUE_Pros_Katasthma.EditValue) Then

                ' Warehouses with t07p01 equal to '-1' are listed for any store, together with
                ' those tied to the chosen one.
                Dim SQL_String As String = "SELECT
                    p00             AS `Κωδ.`,
	    			p01             AS `Περιγραφή`,
                    p02             AS `Περιοχή`,
                    p7              AS `ΤΚ`,
                    p101            AS `Τίτλος`
                FROM [PEG_DB].i16
                WHERE t07p01 = '-1' OR t07p01 = '" & EscapeSTR(TXT_Pros_Katasthma_Kwd.Text) & "'
                ORDER BY p00"

                If TMP_DataSet.Tables.Contains("Apothikes_Katasthmatos") = True Then TMP_DataSet.Tables.Remove("Apothikes_Katasthmatos")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Apothikes_Katasthmatos"))

                LUE_Pros_Apothikh.Properties.DisplayMember = "Περιγραφή"
                LUE_Pros_Apothikh.Properties.ValueMember = "Κωδ."
                LUE_Pros_Apothikh.Properties.DataSource = TMP_DataSet.Tables("Apothikes_Katasthmatos")
                LUE_Pros_Apothikh.Properties.PopulateColumns()
                ' e.g. with X_Ratio 1.0 the popup is at least 600 wide and the five listed columns
                ' total 600 pixels (40+220+70+50+220).
                LUE_Pros_Apothikh.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
                LUE_Pros_Apothikh.Properties.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio
                LUE_Pros_Apothikh.Properties.Columns("Περιγραφή").Width = 220 * MainForm.X_Ratio
                LUE_Pros_Apothikh.Properties.Columns("Περιοχή").Width = 70 * MainForm.X_Ratio
                LUE_Pros_Apothikh.Properties.Columns("ΤΚ").Width = 50 * MainForm.X_Ratio
                LUE_Pros_Apothikh.Properties.Columns("Τίτλος").Width = 220 * MainForm.X_Ratio

            End If

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Pros_Katasthma_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the chosen warehouse key into TXT_Pros_Apothikh_Kwd, which BTN_OK_Click writes as
    ''' the target warehouse of the new order and its lines and as the new warehouse of the original
    ''' lines and header.
    ''' </summary>
    Private Sub LUE_Pros_Apothikh_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pros_Apothikh.EditValueChanged
        Try
            If LUE_Pros_Apothikh.EditValue Is Nothing Then Exit Sub

            TXT_Pros_Apothikh_Kwd.Text = LUE_Pros_Apothikh.EditValue.ToString

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Pros_Apothikh_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps TXT_Nea_Katastash_Kwd in step with the chosen status; BTN_OK_Click writes it to the
    ''' original header only when it is numeric and otherwise keeps the old status.
    ''' </summary>
    Private Sub LUE_Nea_Katastash_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Nea_Katastash.EditValueChanged
        Try

            If LUE_Nea_Katastash.EditValue Is Nothing Then Exit Sub

            TXT_Nea_Katastash_Kwd.Text = LUE_Nea_Katastash.EditValue.ToString

            ' BACK COLOR
            LUE_Nea_Katastash.Properties.Appearance.BackColor = ColorTranslator.FromOle(CInt(LUE_Nea_Katastash.GetColumnValue("Χρώμα")))

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Nea_Katastash_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Colours each description cell in the popup with its status colour, taking the row by
    ''' e.RowIndex straight from the Katastaseis table, so it relies on the popup listing rows in
    ''' table order.
    ''' </summary>
    Private Sub LUE_Nea_Katastash_CustomDrawCell(sender As Object, e As LookUpCustomDrawCellArgs) Handles LUE_Nea_Katastash.CustomDrawCell
        Try

            If e.Column.FieldName = "Περιγραφή" Then

                Dim i As Integer = CInt(TMP_DataSet.Tables("Katastaseis").Rows(e.RowIndex)("Χρώμα"))
                e.Appearance.BackColor = ColorTranslator.FromOle(i)

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks for lines and for a target store and warehouse, asks for confirmation, then sends
    ''' each statement in turn: the new a61 header, then per line an a62 line, an i32 row when the
    ''' line has a serial number and an update of the original a58 line, and last the a57 header
    ''' update. No transaction is opened here; an exception stops the sequence and is reported by
    ''' the catch.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try

            ' An empty line list stops here before anything is written.
            If GV_List.RowCount = 0 Then
                XtraMessageBox.Show(Me, "Η Παραγγελία δεν έχει κανένα Είδος.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The target store and warehouse must both be chosen; the new status is optional.
            If LUE_Pros_Katasthma.EditValue Is Nothing OrElse LUE_Pros_Apothikh.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα βασικά στοιχεία Παραγγελίας", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Only an explicit Yes continues; any other answer writes nothing.
            If XtraMessageBox.Show("Να Κατασκευαστεί Παραγγελία Εσωτερικής Διακίνησης για την μεταφορά των ειδών στο επιλεγμένο Κατάστημα / Αποθήκη ?",
                                    "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

            ' Find New NR01 Number
            Dim nr01 As Long = Find_New_NR01("a61")
            ' The a61 insert below lists 19 columns but spells out 13 values, each ending in a
            ' comma, so GET_REM_For_ERP_Insert has to supply the last six rem values with no
            ' trailing comma. Date and time go out as yyyy-MM-dd and HH:mm; p03 is the source
            ' warehouse of the original order, p04 the chosen target, and the rest come from the
            ' user's defaults. a62_nr01 is reassigned for each line.
            Dim a62_nr01 As Long

            ' Insert Παραγγελίας
            DATABASE_UPDATE("INSERT INTO [PEG_DB].a61 (nr01, p01, p02, p05, p03, p04, p010, p011, p012, p702, p0121, p590, p30, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (" & vbNewLine &
                            "'" & nr01 & "', " & vbNewLine &
                            "'" & Date.Today.ToString("yyyy-MM-dd") & "', " & vbNewLine &
                            "'" & Date.Now.ToString("HH:mm") & "', " & vbNewLine &
                            "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Παραστατικό").ToString) & "', " & vbNewLine &
                            "'" & EscapeSTR(TXT_Apothikh_Kwd.Text) & "', " & vbNewLine &
                            "'" & EscapeSTR(TXT_Pros_Apothikh_Kwd.Text) & "', " & vbNewLine &
                            "'" & "" & "', " & vbNewLine &
                            "'" & "" & "', " & vbNewLine &
                            "'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Σκοπός Διακίνησης").ToString, 40)) & "', " & vbNewLine &
                            "'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. όχημα").ToString, 10)) & "', " & vbNewLine &
                            "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Κατάστημα").ToString) & "', " & vbNewLine &
                            "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Κατάσταση").ToString) & "', " & vbNewLine &
                            "'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Σημειώσεις").ToString, 250)) & "', " & vbNewLine &
                            GET_REM_For_ERP_Insert() &
                            ")")

            ' Insert Ειδών Παραγγελίας

            For i As Integer = 0 To GV_List.DataRowCount - 1

                ' Per line: a new a62 key, which the line's i32 row also points to through p00;
                ' the a62 insert; the i32 insert when needed; then the original a58 line, matched
                ' by Κωδ. Εγγραφής Είδους, gets the target warehouse in vapc1 and p703 and vapcl1
                ' set to '1'.
                a62_nr01 = Find_New_NR01("a62")

                ' Builds the text stored in v160, e.g. serial A1 with EOPYY barcode B2 gives "SN:
                ' A1 (B2)", a barcode alone gives " (B2)" and neither gives ""; it is cut to 100
                ' characters on insert.
                Dim Var_SN As String = If(GV_List.GetRowCellValue(i, "Serial Number").ToString = "", "", "SN: " & GV_List.GetRowCellValue(i, "Serial Number").ToString)
                Var_SN += If(GV_List.GetRowCellValue(i, "Barcode ΕΟΠΥΥ").ToString = "", "", " (" & GV_List.GetRowCellValue(i, "Barcode ΕΟΠΥΥ").ToString & ")")

                ' Twenty values are written for 26 columns, so the six rem fields again come from
                ' GET_REM_For_ERP_Insert. Prices go out with F3 and quantity with F2 under
                ' US_Culture, e.g. 7 becomes 7.000 and 2.5 becomes 2.50; vapc1 and p03 take the
                ' line's current warehouse, p04 the chosen target and v900 the default internal
                ' status.
                DATABASE_UPDATE("INSERT INTO [PEG_DB].a62 (v108, timh2, timh3, timh4, timh1, nr01, p00, v101, v102, v160, v103, vd100, v900, v308, vapc1, vapc2, vapcl1, vapcl2, p03, p04,remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (" & vbNewLine &
                                "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Φ.Π.Α").ToString) & "', " & vbNewLine &
                                "'" & CDbl(GV_List.GetRowCellValue(i, "Τιμή Λιανικής")).ToString("F3", US_Culture.NumberFormat) & "', " & vbNewLine &
                                "'" & CDbl(GV_List.GetRowCellValue(i, "Τιμή Χονδρικής")).ToString("F3", US_Culture.NumberFormat) & "', " & vbNewLine &
                                "'" & CDbl(GV_List.GetRowCellValue(i, "Τιμή Υπερχονδρικής")).ToString("F3", US_Culture.NumberFormat) & "', " & vbNewLine &
                                "'" & CDbl(GV_List.GetRowCellValue(i, "Τιμή Κόστους")).ToString("F3", US_Culture.NumberFormat) & "', " & vbNewLine &
                                "'" & a62_nr01 & "', " & vbNewLine &
                                "'" & nr01 & "', " & vbNewLine &
                                "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Είδους").ToString) & "', " & vbNewLine &
                                "'" & EscapeSTR(String_Limit(GV_List.GetRowCellValue(i, "Περιγραφή").ToString, 100)) & "', " & vbNewLine &
                                "'" & EscapeSTR(String_Limit(Var_SN, 100)) & "', " & vbNewLine &
                                "'" & CDec(GV_List.GetRowCellValue(i, "Ποσότητα")).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Α/Α").ToString) & "', " & vbNewLine &
                                "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Κατάσταση").ToString) & "', " & vbNewLine &
                                "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Συσκευασίας").ToString) & "', " & vbNewLine &
                                "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Αποθήκης Κίνησης").ToString) & "', " & vbNewLine &
                                "'" & "-1" & "', " & vbNewLine &
                                "'" & "1" & "', " & vbNewLine &
                                "'" & "0" & "', " & vbNewLine &
                                "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Αποθήκης Κίνησης").ToString) & "', " & vbNewLine &
                                "'" & EscapeSTR(TXT_Pros_Apothikh_Kwd.Text) & "', " & vbNewLine &
                                GET_REM_For_ERP_Insert() &
                                ")")

                ' Only lines with a serial number get an i32 row: twelve columns, six explicit
                ' values, with p00 set to the new a62 key and p010 set to '4'.
                If GV_List.GetRowCellValue(i, "Serial Number").ToString <> "" Then

                    Dim i32_nr01 As Long = Find_New_NR01("i32")

                    DATABASE_UPDATE("INSERT INTO [PEG_DB].i32 (nr01, p01, p02, p00, p010, pnr01, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (" & vbNewLine &
                                    "'" & i32_nr01 & "', " & vbNewLine &
                                    "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Είδους").ToString) & "', " & vbNewLine &
                                    "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Serial Number").ToString) & "', " & vbNewLine &
                                    "'" & a62_nr01 & "', " & vbNewLine &
                                    "'4', " & vbNewLine &
                                    "'0', " & vbNewLine &
                                     GET_REM_For_ERP_Insert() & ")")

                End If

                ' Αλλαγή Κατάστασης στο Είδος της αρχικής Παραγγελίας
                DATABASE_UPDATE("UPDATE [PEG_DB].a58 SET " & vbNewLine &
                                "vapc1  = '" & EscapeSTR(TXT_Pros_Apothikh_Kwd.Text) & "', " & vbNewLine &
                                "vapcl1 = '1', " & vbNewLine &
                                "p703   = '" & EscapeSTR(TXT_Pros_Apothikh_Kwd.Text) & "', " & vbNewLine &
                                 GET_REM_For_ERP_Update() &
                                "WHERE nr01 = '" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Εγγραφής Είδους").ToString) & "'")

            Next

            ' Αλλαγή Κατάστασης στην αρχική Παραγγελία
            DATABASE_UPDATE("UPDATE [PEG_DB].a57 SET " & vbNewLine &
                                "p590  = '" & EscapeSTR(If(IsNumeric(TXT_Nea_Katastash_Kwd.Text), TXT_Nea_Katastash_Kwd.Text, TXT_Katastash_Kwd.Text)) & "', " & vbNewLine &
                                "p703  = '" & EscapeSTR(If(IsNumeric(TXT_Pros_Apothikh_Kwd.Text), TXT_Pros_Apothikh_Kwd.Text, TXT_Apothikh_Kwd.Text)) & "', " & vbNewLine &
                                "p0121 = '" & EscapeSTR(If(IsNumeric(TXT_Pros_Katasthma_Kwd.Text), TXT_Pros_Katasthma_Kwd.Text, TXT_Katasthma_Kwd.Text)) & "', " & vbNewLine &
                                GET_REM_For_ERP_Update() &
                                "WHERE nr01 = '" & Do_Edit_ID & "'")

            ' By now the a57 header has taken the new status, warehouse and store, each only when
            ' its code is numeric and otherwise the code loaded with the order; e.g. with no new
            ' status chosen TXT_Nea_Katastash_Kwd is empty and p590 keeps the old code. Both
            ' updates append GET_REM_For_ERP_Update straight before WHERE, so it must close the
            ' SET list itself.
            XtraMessageBox.Show(Me, "Δημιουργήθηκε η Παραγγελία με Μοναδικό Κωδικό" & vbNewLine &
                                    "(ΜΚ)  #" & nr01 & "#" & vbNewLine & vbNewLine &
                                    "Παρακαλώ προχωρήστε σε τιμολόγηση της Παραγγελίας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Setting DialogResult closes a form shown with ShowDialog and returns OK to the
            ' caller.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Also reached from Load's failure paths through PerformClick.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves each view's layout under the form and view names whenever the form closes, including
    ''' after a failed load; a failure on one view is ignored so the others are still saved.
    ''' </summary>
    Private Sub Paraggelies_Allagh_Katasthma_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        For Each Single_View As Object In Grid_List.ViewCollection
            Try
                Dim mStream As New System.IO.MemoryStream
                ' TryCast yields Nothing for a view of another type, so the call throws and the
                ' catch skips that view.
                TryCast(Single_View, BandedGridView).SaveLayoutToStream(mStream)
                Save_Grid_Layout(Me.Name, TryCast(Single_View, BandedGridView).Name, mStream.ToArray())
            Catch ex As Exception
            End Try
        Next
    End Sub

End Class
