Imports DevExpress.XtraEditors

Partial Public Class Doctors_Report
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds GV_List from scratch as a banded, read-only view of the movement rows. It creates
    ''' the columns and bands in code, then either restores the layout saved under this form's and
    ''' view's names or applies default widths, colors and summaries. Cell-merge flags are set after
    ''' that choice, so they apply either way. Any exception is caught and shown in a message box.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            'ΕΜΦΑΝΙΣΗ - ΑΡΧΙΚΟΠΟΙΗΣΗ ΠΡΟΒΟΛΗΣ GRID
            Grid_List.DataSource = Nothing
            ' Detaching the data source and clearing the view collection first lets the method run
            ' again without stale columns or bindings. GV_List is added back to the collection
            ' further down.
            Grid_List.ViewCollection.Clear()
            ' The view name set here is the key passed to Load_Grid_Layout. Renaming it would stop
            ' any layout already saved under "View_Main" from being found.
            With GV_List
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()

                'Αποθήκευση αλλαγών χρήστη στις ρυθμίσεις του GV
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                ' These flags widen what the view's layout covers, so a stored layout holds data
                ' settings and format rules as well as column appearance.
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                'Ρυθμίσεις εμφάνισης
                .Appearance.FocusedRow.ForeColor = Color.Blue

                'Ρυθμίσεις εμφάνισης Μενού Πεδίου Αναζήτησης
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                'Ρυθμίσεις εμφάνισης εσωτερικού πλαισίου
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                ' With auto width off, columns keep the widths set below instead of being squeezed
                ' to fit the grid. RowAutoHeight lets rows grow to fit multi-line comment text.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers, which hold the group summaries defined below, are shown only for
                ' groups that are expanded.
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                ' Merging is turned on for the whole view, but the loop at the end of the method
                ' allows it only for the three doctor columns.
                .OptionsView.AllowCellMerge = True

                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                ' The footer and summary menus are disabled, so users cannot change the summaries
                ' defined in code.
                .OptionsMenu.EnableFooterMenu = False

                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter

                'Ρυθμίσεις Λειτουργίας Grid
                .OptionsBehavior.Editable = False
                ' The grid is display-only. Multi-cell selection exists for copying, and headers
                ' are left out of copied text.
                .OptionsBehavior.ReadOnly = True

                'Ρυθμίσεις Επιλολής Περιεχομένου 
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

                'Ρυθμίσεις Αντιγραφής Δεδομένων
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

                'Ορισμός στηλών
                Dim KwdikosEpisthmona_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Επιστήμονα", .Visible = True}
                Dim StoixeiaEpisthmona_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Στοιχεία Επιστήμονα", .Visible = True}
                Dim KwdikosKatastimatos_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κατάστημα Εξυπηρέτησης", .Visible = True}

                Dim KwdikosKinhsh_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Κίνησης", .Visible = True}
                Dim HmerominiaKinhsh_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                Dim PelathsAsthenhs_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ασθενής / Πελάτης", .Visible = True}
                Dim Typos_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος", .Visible = True}
                Dim Temaxia_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τεμάχια", .Visible = True}
                ' The comment column uses the form's Grid_Memo editor instead of the default text
                ' editor.
                Dim sxolia_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Σχόλια Κίνησης", .Visible = True, .ColumnEdit = Grid_Memo}
                Dim Xreosh_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρέωση", .Visible = True}
                Dim Pistwsh_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Πίστωση", .Visible = True}

                HmerominiaKinhsh_GC.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                HmerominiaKinhsh_GC.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                ' Amounts are shown with two decimals and a euro sign, using the current culture's
                ' separators. For example, 1234.5 is shown as 1,234.50 € under an English culture.
                Xreosh_GC.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Xreosh_GC.DisplayFormat.FormatString = "#,0.00 €"
                Pistwsh_GC.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Pistwsh_GC.DisplayFormat.FormatString = "#,0.00 €"

                Dim HmerominiaDhmiourgias_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim XristisDhmiourgias_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim HmerominiaEpanallagis_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim XristisEpanalaghs_GC As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}

                HmerominiaDhmiourgias_GC.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                HmerominiaDhmiourgias_GC.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                HmerominiaEpanallagis_GC.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                HmerominiaEpanallagis_GC.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                'Ορισμός Bands 
                Dim StoixeiaEpisthmona_GB As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Επιστήμονα", .Name = "Στοιχεία Επιστήμονα", .VisibleIndex = 0}
                Dim StoixeiaKinhshs_GB As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Κίνησης", .Name = "Στοιχεία Κίνησης", .VisibleIndex = 1}
                ' The record-audit band starts hidden. Its four columns stay available to the user
                ' through the restored or customized layout.
                Dim StoixeiaEggrafhs_GB As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .Visible = False, .VisibleIndex = 2}

                StoixeiaEpisthmona_GB.ImageOptions.Image = My.Resources.tag_16x16
                StoixeiaKinhshs_GB.ImageOptions.Image = My.Resources.boproductgroup_16x16
                StoixeiaEggrafhs_GB.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view is put back into the grid's collection before bands and columns are
                ' attached, so they belong to a registered view.
                Grid_List.ViewCollection.Add(GV_List)

                ' Bands must be in the view before columns are added to them, because each
                ' column's band decides where it appears.
                .Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {StoixeiaEpisthmona_GB, StoixeiaKinhshs_GB, StoixeiaEggrafhs_GB})

                'Προσθήκη στηλών στον δίσκο
                StoixeiaEpisthmona_GB.Columns.Add(KwdikosEpisthmona_GC)
                StoixeiaEpisthmona_GB.Columns.Add(StoixeiaEpisthmona_GC)
                StoixeiaEpisthmona_GB.Columns.Add(KwdikosKatastimatos_GC)

                StoixeiaKinhshs_GB.Columns.Add(KwdikosKinhsh_GC)
                StoixeiaKinhshs_GB.Columns.Add(HmerominiaKinhsh_GC)
                StoixeiaKinhshs_GB.Columns.Add(PelathsAsthenhs_GC)
                StoixeiaKinhshs_GB.Columns.Add(Typos_GC)
                StoixeiaKinhshs_GB.Columns.Add(Temaxia_GC)
                StoixeiaKinhshs_GB.Columns.Add(sxolia_GC)
                StoixeiaKinhshs_GB.Columns.Add(Xreosh_GC)
                StoixeiaKinhshs_GB.Columns.Add(Pistwsh_GC)

                StoixeiaEggrafhs_GB.Columns.Add(HmerominiaDhmiourgias_GC)
                StoixeiaEggrafhs_GB.Columns.Add(XristisDhmiourgias_GC)
                StoixeiaEggrafhs_GB.Columns.Add(HmerominiaEpanallagis_GC)
                StoixeiaEggrafhs_GB.Columns.Add(XristisEpanalaghs_GC)

                'Έλεγχος αν υπάρχουν ρυθμίσεις αποθηκευμένες
                Dim SQL_Temp_Layout As Byte() = Load_Grid_Layout(Me.Name, .Name)

                ' Load_Grid_Layout returns Nothing when no layout is stored for this form and
                ' view. In that case the defaults below are applied; otherwise none of the widths,
                ' colors or summaries in the Else branch are set here.
                If Not SQL_Temp_Layout Is Nothing Then
                    'Επαναφορά προηγούμενων ρυθμίσεων
                    Dim LoadLayoutMemoryStream As New IO.MemoryStream(SQL_Temp_Layout)
                    ' The restore runs after every column exists, so the saved settings can be
                    ' matched to columns by name.
                    .RestoreLayoutFromStream(LoadLayoutMemoryStream)
                Else
                    'Αρχικές Ρυθμίσεις 
                    StoixeiaEpisthmona_GB.AppearanceHeader.BackColor = Color.Aquamarine
                    ' Band colors are set before the loop below, because the loop copies each
                    ' band's color onto its columns' headers.
                    StoixeiaKinhshs_GB.AppearanceHeader.BackColor = Color.SkyBlue
                    StoixeiaEggrafhs_GB.AppearanceHeader.BackColor = Color.PaleTurquoise

                    ' For every band, the header is centered and made bold. Each of its column
                    ' headers takes the band's back color and is centered too.
                    For i As Integer = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For f As Integer = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns(f).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(f).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next
                    Next

                    ' Default widths are scaled by MainForm.X_Ratio. For example, a ratio of 1.5
                    ' turns the 200 set for the doctor name into 300.
                    .Columns("Κωδ. Επιστήμονα").Width = 70 * MainForm.X_Ratio
                    .Columns("Στοιχεία Επιστήμονα").Width = 200 * MainForm.X_Ratio
                    .Columns("Κατάστημα Εξυπηρέτησης").Width = 160 * MainForm.X_Ratio

                    .Columns("Κωδ. Κίνησης").Width = 80 * MainForm.X_Ratio
                    .Columns("Ημερομηνία").Width = 120 * MainForm.X_Ratio
                    .Columns("Ασθενής / Πελάτης").Width = 200 * MainForm.X_Ratio
                    .Columns("Τύπος").Width = 100 * MainForm.X_Ratio
                    .Columns("Τεμάχια").Width = 80 * MainForm.X_Ratio
                    .Columns("Σχόλια Κίνησης").Width = 350 * MainForm.X_Ratio
                    .Columns("Χρέωση").Width = 110 * MainForm.X_Ratio
                    .Columns("Πίστωση").Width = 110 * MainForm.X_Ratio

                    .Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    'Άθροισμα 
                    .Columns("Κωδ. Κίνησης").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ. Κίνησης", "# {0} # "))
                    ' Footer totals show a row count and sums of pieces, charges and credits. For
                    ' example, 15 rows give "# 15 # " under the movement code column, and a charge
                    ' total of 1234.5 gives "1,234.50 € " under an English culture.
                    .Columns("Τεμάχια").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τεμάχια", "{0:0,#.##} Τεμ. "))
                    .Columns("Χρέωση").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Χρέωση", "{0:0,#.00} € "))
                    .Columns("Πίστωση").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πίστωση", "{0:0,#.00} € "))


                    ' Group summaries are cleared before being added, so a rebuild does not stack
                    ' duplicates. Each one is tied to its column, so it is shown under that column
                    ' in the group footer.
                    .GroupSummary.Clear()
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ. Κίνησης", .Columns("Κωδ. Κίνησης"), " # {0} # "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τεμάχια", .Columns("Τεμάχια"), "{0:0,#.##} Τεμ. "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Χρέωση", .Columns("Χρέωση"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πίστωση", .Columns("Πίστωση"), "{0:0,#.00} € "))

                End If

                ' Merging is first forbidden for every column, then allowed only for the code,
                ' name and store of the doctor. Adjacent rows for the same doctor therefore show
                ' one merged cell, while movement values stay separate. This runs after the layout
                ' branch, so it overrides whatever a restored layout held.
                For c As Integer = 0 To .Columns.Count - 1
                    .Columns(c).OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
                Next

                With .Columns("Κωδ. Επιστήμονα")
                    .OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                End With
                With .Columns("Στοιχεία Επιστήμονα")
                    .OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                End With
                With .Columns("Κατάστημα Εξυπηρέτησης")
                    .OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
                End With


            End With

        Catch ex As Exception
            ' The message includes the inner exception text only when there is one.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & ControlChars.NewLine & _
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), _
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Refresh reruns the query with the current filter values and rebinds the grid.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Fr_Load_SQL_Query()
    End Sub

    ''' <summary>
    ''' Builds the SQL from a text template by replacing placeholders with values from the form's
    ''' editors. It then loads the result into the "Economics" table of TMP_DataSet and binds the
    ''' grid to it. Column aliases in the SELECT must match the FieldNames created in
    ''' Fr_Arxikopoihsh_View_Main.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()

        'Δήλωση Μεταβλητών 
        Try

            ' Dates are written as yyyy/MM/dd text and compared against p01_date, with both bounds
            ' inclusive. Popup_Pelates.Tag supplies the doctor code list. When it is empty, "''"
            ' is used so the IN clause stays syntactically valid. The [DEM_DB] and [PEG_DB]
            ' markers are not replaced in this method.
            Dim SQL_Q As String
            ' The amount goes to one of two columns by category: 1 fills Χρέωση, 2 fills Πίστωση,
            ' and any other category gives 0 in both. For example, category 1 with poso 12.346
            ' gives Χρέωση 12.35 and Πίστωση 0. A NULL poso counts as 0. The doctor and store are
            ' LEFT JOINed, but the WHERE on m1_doctors.nr01 keeps only rows whose doctor is in the
            ' chosen list.
            SQL_Q = "
                SELECT
                    m1_doctors.nr01	                                                                                  AS `Κωδ. Επιστήμονα`,
                    CONCAT(m1_doctors.epwnymo, ' ', m1_doctors.onoma)                                                 AS `Στοιχεία Επιστήμονα`,
                    t07.p02                                                                                           AS `Κατάστημα Εξυπηρέτησης`,
                    m1_doctors_economics.nr01	                                                                      AS `Κωδ. Κίνησης`,
                    CAST(CONCAT(m1_doctors_economics.p01_date, ' ', m1_doctors_economics.p02_time) AS DATETIME)	      AS `Ημερομηνία`,
                    m1_doctors_economics.asthenhs												                      AS `Ασθενής / Πελάτης`,
                    m1_doctors_economics.typos													                      AS `Τύπος`,
                    m1_doctors_economics.temaxia												                      AS `Τεμάχια`,
                    m1_doctors_economics.sxolia													                      AS `Σχόλια Κίνησης`,
                    IF(m1_doctors_economics.Kathgoria_Kinhshs = 1, ROUND(IFNULL(m1_doctors_economics.poso, 0), 2), 0) AS `Χρέωση`,
                    IF(m1_doctors_economics.Kathgoria_Kinhshs = 2, ROUND(IFNULL(m1_doctors_economics.poso, 0), 2), 0) AS `Πίστωση`,
					
                    CAST(CONCAT(m1_doctors_economics.remfdate, ' ', m1_doctors_economics.remftime) AS DATETIME)	AS `Ημ. Καταχώρησης`,
					m1_doctors_economics.remfuser												                AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(m1_doctors_economics.remdate, ' ', m1_doctors_economics.remtime) AS DATETIME)	AS `Ημ. Τελευταίας Τροποποίησης`,
		            m1_doctors_economics.remuser													            AS `Χρήστης Τελευταίας Τροποποίησης`

                FROM [DEM_DB].m1_doctors_economics
                LEFT JOIN [DEM_DB].m1_doctors ON m1_doctors_economics.doctor_nr01 = m1_doctors.nr01
                LEFT JOIN [PEG_DB].t07 ON m1_doctors.katasthma_id = t07.p01
                WHERE (m1_doctors_economics.p01_date >='[%%HM_APO%%]' AND m1_doctors_economics.p01_date <='[%%HM_EWS%%]')
                  AND m1_doctors.nr01 IN ([%%Kwdikoi_Pelatwn%%])
                  AND m1_doctors_economics.typos IN ([%%TYPOS%%])              
                  [%%XREWPISTWSH%%]
                ORDER BY `Ημερομηνία` DESC"

            '   -------------------------------------------------   
            '[%%HM_APO%%]	          -> 	1η Ημερομηνία Εύρεσης
            '[%%HM_EWS%%]	          ->	2η Ημερομηνία Εύρεσης
            '[%%Kwdikoi_Pelatwn%%]  ->	Κωδικοί Επιστημόνων

            'Ευρεση 1ης ημερομηνίας
            SQL_Q = SQL_Q.Replace("[%%HM_APO%%]", Convert.ToDateTime(DT_Hm_Apo.EditValue).ToString("yyyy/MM/dd"))

            'Ευρεση 2ης ημερομηνίας
            SQL_Q = SQL_Q.Replace("[%%HM_EWS%%]", Convert.ToDateTime(DT_Hm_Ews.EditValue).ToString("yyyy/MM/dd"))

            'Ελεγχος επιλογής πελατών 
            SQL_Q = SQL_Q.Replace("[%%Kwdikoi_Pelatwn%%]", If(Popup_Pelates.Tag.ToString <> "", Popup_Pelates.Tag.ToString, "''"))

            'Ευρεση Τύπου Κίνησης 
            Select Case RDG_Typos.EditValue.ToString
                ' RDG_Typos picks the type filter. Values 1 and 2 keep a single type. Value 3 also
                ' lists an empty string, so rows with an empty type are included, while rows with
                ' a NULL type still fail the IN test.
                Case "1"
                    SQL_Q = SQL_Q.Replace("[%%TYPOS%%]", "'Γνωμάτευση'")
                Case "2"
                    SQL_Q = SQL_Q.Replace("[%%TYPOS%%]", "'Ακουστικό'")
                ' Only the values 1, 2 and 3 replace the placeholder.
                Case "3"
                    'Όλα
                    SQL_Q = SQL_Q.Replace("[%%TYPOS%%]", "'Γνωμάτευση', 'Ακουστικό', ''")
            End Select

            'Ευρεση Εμφάνισης Χρέωσης Πίστωσης 
            Select Case RDG_Xrewpistwseis.EditValue.ToString
                ' RDG_Xrewpistwseis adds an extra AND condition on the category. This narrows the
                ' rows themselves, not just the amount columns.
                Case "1"
                    'Χρεώσεις
                    SQL_Q = SQL_Q.Replace("[%%XREWPISTWSH%%]", " AND m1_doctors_economics.kathgoria_kinhshs = '1' ")
                Case "2"
                    'Πιστώσεις
                    SQL_Q = SQL_Q.Replace("[%%XREWPISTWSH%%]", " AND m1_doctors_economics.kathgoria_kinhshs = '2' ")
                ' For "all", the placeholder becomes blank, so no category condition is added.
                Case "3"
                    'Όλα
                    SQL_Q = SQL_Q.Replace("[%%XREWPISTWSH%%]", "  ")
            End Select

            'Έλεγχος αν υπάρχει Ο Δίσκος δεδομένων
            If TMP_DataSet.Tables.Contains("Economics") Then
                ' A DataSet cannot hold two tables with the same name, so the previous result is
                ' removed before RETURN_TABLE's new "Economics" table is added. The grid is then
                ' bound to the new table.
                TMP_DataSet.Tables.Remove("Economics")
            End If

            'Δημιουργία Δίσκου δεδομένων
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Q, "Economics"))

            'Αντιστοίχιση Δίσκου Δεδομένων DataSet στο Πλαίσιο GRID
            Grid_List.DataSource = TMP_DataSet.Tables("Economics")

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & ControlChars.NewLine & _
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), _
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Class
