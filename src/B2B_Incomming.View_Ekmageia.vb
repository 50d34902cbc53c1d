' Builds a read-only banded grid view for impression rows and loads the data that feeds it.
' Fr_Arxikopoihsh_View_Ekmageia creates the view's bands and columns, registers it with Grid_List,
' and then either restores a saved layout or applies default styling. Fr_Load_SQL_Query runs four
' queries and stores the results as four tables in TMP_DataSet. It binds the orders table to
' Grid_List and links the tables with three DataRelations: orders to entries by order code, and
' entries to both the earpiece and impression tables by entry code. The view's column FieldNames
' match the impression query's aliases, so the grid binds those fields by name.
' BTN_Refresh_Grid_ItemClick reruns the load behind a wait form.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen

Partial Public Class B2B_Incomming
    Inherits XtraForm

#Region "GV_List View"

    ''' <summary>
    ''' Rebuilds View_Ekmageia from scratch. It creates eight columns under two bands, adds the view
    ''' to Grid_List.ViewCollection, and then styles the view from the saved layout or from
    ''' defaults. Any exception is shown in a message box after the wait form is closed, so a failed
    ''' setup never throws to the caller.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Ekmageia()

        Try


            With View_Ekmageia
                .Name = "View_Ekmageia"
                .ViewCaption = "Χαρακτηριστικά Εκμαγείου"

                ' Clearing columns and bands first lets the bands and columns below be created
                ' fresh, without leftovers from an earlier setup of the same view.
                .Columns.Clear()
                .Bands.Clear()

                ' These flags decide what a saved layout holds: options, column appearance, visual
                ' options, appearance, data settings and format rules. A restored layout therefore
                ' brings back the whole look, not just column positions.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True

                ' Appearance
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True

                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Users may sort and move columns, but filtering and grouping are off. The group
                ' footer mode set below has no visible effect while grouping stays disabled.
                .OptionsCustomization.AllowFilter = False

                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways


                ' Auto width is off so the scaled widths set in the default branch are kept as
                ' given. Columns wider than the grid then scroll horizontally instead of
                ' shrinking.
                .OptionsView.ColumnAutoWidth = False
                ' Rows grow to fit their content, which lets the picture cells show at their full
                ' height.
                .OptionsView.RowAutoHeight = True

                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

                .OptionsView.ShowFooter = False
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True


                ' Menu
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False


                ' Options Find
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = CType(1, DevExpress.Data.Filtering.FindPanelParserKind)


                ' Non Editable View
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' The view is read-only, but cell multi-select is still on. Users can select a
                ' block of cells and copy it to the clipboard without the column header row.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True


                ' Multi Select
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update


                ' Columns
                Dim column_AA As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' Each FieldName equals an alias in the impression query built in
                ' Fr_Load_SQL_Query, such as `Κωδ. Παραγγελίας` and `Κωδ. Εκμαγείου`. Renaming an
                ' alias on either side breaks the binding for that column.
                Dim column_ID_Paraggelias As New BandedGridColumn With {.FieldName = "Κωδ. Παραγγελίας", .Visible = True}
                Dim column_ID_Eggrafhs As New BandedGridColumn With {.FieldName = "Κωδ. Εγγραφής", .Visible = True}
                Dim column_Typos_Eikonas As New BandedGridColumn With {.FieldName = "Κωδ. Εικόνας", .Visible = False}
                ' No query returns a field named "Εικόνα", so this column is unbound with type
                ' Object. Its values come through the grid's unbound-data mechanism, not from the
                ' data source, and Grid_PictureEdit draws them. The hidden `Κωδ. Εικόνας` column
                ' next to it carries the picture value from the query, which is -1 when no type
                ' matched.
                Dim column_Typos_Eikonas_Picture As New BandedGridColumn With {.FieldName = "Εικόνα", .Visible = True, .ColumnEdit = Grid_PictureEdit, .UnboundType = DevExpress.Data.UnboundColumnType.Object}
                Dim column_Ekmageio As New BandedGridColumn With {.FieldName = "Κωδ. Εκμαγείου", .Visible = False}
                Dim column_Ekmageio_Pwn_Grammaton As New BandedGridColumn With {.FieldName = "Εκμαγείο (Από Παραγγελία)", .Visible = True}
                Dim column_Ekmageio_Setting As New BandedGridColumn With {.FieldName = "Εκμαγείο (Από Ρυθμίσεις)", .Visible = True}

                ' Declare Bands
                Dim Band_Main As New GridBand With {.Caption = "Βασικά Στοιχεία Πίνακα", .Name = "Βασικά Στοιχεία Πίνακα", .Visible = False, .VisibleIndex = 0}
                Dim Band_Characteristics As New GridBand With {.Caption = "Χαρακτηριστικά", .Name = "Χαρακτηριστικά", .VisibleIndex = 1}
                Band_Main.ImageOptions.Image = My.Resources.grid_16x16
                Band_Characteristics.ImageOptions.Image = My.Resources.tag_16x16


                ' Add View On Grid
                Grid_List.ViewCollection.Add(View_Ekmageia)

                ' Bands 
                .Bands.AddRange(New GridBand() {Band_Main, Band_Characteristics})


                ' Add Columns At Bands
                Band_Characteristics.Columns.Add(column_Typos_Eikonas)
                ' The order in which columns are added sets their order inside each band. The two
                ' picture columns therefore come first under the characteristics band.
                Band_Characteristics.Columns.Add(column_Typos_Eikonas_Picture)
                Band_Main.Columns.Add(column_AA)
                Band_Main.Columns.Add(column_ID_Paraggelias)
                Band_Main.Columns.Add(column_ID_Eggrafhs)
                Band_Characteristics.Columns.Add(column_Ekmageio)
                Band_Characteristics.Columns.Add(column_Ekmageio_Pwn_Grammaton)
                Band_Characteristics.Columns.Add(column_Ekmageio_Setting)


                ' Load GridView Settings
                Dim GridLayout_Array() As Byte = Mod_SQL_Functions.Load_Grid_Layout(Name, .Name)
                ' The layout is looked up by the form's Name together with the view's name. When
                ' bytes come back, RestoreLayoutFromStream applies them to the columns just
                ' created, matching them by name. Because the stored options include appearance,
                ' the default styling in the Else branch runs only when nothing has been saved.
                If GridLayout_Array IsNot Nothing Then
                    Dim GridLayout_MemoryStream = New MemoryStream(GridLayout_Array)
                    .RestoreLayoutFromStream(GridLayout_MemoryStream)
                Else

                    ' Band colours must be set before the loop below, because the loop copies each
                    ' band's header colour onto its own columns.
                    Band_Main.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_Characteristics.AppearanceHeader.BackColor = Color.SkyBlue


                    For j As Integer = 0 To .Bands.Count - 1
                        .Bands(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(j).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For k1 As Integer = 0 To .Bands(j).Columns.Count - 1
                            ' Column headers take their band's colour. Every column in the main
                            ' band gets the main band colour, and every column in the
                            ' characteristics band gets the other.
                            .Bands(j).Columns(k1).AppearanceHeader.BackColor = .Bands(j).AppearanceHeader.BackColor
                            .Bands(j).Columns(k1).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    ' Columns Width
                    .Columns("Κωδ.").Width = CInt(80 * MainForm.X_Ratio)
                    ' Widths scale with MainForm.X_Ratio, and CInt rounds to the nearest integer
                    ' with ties going to the even value. For example, a ratio of 1.25 gives 80 ×
                    ' 1.25 = 100, while 170 × 1.25 = 212.5 becomes 212.
                    .Columns("Κωδ. Παραγγελίας").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Κωδ. Εγγραφής").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Κωδ. Εικόνας").Width = CInt(60 * MainForm.X_Ratio)
                    .Columns("Εικόνα").Width = CInt(100 * MainForm.X_Ratio)
                    .Columns("Κωδ. Εκμαγείου").Width = CInt(60 * MainForm.X_Ratio)
                    .Columns("Εκμαγείο (Από Παραγγελία)").Width = CInt(170 * MainForm.X_Ratio)
                    .Columns("Εκμαγείο (Από Ρυθμίσεις)").Width = CInt(170 * MainForm.X_Ratio)


                    ' Set Columns Aligment 
                    .Columns("Κωδ. Εικόνας").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    ' Only the characteristics columns are centred; the key columns keep the
                    ' default alignment.
                    .Columns("Εικόνα").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Εκμαγείου").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Εκμαγείο (Από Παραγγελία)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Εκμαγείο (Από Ρυθμίσεις)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                End If

            End With

        Catch ex As Exception
            ' The wait form is closed before the message box so the error is not hidden behind it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Akoustika)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


#End Region

    ''' <summary>
    ''' Shows the wait form only if it is not already visible, reloads every table through
    ''' Fr_Load_SQL_Query, and then closes the form. Fr_Load_SQL_Query catches its own exceptions
    ''' and closes the wait form itself. So the Catch here mainly sees failures from the wait form
    ''' calls, and the close above is guarded because the form may already be gone.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' Create SQL Query
            Fr_Load_SQL_Query()

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Builds four SELECT statements from templates that contain placeholder tokens: orders, order
    ''' entries, earpiece characteristics and impression characteristics. It replaces each token,
    ''' reloads each result into TMP_DataSet under a fixed table name, binds the orders table to
    ''' Grid_List, and then rebuilds the parent–child relations between the tables. Errors are
    ''' reported in a message box and not rethrown. As a result, the tables loaded before a failure
    ''' stay in the DataSet, and the relations may be missing.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()

        Try

            ' Create SQL Query
            Query_GV_List = "SELECT
                    paraggelies.nr01                                                                        AS `Κωδ.`,
                    paraggelies.aa_paraggelias_pelath                                                       AS `Α/Α Παραγγελίας Πελάτη`,
                    CAST(CONCAT(paraggelies.Hm_Kataxwrhshs, ' ', paraggelies.Wra_Kataxwrhshs) AS DATETIME)  AS `Ημ. Προσθήκης`,
                    paraggelies.type                                                                        AS `Τύπος`,
                    ''                                                                                      AS `Τμήμα`,
                    ''                                                                                      AS `Κατάσταση`,
                    IFNULL(a01.nr01, -1)                                                                    AS `Κωδ. Πελάτη`,
                    IFNULL(a01.p19, '')                                                                     AS `Στοιχεία Πελάτη`,
                    IFNULL(katasthmata.p01, -1)                                                             AS `Κωδ. Elledor`,
                    IFNULL(katasthmata.tit_line1, '')                                                       AS `Κατάστημα Elledor`,
                    astheneis.nr01                                                                          AS `Κωδ. Ασθενούς`,
                    CONCAT(astheneis.Epwnymo, ' ', astheneis.Onoma)                                         AS `Όνομα Ασθενούς`,
                    CONCAT(astheneis.Thl_Stathero, ' / ', astheneis.Thl_Kinhto, ' / ', astheneis.email)     AS `Επικοινωνία Ασθενούς`,
                    astheneis.Hm_Gennhshs                                                                   AS `Ημ. Γέννησης Ασθενούς`,
                    TIMESTAMPDIFF(YEAR, date(astheneis.hm_gennhshs), CURDATE())                             AS `Ηλικία Ασθενούς`,
                    CONCAT(doctors.epwnymo, ' ', doctors.onoma)                                             AS `Γιατρός Ασθενούς`,

                    CAST(CONCAT(paraggelies.remfdate, ' ', paraggelies.remftime) AS DATETIME)               AS `Ημ. Καταχώρησης`,
                    paraggelies.remfuser                                                                    AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(paraggelies.remdate, ' ', paraggelies.remtime) AS DATETIME)                 AS `Ημ. Τελευταίας Τροποποίησης`,
                    paraggelies.remuser                                                                     AS `Χρήστης Τελευταίας Τροποποίησης`




                    FROM [DEM_DB].m1_b2b_paraggelies    AS `paraggelies`                                                            /* Παραγγελιεσ B2B */
                    LEFT JOIN [PEG_DB].a01                                  ON paraggelies.id_synergath     = a01.nr01              /* Πελάτες Pegasus */
                    LEFT JOIN [PEG_DB].t07              AS `katasthmata`    ON paraggelies.id_katasthmatos  = katasthmata.p01       /* Καταστήματα Peg ERP */
                    LEFT JOIN [DEM_DB].m1_b2b_astheneis AS `astheneis`      ON paraggelies.id_asthenh       = astheneis.nr01        /* Σύνδεση με Ασθενείς */
                    LEFT JOIN [DEM_DB].m1_doctors       AS `doctors`        ON astheneis.nr01_giatrou       = doctors.nr01          /* Σύνδεση με Γιατρούς */

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

            ' Add Necessary Filter
            Dim Query As String = Query_GV_List
            ' The template stays in Query_GV_List with its tokens intact, and only the local copy
            ' is filled in. WHERE, HAVING and GROUP are emptied, so every order is returned. ORDER
            ' BY uses the `Ημ. Προσθήκης` alias, which is built from the entry date and time
            ' joined with a space and cast to DATETIME.
            Query = Query.Replace("[%%WHERE%%]", "")
            Query = Query.Replace("[%%HAVING%%]", "")
            Query = Query.Replace("[%%GROUP%%]", "")
            Query = Query.Replace("[%%ORDER%%]", "ORDER BY `Ημ. Προσθήκης`")


            ' Eggrafes
            Dim Eggrafes_SQl As String = "SELECT

                    eggrafes.nr01               AS `Κωδ.`,
                    eggrafes.id_paraggelias     AS `Κωδ. Παραγγελίας`,

                    eggrafes.mk_eidous          AS `ΜΚ Είδους`,
                    i00.pno                     AS `Κωδ. Είδους`,
                    eggrafes.perigrafh_eidous   AS `Περιγραφή Είδους (Από Παραγγελία)`,
                    i00.name                    AS `Περιγραφή Είδους (Από Αποθήκη)`,
                    i00.p9000                   AS `Περιγραφή 2 Είδους (Από Αποθήκη)`,
                    i22.p00                     AS `Υποομάδα Είδους`,

                    eggrafes.posothta           AS `Ποσότητα`,
                    eggrafes.timh               AS `Τιμή Μονάδος`,
                    0                           AS `Έκπτωση`,
                    eggrafes.meriko_synolo      AS `Μερικό Σύνολο`,
                    eggrafes.fpa                AS `Φ.Π.Α`,
                    eggrafes.teliko_synolo      AS `Τελικό Σύνολο`
                    

                FROM [DEM_DB].m1_b2b_paraggelies_eggrafes AS `eggrafes`
                LEFT JOIN [PEG_DB].i00                                      ON eggrafes.mk_eidous   = i00.nr01  /* Αποθήκη Pegasus */
                LEFT JOIN [PEG_DB].i22                                      ON i00.p9902            = i22.nr01  /* Υποομάδες Ειδών */

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"
            ' Add Necessary Filter
            Dim Query_Eggrafes As String = Eggrafes_SQl
            ' Entries get no filter and no ordering, so all entries of all orders load. Row order
            ' is whatever the server returns.
            Query_Eggrafes = Query_Eggrafes.Replace("[%%WHERE%%]", "")
            Query_Eggrafes = Query_Eggrafes.Replace("[%%HAVING%%]", "")
            Query_Eggrafes = Query_Eggrafes.Replace("[%%GROUP%%]", "")
            Query_Eggrafes = Query_Eggrafes.Replace("[%%ORDER%%]", "")


            ' Akoustika
            Dim Akoustika_SQl As String = "SELECT
                akoustika.nr01              AS `Κωδ.`,
                akoustika.id_paraggelias    AS `Κωδ. Παραγγελίας`,
                akoustika.id_eggrafhs       AS `Κωδ. Εγγραφής`,
                akoustika.styl              AS `Στυλ`,
                akoustika.id_ylikou         AS `Κωδ. Υλικού`,
                akoustika.yliko             AS `Υλικό (Από Παραγγελία)`,
                IFNULL(ylika.name, '')      AS `Υλικό (Από Ρυθμίσεις)`,
                akoustika.id_xrwmatos       AS `Κωδ. Χρώματος`,
                akoustika.xrwma             AS `Χρώμα (Από Παραγγελία)`,
                IFNULL(xrwmata.name, '')    AS `Χρώμα (Από Ρυθμίσεις)`,
                akoustika.id_vent           AS `Κωδ. Vent`,
                akoustika.vent              AS `Vent (Από Παραγγελία)`,
                vent.name                   AS `Vent (Από Ρυθμίσεις)`

                FROM [DEM_DB].m1_b2b_paraggelies_eggrafes_akoustika AS `akoustika`                                                  /* Χαρακτηριστικά Είδους Ακουστικού */
                LEFT JOIN [DEM_DB].m1_akoustika_ylika               AS `ylika`      ON akoustika.id_ylikou      = ylika.nr01        /* Υλικά Κατασκευής */
                LEFT JOIN [DEM_DB].m1_akoustika_colors              AS `xrwmata`    ON akoustika.id_xrwmatos    = xrwmata.nr01      /* Χρώματα Κατασκευής */
                LEFT JOIN [DEM_DB].m1_akoustika_vent                AS `vent`       ON akoustika.id_vent        = vent.nr01         /* Vent Κατασκευής */

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

            ' Add Necessary Filter
            Dim Query_Akoustika As String = Akoustika_SQl
            ' The earpiece query is also unfiltered. Its `Κωδ. Εγγραφής` column is what links each
            ' row to its entry below.
            Query_Akoustika = Query_Akoustika.Replace("[%%WHERE%%]", "")
            Query_Akoustika = Query_Akoustika.Replace("[%%HAVING%%]", "")
            Query_Akoustika = Query_Akoustika.Replace("[%%GROUP%%]", "")
            Query_Akoustika = Query_Akoustika.Replace("[%%ORDER%%]", "")

            ' Ekmageia
            Dim Ekmageia_SQl As String = "SELECT
                ekmageia.nr01               AS `Κωδ.`,
                ekmageia.id_paraggelias     AS `Κωδ. Παραγγελίας`,
                ekmageia.id_eggrafhs        AS `Κωδ. Εγγραφής`,
                IFNULL(typoi.picture, -1)   AS `Κωδ. Εικόνας`,
                ekmageia.id_ekmageiou       AS `Κωδ. Εκμαγείου`,
                ekmageia.ekmageio           AS `Εκμαγείο (Από Παραγγελία)`,
                IFNULL(typoi.name, '')      AS `Εκμαγείο (Από Ρυθμίσεις)`

                FROM [DEM_DB].m1_b2b_paraggelies_eggrafes_ekmageia  AS `ekmageia`                                                   /* Χαρακτηριστικά Είδους Εκμαγείου */
                LEFT JOIN [DEM_DB].m1_akoustika_typoi               AS `typoi`      ON ekmageia.id_ekmageiou      = typoi.nr01      /* Τύποι Εκμαγείων Κατασκευής */

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

            ' Add Necessary Filter
            Dim Query_Ekmageia As String = Ekmageia_SQl
            ' The impression query is also unfiltered. IFNULL returns -1 for the picture code and
            ' an empty name when no type row matches `id_ekmageiou`.
            Query_Ekmageia = Query_Ekmageia.Replace("[%%WHERE%%]", "")
            Query_Ekmageia = Query_Ekmageia.Replace("[%%HAVING%%]", "")
            Query_Ekmageia = Query_Ekmageia.Replace("[%%GROUP%%]", "")
            Query_Ekmageia = Query_Ekmageia.Replace("[%%ORDER%%]", "")


            ' Constraints and relations from the previous load are cleared before any table is
            ' removed. A DataSet refuses to remove a table that still takes part in a relation or
            ' constraint. Clearing also means the relation names added at the end do not clash
            ' with the old ones.
            For i As Integer = 0 To TMP_DataSet.Tables.Count - 1
                TMP_DataSet.Tables(i).Constraints.Clear()
            Next
            TMP_DataSet.Relations.Clear()

            ' Main
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            ' The orders table is rebuilt and bound first, and the grid is refreshed right away.
            ' The child tables and relations are added afterwards, on the same DataSet instance.
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query, "View_Main"))
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
            GV_List.RefreshData()

            ' Eggrafes
            If TMP_DataSet.Tables.Contains("View_Eggrafes") Then TMP_DataSet.Tables.Remove("View_Eggrafes")
            ' Each child table is removed by name and loaded again, so a refresh replaces the old
            ' rows instead of appending to them.
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query_Eggrafes, "View_Eggrafes"))
            ' Akoustika
            If TMP_DataSet.Tables.Contains("View_Akoustika") Then TMP_DataSet.Tables.Remove("View_Akoustika")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query_Akoustika, "View_Akoustika"))
            ' Ekmageia
            If TMP_DataSet.Tables.Contains("View_Ekmageia") Then TMP_DataSet.Tables.Remove("View_Ekmageia")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query_Ekmageia, "View_Ekmageia"))

            ' Add Relations
            TMP_DataSet.Relations.Add("Level_Eggrafes", TMP_DataSet.Tables("View_Main").Columns("Κωδ."), TMP_DataSet.Tables("View_Eggrafes").Columns("Κωδ. Παραγγελίας"))
            ' Relations.Add with only a name and two columns also creates constraints. The parent
            ' column gets a unique constraint, and the child column gets a foreign key. For
            ' example, an entry whose order code is 17 needs an order row whose `Κωδ.` is 17. A
            ' child row with no parent, or a duplicate parent code, makes Add throw, and the Catch
            ' below handles it. The earpiece and impression relations share one parent column,
            ' `View_Eggrafes.Κωδ.`.
            TMP_DataSet.Relations.Add("Level_Akoustika", TMP_DataSet.Tables("View_Eggrafes").Columns("Κωδ."), TMP_DataSet.Tables("View_Akoustika").Columns("Κωδ. Εγγραφής"))
            TMP_DataSet.Relations.Add("Level_Ekmageia", TMP_DataSet.Tables("View_Eggrafes").Columns("Κωδ."), TMP_DataSet.Tables("View_Ekmageia").Columns("Κωδ. Εγγραφής"))

        Catch ex As Exception
            ' The wait form is closed here as well, because callers such as the refresh button may
            ' have opened it before calling this method.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
