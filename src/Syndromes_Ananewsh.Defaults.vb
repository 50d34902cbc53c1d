' Fr_Load_Defaults fills the renewal form from the database when it loads, keeping every result as
' a named table in TMP_DataSet. It loads the subscription row and shows its customer, branch,
' service, prices and start schedule; if the customer or service is missing it paints the fields
' red and disables BTN_OK. If the service exists, it then loads the latest earlier 'Ανανέωση' for
' the subscription, skipping the record being edited, and the total quantity of extensions and
' credits entered after it. Next it fills the two combos and loads the current user's single
' order-defaults row, closing the form if that row is missing or repeated. Last it builds an empty
' order-items table with its columns set.
Partial Public Class Syndromes_Ananewsh
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' ID_Syndromhs, and Do_Edit with Do_Edit_ID when editing, must be set before this runs,
    ''' because every query is built from them. Any exception stops the remaining steps and goes to
    ''' the single message box in the Catch block.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try

            'Set grid edit controls images
            TextEdit_Ananewsh.ContextImageOptions.Image = My.Resources.refresh_16x16
            ' Each editor gets its own icon, so the three grid editors can be told apart.
            TextEdit_Epektash.ContextImageOptions.Image = My.Resources.moveup_16x16
            TextEdit_Pistwsh.ContextImageOptions.Image = My.Resources.movedown_16x16

            'Add repository items to grid
            Grid_List.RepositoryItems.Add(TextEdit_Ananewsh)
            ' The editors go into the grid's repository so grid columns can use them as in-place
            ' editors.
            Grid_List.RepositoryItems.Add(TextEdit_Epektash)
            Grid_List.RepositoryItems.Add(TextEdit_Pistwsh)

            'SQL Command - Return Syndromh Data
            Dim SQL_Command_Syndroms_Data = "SELECT
                    Syndromes.nr01_pelath                                                                   AS `Κωδικός Πελάτη`,
                    Syndromes.nr01_ypokatasthmatos                                                          AS `Κωδικός Υποκαταστήματος Πελάτη`,
                    IFNULL(a01.p19, '[Δεν Βρέθηκε]')                                                        AS `Επωνυμία Πελάτη`,
                    IFNULL(CONCAT(a71.p603, IF(a71.p605='', '', CONCAT(' (', a71.p605, ')'))), 'Κεντρικό')  AS `Υποκατάστημα Πελάτη`,
                    IF(Syndromes.nr01_ypokatasthmatos < 0, a01.p45, a71.p6016)                              AS `Καθεστώς Φ.Π.Α`,
                    Syndromes.nr01_yphresias                                                                AS `Κωδικός Υπηρεσίας`,
                    IFNULL(Yphresies.Perigrafh, '[Δεν Βρέθηκε]')                                            AS `Περιγραφή Υπηρεσίας`,
                    IFNULL(Yphresies.Periodos_Pos, 0)                                                       AS `Ποσότητα Περιόδου`,
                    IFNULL(Yphresies.Periodos_Type, '[Δεν Βρέθηκε]')                                        AS `Περίοδος`,
                    IFNULL(Yphresies.katakermatismos_Enabled, False)                                        AS `Κατακερματισμός`,
                    IFNULL(Eidh_K.nr01, '')                                                                 AS `ΜΚ Είδους`,
                    IFNULL(Eidh_K.perigrafh, '')                                                            AS `Περιγραφή Είδους`,
                    syndromes.schedule_enabled                                                              AS `Προγραμματισμός Έναρξης`,
                    syndromes.schedule_date                                                                 AS `Προγραμματισμένη Ημερομηνία Έναρξης`,

                    IFNULL(i00.pno, '')                 AS `Είδος Κωδικός`,
                    IFNULL(i00.name, '')                AS `Είδος Περιγραφή`,
                    IFNULL(i00.p9000, '')               AS `Είδος Αιτιολογία`,
                    IFNULL(i00.p9908, 0)                AS `Είδος Κωδ. Συσκευασίας`,
	    			ROUND(IFNULL(i00.timh1, 0), 3)      AS `Είδος Τιμή Κόστους`,
		            ROUND(IFNULL(i00.timh4, 0), 3)      AS `Είδος Τιμή Υπερχονδρικής`,
			        ROUND(IFNULL(i00.timh3, 0), 3)      AS `Είδος Τιμή Χονδρικής`,
				    ROUND(IFNULL(i00.timh2, 0), 3)      AS `Είδος Τιμή Λιανικής`,
                    IFNULL(i00.fpa, 0)                  AS `Αρχικό Κωδ. Φ.Π.Α`,
                    IFNULL(a27.p3, 0)                   AS `Κωδ. Φ.Π.Α`,
                    ROUND(IFNULL(i13.p03, 0), 2)		AS `Αρχικό Φ.Π.Α (%)`,
                    ROUND(IFNULL(i13_v2.p03, 0), 2)     AS `Φ.Π.Α (%)`,

                    CAST(IF(Yphresies.katakermatismos_Enabled, 0, Syndromes.Timh_Agoras) AS DECIMAL(7,3))   AS `Τιμή Αγοράς`,
                    CAST(Syndromes.Timh_Pwlhshs AS DECIMAL(7,3))                                            AS `Τιμή Πώλησης`,
                    Syndromes.Sxolia                                                                        AS `Σχόλια Συνδρομής`

                FROM [DEM_DB].m0_syndromes                           AS `Syndromes`
                LEFT JOIN [DEM_DB].m0_syndromes_yphresies            AS `Yphresies` ON Syndromes.nr01_Yphresias                                   = Yphresies.nr01
                LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou AS `Eidh_K`    ON Yphresies.nr01_eidous_katakermatismou                      = Eidh_K.nr01
                LEFT JOIN [PEG_DB].a01                                              ON Syndromes.nr01_Pelath                                      = a01.nr01
                LEFT JOIN [PEG_DB].a71                                              ON Syndromes.nr01_ypokatasthmatos                             = a71.nr01
                LEFT JOIN [PEG_DB].i00                                              ON Yphresies.nr01_i00                                         = i00.nr01                                /* Αποθήκη Ειδών */
                LEFT JOIN [PEG_DB].i13                                              ON i00.fpa                                                    = i13.p01                                 /* Κατηγορίες ΦΠΑ */
                LEFT JOIN [PEG_DB].a27                                              ON IF(Syndromes.nr01_ypokatasthmatos < 0, a01.p45, a71.p6016) = a27.p1 AND IFNULL(i00.fpa, 0) = a27.p2  /* Πίνακας Αλλαγής Κατηγοριών Φ.Π.Α */
                LEFT JOIN [PEG_DB].i13                              AS `i13_v2`     ON a27.p3 = i13_v2.p01                                                                                  /* Κατηγορίες ΦΠΑ */
                WHERE Syndromes.nr01 = '" & ID_Syndromhs & "' "

            'Return Subscriptions Data Table
            If TMP_DataSet.Tables.Contains("Stoixeia_Syndromhs") Then TMP_DataSet.Tables.Remove("Stoixeia_Syndromhs")
            ' A DataSet cannot hold two tables with the same name, so the old table is removed
            ' before the new one is added; without that, a second call would throw.
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Command_Syndroms_Data, "Stoixeia_Syndromhs"))

            'Set form titles
            GROUP_Stoixeia_Syndromhs.Text &= "   [" & "Κωδ. " & ID_Syndromhs.ToString & "]"

            'Syndromh Stoixeia
            TXT_Pelaths_ID.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Κωδικός Πελάτη").ToString
            ' Every field reads Rows(0), so the query must return a row. If ID_Syndromhs matches
            ' no subscription, the first read throws and the Catch block reports it, leaving the
            ' form partly filled.
            TXT_Pelaths_Perigrafh.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Επωνυμία Πελάτη").ToString
            TXT_Pelaths_Ypok_ID.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Κωδικός Υποκαταστήματος Πελάτη").ToString
            TXT_Pelaths_Ypok_Perigrafh.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Υποκατάστημα Πελάτη").ToString
            TXT_Yphresia_ID.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Κωδικός Υπηρεσίας").ToString
            TXT_Yphresia_Perigrafh.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Περιγραφή Υπηρεσίας").ToString
            TXT_Xronos_Periodou.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Ποσότητα Περιόδου").ToString
            TXT_Typos_Periodou.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Περίοδος").ToString
            ' The query returns 0 here when the service has katakermatismos_Enabled set, so such
            ' services always show a purchase price of 0. DECIMAL(7,3) limits both prices to at
            ' most 9999.999.
            Spin_Stoixeia_Tim_Agoras.EditValue = CDbl(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Τιμή Αγοράς"))
            Spin_Stoixeia_Tim_Pwlhshs.EditValue = CDbl(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Τιμή Πώλησης"))
            ' The object is assigned straight to Checked. IFNULL turns a missing service into
            ' False, so the conversion always gets a value.
            CHK_Katakermatismos.Checked = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Κατακερματισμός")
            TXT_Eidos_ID.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("ΜΚ Είδους").ToString
            TXT_Eidos_Perigrafh.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Περιγραφή Είδους").ToString
            ' schedule_enabled has no IFNULL, so a NULL in that column would fail the conversion
            ' and send control to the Catch block.
            CHK_Programmatismos_Enarkshs.Checked = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Προγραμματισμός Έναρξης")
            ' The date is turned into text and back through CDate, so it is parsed with the
            ' current culture. It is read only when scheduling is on; otherwise the field is left
            ' empty.
            TXT_Programmatismos_Hm_Enarkshs.Text = If(CHK_Programmatismos_Enarkshs.Checked, CDate(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Προγραμματισμένη Ημερομηνία Έναρξης").ToString).ToShortDateString, "")

            Memo_Sxolia_Syndromhs.Text = TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Σχόλια Συνδρομής").ToString
            ' "[Δεν Βρέθηκε]" is the marker the query's IFNULL gives when the LEFT JOIN finds no
            ' customer row. A missing customer still lets loading go on, unlike a missing service
            ' below.
            If TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Επωνυμία Πελάτη").ToString = "[Δεν Βρέθηκε]" Then
                TXT_Pelaths_Perigrafh.BackColor = Color.Red
                BTN_OK.Enabled = False
                DevExpress.XtraEditors.XtraMessageBox.Show("Ο πελάτης δεν βρέθηκε. Αδύνατη ανανέωση συνδρομής.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The service check uses the same IFNULL marker. Period and quantity come from the
            ' same joined row, so they are flagged along with the description.
            If TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0).Item("Περιγραφή Υπηρεσίας").ToString = "[Δεν Βρέθηκε]" Then
                TXT_Yphresia_Perigrafh.BackColor = Color.Red
                TXT_Xronos_Periodou.BackColor = Color.Red
                TXT_Typos_Periodou.BackColor = Color.Red
                BTN_OK.Enabled = False
                DevExpress.XtraEditors.XtraMessageBox.Show("Η υπηρεσία δεν βρέθηκε. Αδύνατη ανανέωση συνδρομής.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Leaving here skips the previous-renewal lookup, the combos, the order defaults
                ' and the empty order table, so the form stays with only the subscription data
                ' filled.
                Exit Sub
            End If

            'SQL Command - Return Prohgoumenh Ananewsh
            Dim SQL_Command_Synolo_Prohgoumenh_Ananewsh_Data = "SELECT
                        nr01                                    AS `ΜΚ`,
                        typos_ananewshs                         AS `Τύπος Ανανέωσης`,
                        Hm_Ananewshs                            AS `Ημερομηνία Ανανέωσης`,
                        Hm_Lhkshs                               AS `Ημερομηνία Λήξης`,
                        Posothta                                AS `Ποσότητα`,
                        Periodos_Num                            AS `Χρόνος Ανανέωσης`,
                        Periodos_Type                           AS `Περίοδος Ανανέωσης`,
                        CAST(Timh_Agoras AS DECIMAL(7,3))       AS `Τιμή Αγοράς`,
                        CAST(Timh_Pwlhshs AS DECIMAL(7,3))      AS `Τιμή Πώλησης`,
                        CAST(Synolo_Agoras AS DECIMAL(7,2))     AS `Σύνολο Αγοράς`,
                        CAST(Synolo_Pwlhshs AS DECIMAL(7,2))    AS `Σύνολο Πώλησης`,
                        sxolia                                  AS `Σχόλια`
    
                    FROM [DEM_DB].m0_syndromes_ananewseis
                    WHERE nr01_syndromhs = '" & ID_Syndromhs & "'
                      AND typos_ananewshs = 'Ανανέωση'
                          [%%EXTRA_WHERE%%]
                    ORDER BY Hm_Ananewshs DESC
                    LIMIT 1"
            ' While editing, the record being edited is excluded, so "previous" means the latest
            ' other renewal. For a new record the placeholder is replaced with nothing.
            SQL_Command_Synolo_Prohgoumenh_Ananewsh_Data = SQL_Command_Synolo_Prohgoumenh_Ananewsh_Data.Replace("[%%EXTRA_WHERE%%]", If(Do_Edit, "AND nr01 <> '" & Do_Edit_ID & "'", ""))

            'Return Subscriptions Data Table
            If TMP_DataSet.Tables.Contains("Prohgoumenh_Ananewsh") Then TMP_DataSet.Tables.Remove("Prohgoumenh_Ananewsh")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Command_Synolo_Prohgoumenh_Ananewsh_Data, "Prohgoumenh_Ananewsh"))

            'Επιστροφή προηγούμενης τιμής αρχικής συνδρομής
            If TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows.Count <> 1 Then Combo_Typos_Ananewshs.ReadOnly = True

            ' LIMIT 1 returns at most one row. With none, the type combo was made read-only just
            ' above and is later set to "Ανανέωση", so a subscription's first record can only be a
            ' renewal.
            If TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows.Count = 1 Then

                'SQL Command - Return Prohgoumenh Epektash
                Dim SQL_Command_Synolo_Prohgoumenh_Epektash_Data = ("SELECT
                        SUM(posothta)
                    FROM [DEM_DB].m0_syndromes_ananewseis
                    WHERE nr01_syndromhs = '" & ID_Syndromhs & "'
                      AND typos_ananewshs IN ('Επέκταση', 'Πίστωση')
                      AND Hm_Ananewshs > '" & CDate(TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Ημερομηνία Ανανέωσης")).ToString("yyyy-MM-dd") & "'
                          [%%EXTRA_WHERE%%]
                    ORDER BY Hm_Ananewshs DESC
                    LIMIT 1")
                ' This sums the quantities of extensions and credits dated strictly after the
                ' previous renewal's date, written as yyyy-MM-dd for the comparison. An aggregate
                ' without GROUP BY gives one row, so ORDER BY and LIMIT do not change the result.
                ' The edited record is excluded here as well.
                SQL_Command_Synolo_Prohgoumenh_Epektash_Data = SQL_Command_Synolo_Prohgoumenh_Epektash_Data.Replace("[%%EXTRA_WHERE%%]", If(Do_Edit, "AND nr01 <> '" & Do_Edit_ID & "'", ""))

                'Return Επέκταση/Πίστωση Sum
                Dim Epektash_Pistwsh As String = RETURN_SINGLE_VALUE(SQL_Command_Synolo_Prohgoumenh_Epektash_Data)

                'Add Subscription Ananewsh Number
                GROUP_Stoixeia_Ananewshs_Pro.Text &= "   [Κωδ. " & TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("ΜΚ").ToString & "]"

                TXT_Typos_Ananewshs_Prev.Text = TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Τύπος Ανανέωσης").ToString
                ' The object is assigned to DateTime directly, so both renewal dates must be
                ' non-null in that row.
                DT_Enarkshs_Prev.DateTime = TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Ημερομηνία Ανανέωσης")
                DT_Lhkshs_Prev.DateTime = TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Ημερομηνία Λήξης")
                TXT_Xronos_Periodou_Prev.Text = TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Χρόνος Ανανέωσης").ToString
                TXT_Typos_Periodou_Prev.Text = TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Περίοδος Ανανέωσης").ToString
                ' If the sum is not numeric, for example when no rows matched, the field is left
                ' blank. A positive sum is labelled as coming from an extension, and zero or less
                ' as coming from a credit. For example, "3" shows "3 Από Επέκταση" and "-2" shows
                ' "-2 Από Πίστωση".
                TXT_Posothta_Prev_Epektash.EditValue = If(IsNumeric(Epektash_Pistwsh), Epektash_Pistwsh.ToString & If(CDec(Epektash_Pistwsh) > 0, " Από Επέκταση", " Από Πίστωση"), "")
                ' The renewal's own quantity is shown apart from the extension and credit total,
                ' so the two parts that make up the previous period stay visible on their own.
                TXT_Posothta_Prev_Ananewsh.EditValue = TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Ποσότητα").ToString & " Από Ανανέωση"
                SPIN_Timh_Agoras_Prev.EditValue = CDbl(TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Τιμή Αγοράς"))
                SPIN_Timh_Pwlhshs_Prev.EditValue = CDbl(TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Τιμή Πώλησης"))
                SPIN_Synolo_Agoras_Prev.EditValue = CDbl(TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Σύνολο Αγοράς"))
                SPIN_Synolo_Pwlhshs_Prev.EditValue = CDbl(TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Σύνολο Πώλησης"))
                Memo_Sxolia_Ananewshs_Pro.Text = TMP_DataSet.Tables("Prohgoumenh_Ananewsh").Rows(0).Item("Σχόλια").ToString
            End If

            'Combo Typos Ananewshs
            Combo_Typos_Ananewshs.Properties.Items.Add("Ανανέωση")
            ' These three items are the same strings the SQL compares against typos_ananewshs, so
            ' any change must match the stored values.
            Combo_Typos_Ananewshs.Properties.Items.Add("Επέκταση")
            Combo_Typos_Ananewshs.Properties.Items.Add("Πίστωση")

            'Combo Typos Periodou
            COMBO_Typos_Periodou.Properties.Items.Add("Έτη")
            ' The period units are plain text items, matching the Periodos_Type text shown for the
            ' service and the previous renewal.
            COMBO_Typos_Periodou.Properties.Items.Add("Μήνες")
            COMBO_Typos_Periodou.Properties.Items.Add("Ημέρες")

            ' This is set after the items are added, so the default is one of the listed values.
            ' It is also the only value possible when the combo was made read-only.
            Combo_Typos_Ananewshs.Text = "Ανανέωση"

            'Disable timh agoras
            If CHK_Katakermatismos.Checked Then
                ' With katakermatismos the query already forces the purchase price to 0, so the
                ' controls that would set a purchase price are turned off.
                Combo_Timh_Agoras_From.Enabled = False
                BTN_Agora_Apo_Synolo.Enabled = False
            End If

            'SQL Command - Return Custom Print Order
            Dim SQL_Command_View_Proepiloges = "SELECT
                    settings.nr01                   AS `Κωδ.`,
                    settings.parastatiko            AS `Παραστατικό`,
                    settings.parastatiko_pistwshs   AS `Παραστατικό Πίστωσης`,
                    settings.times_me_fpa           AS `Τιμές με Φ.Π.Α`,
                    settings.tropos_eisprakshs      AS `Τρόπος Είσπραξης`,
                    settings.katastash              AS `Κατάσταση`,
                    skopos.p01                      AS `Σκοπός Διακίνησης`,
                    apo.p01                         AS `Από`,
                    pros.p01                        AS `Προς`,
                    oxhmata.p01                     AS `Όχημα`,
                    settings.katasthma              AS `Κατάστημα`,
                    settings.apothikh               AS `Αποθήκη`,
                    settings.shmeiwseis             AS `Σημειώσεις`

                FROM [DEM_DB].m0_syndromes_paraggelies_settings AS `settings`
                LEFT JOIN [PEG_DB].a20                          AS `oxhmata`  ON settings.oxhma             = oxhmata.nr01
                LEFT JOIN [PEG_DB].erpa13                       AS `skopos`   ON settings.skopos_diakinhshs = skopos.nr01
                LEFT JOIN [PEG_DB].erpa13                       AS `apo`      ON settings.apo               = apo.nr01
                LEFT JOIN [PEG_DB].erpa13                       AS `pros`     ON settings.pros              = pros.nr01

                WHERE peg_user = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(MainForm.Username, "")) & "' "


            'Return Subscriptions Data Table
            If TMP_DataSet.Tables.Contains("Proepiloges") Then TMP_DataSet.Tables.Remove("Proepiloges")
            ' The defaults are keyed by the current username, escaped before it goes into the SQL.
            ' A null username becomes an empty string, which would have to match a row stored with
            ' an empty user.
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Command_View_Proepiloges, "Proepiloges"))

            ' Exactly one settings row is required; zero rows and duplicate rows both lead to the
            ' warning and closing the form.
            If TMP_DataSet.Tables("Proepiloges").Rows.Count <> 1 Then

                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε ρυθμίσει τις προεπιλεγμένες τιμές παραγγελίας. Ολοκληρώστε την ρύθμιση για να.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                ' Closing from inside the load routine needs the Exit Sub that follows, otherwise
                ' the order-items table would still be built for a closing form.
                Me.Close()
                Exit Sub

            Else

                ' For a specific branch, the "Προς" default is replaced in memory with the branch
                ' description, and the database row is not changed. With ID -1, the query uses the
                ' customer-level VAT field and shows the "Κεντρικό" fallback, and the saved
                ' default is kept.
                If Not TXT_Pelaths_Ypok_ID.Text = "-1" Then TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Προς") = TXT_Pelaths_Ypok_Perigrafh.Text

            End If

            'SQL Command - Return Paraggelias Empty Window 
            Dim SQL_Command_Stoixeia_Eidous_Paraggelias = "SELECT
                    0       AS `Κωδ. Φ.Π.Α`,
                    0.00000 AS `Καθαρό`,
                    0.00000 AS `Φ.Π.Α (€)`"

            'Return Subscriptions Data Table
            If TMP_DataSet.Tables.Contains("Eidh_Paraggelias") Then TMP_DataSet.Tables.Remove("Eidh_Paraggelias")
            ' A SELECT without FROM returns one row whose literals set the three column names and
            ' types, which gives the empty order table its structure.
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Command_Stoixeia_Eidous_Paraggelias, "Eidh_Paraggelias"))

            'Remove Default Empty Row
            TMP_DataSet.Tables("Eidh_Paraggelias").Rows.RemoveAt(0)

        Catch ex As Exception
            ' The text includes the exception message and, when present, the full inner exception,
            ' which is usually where database errors carry their details.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                                           "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
