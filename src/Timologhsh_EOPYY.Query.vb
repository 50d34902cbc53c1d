' Loads sale lines whose i01.p309 is 1 or 2 into Grid_List, filtered by date range, document
' types, stores, warehouses and the link status chosen in RDG_Katastash. BTN_Refresh drives the
' load: it zeroes the totals editors and calls Fr_Load_SQL_Query, which fills a template query by
' string replacement, runs it through RETURN_TABLE and rebinds the grid to a rebuilt "EOPYY" table
' in TMP_DataSet. In editing mode, Fr_Markarisma_Metasxhmatismenwn runs before that query and can
' write links into i01.p306, so the grid built right after already shows them. The settings
' dialog, the status radio group and the view-only check all end by refreshing.
' Fr_Enable_Proceed_To_Checkout unlocks the editing ribbon only when "Proepiloges" holds exactly
' one row and view-only is off.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository

Partial Public Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Parameters"

#End Region

    ''' <summary>
    ''' Reloads the grid from the current filters and resets the eight totals editors to 0 first, so
    ''' stale sums never sit beside freshly loaded rows.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try

            ' The wait form is shown only if it is not already up, because callers such as
            ' Fr_Enable_Proceed_To_Checkout may trigger this handler while another refresh is in
            ' progress.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αναζήτηση Δεδομένων σε εξέλιξη...")

            BAR_TXT_1_Kathara.EditValue = 0
            BAR_TXT_1_FPA.EditValue = 0
            BAR_TXT_1_Synolo.EditValue = 0
            Spin_Rebate_Poso.EditValue = 0
            BAR_TXT_Temaxia.EditValue = 0
            BAR_TXT_2_Kathara.EditValue = 0
            BAR_TXT_2_FPA.EditValue = 0
            BAR_TXT_2_Synolo.EditValue = 0

            ' Fr_Load_SQL_Query can close the wait form itself and exit early on a
            ' multi-selection, so the close below is guarded by a visibility check.
            Fr_Load_SQL_Query()

            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()

        Catch ex As Exception
            ' The wait form is closed before the message box so the error is not hidden behind it.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The dialog is disposed whether or not the user confirms. On OK the settings are reloaded
    ''' first, the ribbon state is re-evaluated from them, and the grid is refreshed last so the
    ''' query sees the new filters.
    ''' </summary>
    Private Sub BTN_Settings_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Settings.ItemClick
        If Paraggelies_Proepiloges.ShowDialog() = DialogResult.OK Then
            Fr_Load_EOPYY_Settings()
            Fr_Enable_Proceed_To_Checkout()
            BTN_Refresh.PerformClick()
        End If
        Paraggelies_Proepiloges.Dispose()
    End Sub
    ''' <summary>
    ''' Switches the grid view layout to match the chosen status and reloads the data. Only status
    ''' "1" allows BTN_Add_Paraggelia, because its rows are the ones whose i01.p306 is still 0.
    ''' </summary>
    Private Sub RDG_Katastash_EditValueChanged(sender As Object, e As EventArgs) Handles RDG_Katastash.EditValueChanged
        ' The value must be "1", "2" or "3". Any other value skips the layout switch but still
        ' refreshes, and Fr_Load_SQL_Query then leaves its placeholders unreplaced.
        Select Case RDG_Katastash.EditValue.ToString
            Case "1" : BTN_Add_Paraggelia.Enabled = True : Fr_Arxikopoihsh_View_Main_RDG_1()
            Case "2" : BTN_Add_Paraggelia.Enabled = False : Fr_Arxikopoihsh_View_Main_RDG_2()
            Case "3" : BTN_Add_Paraggelia.Enabled = False : Fr_Arxikopoihsh_View_Main_RDG_3()
        End Select
        BTN_Refresh.PerformClick()
    End Sub
    Private Sub RDG_Katastash_ItemPress(sender As Object, e As ItemClickEventArgs) Handles RDG_Katastash.ItemPress
        Fr_Save_Layout()
    End Sub

#Region "Fr_Enable_Proceed_To_Checkout"

    ''' <summary>
    ''' Every toggle of view-only mode re-evaluates which controls are usable and, through that
    ''' method, refreshes the grid.
    ''' </summary>
    Private Sub Chk_Only_View_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Only_View.CheckedChanged
        Fr_Enable_Proceed_To_Checkout()
    End Sub
    ''' <summary>
    ''' Decides whether editing is possible. It is possible only with exactly one "Proepiloges" row
    ''' and view-only off; in that case the document-type and store pickers are loaded and locked,
    ''' so the query works on one fixed selection.
    ''' </summary>
    Private Sub Fr_Enable_Proceed_To_Checkout()

        Try

            ' With zero or several "Proepiloges" rows, the groups are disabled and the pickers
            ' keep whatever enabled state they had, unless view-only below unlocks them.
            If TMP_DataSet.Tables("Proepiloges").Rows.Count = 1 And Chk_Only_View.Checked = False Then
                Fr_Load_Chk_Edit_Values()
                CHK_Edit_Parastatika.Enabled = False : CHK_Edit_Katasthmata.Enabled = False
                For i As Integer = 0 To RibbonPage_Epeksergasia.Groups.Count - 1
                    RibbonPage_Epeksergasia.Groups(i).Enabled = True
                Next
            Else
                For i As Integer = 0 To RibbonPage_Epeksergasia.Groups.Count - 1
                    RibbonPage_Epeksergasia.Groups(i).Enabled = False
                Next
            End If

            ' View-only always wins: the pickers become free for multi-selection and every editing
            ' group is disabled, even if the first branch had just enabled them.
            If Chk_Only_View.Checked = True Then
                CHK_Edit_Parastatika.Enabled = True : CHK_Edit_Katasthmata.Enabled = True
                For i As Integer = 0 To RibbonPage_Epeksergasia.Groups.Count - 1
                    RibbonPage_Epeksergasia.Groups(i).Enabled = False
                Next
            End If

            ' Each path ends in a refresh, so callers such as BTN_Settings_ItemClick trigger a
            ' reload both here and through their own call.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Enable_Proceed_To_Checkout)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Builds and runs the main query, then replaces the "EOPYY" table and rebinds Grid_List. If it
    ''' exits early, the grid keeps the table it had before.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()

        Try

            Dim Check_Multi_Selection_Flag As Boolean = False

            ' The pickers store their selection as comma-joined keys, so "3,7" splits into 2 parts
            ' and counts as a multi-selection. An empty value splits into 1 part and does not.
            If CHK_Edit_Parastatika.EditValue.ToString.Split(","c).Count > 1 Then Check_Multi_Selection_Flag = True
            If CHK_Edit_Katasthmata.EditValue.ToString.Split(","c).Count > 1 Then Check_Multi_Selection_Flag = True

            ' Editing needs exactly one document type and one store. In editing mode a
            ' multi-selection stops the load with an information message; view-only mode allows
            ' it.
            If Check_Multi_Selection_Flag = True And Chk_Only_View.Checked = False Then
                If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
                XtraMessageBox.Show("Για τον Μετασχηματισμό θα πρέπει να επιλέξετε έναν [Τύπο Παραστατικού] και ένα [Κατάστημα].", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Links are written before the main query so that rows just linked drop out of status
            ' "1" (p306 = '0') within this same refresh.
            If Check_Multi_Selection_Flag = False And Chk_Only_View.Checked = False Then Fr_Markarisma_Metasxhmatismenwn()

            ' Gives one row per stock movement of each customer document. The i32 join can repeat
            ' a movement once for each sale serial-number movement, and a movement without one
            ' keeps a single row with empty serial columns.
            Dim SQL_Query As String =
                   "SELECT
                    a01.nr01                                        AS `Κωδ.`,			            /* Κωδ. Πελάτη */
                    a01.p20                                         AS `Α.Φ.Μ`,
                    a01.p19                                         AS `Επωνυμία`,
                    CAST(a01.p804 AS CHAR)                          AS `ΑΜΚΑ`,                      /* Αριθμός Φορολογικής Κάρτας */

                    a10.p01                                         AS `Κωδ. Παραστατικού`,         /* Κωδικός του Παραστατικού από τις ρυθμίσεις παραστατικών */
                    a55.nr01	                                    AS `ΜΚ Παραστατικού`, 		    /* ΜΚ Παραστατικού */
                    CONCAT(a10.p00, ' - ', a10.p02)                 AS `Περιγραφή Παραστατικού`,    /* Περιγραφή Τύπου Παραστατικού */
                    a55.p701                                        AS `Σειρά`,                     /* Σειρά Παραστατικού */
                    a55.p06                                         AS `Αριθμός`,                   /* Αριθμός Παραστατικού */
                    a55.p01							                AS `Ημερομηνία`,			    /* Ημερομηνία Παραστατικού */
                    t07.p01                                         AS `Κωδ. Καταστήματος Πώλησης`, /* Κωδικός Καταστήματος Πώλησης */
                    t07.p02	                                        AS `Κατάστημα Πώλησης`,		    /* Κατάστημα */
                    i01.p610                                        AS `Κωδ. Αποθήκης Εξαγωγής`,    /* Κωδικός Αποθήκης Εξαγωγής*/
                    i16.p01                                         AS `Αποθήκη Εξαγωγής`,          /* Αποθήκη Εξαγωγής */
                    i01.nr01	                                    AS `ΜΚ Κίνησης Είδους`,		    /* ΜΚ Κίνησης Είδους */
    
                    i01.p02			                                AS `Περιγραφή Είδους`,	   		/* Περιγραφή */
                    i01.p01			                                AS `Κωδικός Είδους`,		    /* Κωδ. Είδους */
                    i00.p9001			                            AS `Κωδικός Εργοστασίου`,		/* Κωδ. Εργοστασίου */
                    i00.pd11			                            AS `Κωδικός ΕΚΑΠΤΥ`,   			/* Κωδ. ΕΚΑΠΤΥ */
                    i00.p01			                                AS `Barcode`,   	    		/* Barcode */
                    i00.pd12			                            AS `GTIN`,  			    	/* GTIN */
                    i22.p00	                                        AS `Υποομάδα`,		    	    /* Υποομάδα */
                    i00.p9908                                       AS 'Κωδ. Συσκευασίας Είδους',   /* Κωδ. Συσκευασίας Είδους */
                    i00.fpa                                         AS `Κωδ. Φ.Π.Α`,		        /* Κωδ. Κατηγορίας ΦΠΑ */
                    CAST(i13.p03 AS DECIMAL(4,2))	                AS `Φ.Π.Α (%)`,			        /* ΦΠΑ % */
                    i00.timh1			                            AS `Τιμή Κόστους`,			    /* Τιμή Κόστους */
                    i00.timh4			                            AS `Τιμή Υπερχονδρικής`,	    /* Τιμή Υπερχονδρικής */
                    i00.timh3			                            AS `Τιμή Χονδρικής`,		    /* Τιμή Χονδρικής */
                    i00.timh2			                            AS `Τιμή Λιανικής`,			    /* Τιμή Λιανικής */
                    i32.nr01	                                    AS `ΜΚ Κίνησης SN`,			    /* ΜΚ Κίνησης SN */
                    i31.nr01	                                    AS `ΜΚ Serial Number`,		    /* ΜΚ Serial Number */
                    i31.p02			                                AS `Serial Number`,			    /* Serial Number */
                    i31.p015			                            AS `ΕΟΠΥΥ Serial Number`,	    /* ΕΟΠΥΥ Serial Number */

                    IF(i01.p309='1', 'Ενήλικας', 'Ανήλικος')        AS `Τύπος Συμμετοχής`,		    /* Τύπος Συμμετοχής */
                    i01.p03                                         AS `Ποσότητα`,                  /* Ποσότητα */
                    i01.p04						                    AS `Τιμή Μονάδος`,	            /* Τιμή Μονάδος */
                    i01.p03 * i01.p04                               AS `Αρχικό Σύνολο`,             /* Αρχικό Σύνολο */
                    i01.p010						                AS `Έκπτωση (%)`,			    /* Έκπτωση1 (%) */
                    IFNULL(m1_paraggelies_eggrafes.ekp1_poso, 0)    AS `Έκπτωση (€)`,			    /* Έκπτωση1 (€) */
                    i01.p010a						                AS `Επιδότηση ΕΟΠΥΥ (%)`,	    /* Έκπτωση2 (%) */
                    IFNULL(m1_paraggelies_eggrafes.ekp2_poso, 0)    AS `Επιδότηση ΕΟΠΥΥ (€)`,       /* Έκπτωση2 (€) */
                    i01.p011 						                AS `Τελική Τιμή (Καθαρά)`,	    /* Τελική Τιμή (Καθαρά) */
                    i01.fp011 						                AS `Τελική Τιμή (Φ.Π.Α)`,	    /* Τελική Τιμή (ΦΠΑ) */
                    i01.fp011 + i01.p011 					        AS `Τελική Τιμή (Σύνολο)`,      /* Τελική Τιμή (Σύνολο) */

                    'F'              AS `Επιλογή`,
                    0.00             AS `ΕΟΠΥΥ (Καθαρά)`,
                    0.00             AS `ΕΟΠΥΥ (Φ.Π.Α)`,
                    0.00             AS `ΕΟΠΥΥ (Σύνολο)`,
                    [%%STOIXEIA_TIMOLOGHMENWN%%]

                FROM [PEG_DB].a55                                                                           /* Παραστατικά Πελατών */
                LEFT JOIN [PEG_DB].a10                      ON a55.p05	 = a10.p01                          /* Ορισμός Παραστατικών Πελατών */
                LEFT JOIN [PEG_DB].i01                      ON a55.nr01	 = i01.p06 AND i01.p07 = '2'        /* Κινήσεις Αποθήκης */
                LEFT JOIN [PEG_DB].i00                      ON i01.p01	 = i00.pno                          /* Αποθήκη */
                LEFT JOIN [PEG_DB].t07                      ON a55.p0121 = t07.p01                          /* Καταστήματα Επιχείρησης */
                LEFT JOIN [PEG_DB].a01                      ON a55.p03	 = a01.nr01                         /* Πελάτες */
                LEFT JOIN [PEG_DB].i32                      ON i01.nr01  = i32.p00 AND i32.p010 = '1'       /* Κινήσεις Serial Numbers -- 1 = Πώληση */
                LEFT JOIN [PEG_DB].i31                      ON i32.p01   = i31.p01 AND i32.p02  = i31.p02   /* Serial Numbers -- Κάνει σύνδεση και με το p01 (Κωδικό Είδους) και με το p02 (SN) */
                LEFT JOIN [PEG_DB].i13                      ON i00.fpa	 = i13.p01                          /* Κατηγορίες Φ.Π.Α */
                LEFT JOIN [PEG_DB].i52                      ON i00.p9908 = i52.p01                          /* Είδη Συσκευασίας */
                LEFT JOIN [PEG_DB].i22                      ON i00.p9902 = i22.nr01			                /* Υποομάδες */
                LEFT JOIN [PEG_DB].i16                      ON i01.p610  = i16.p00                          /* Αποθηκευτικοί Χώροι */
                LEFT JOIN [DEM_DB].m1_paraggelies_eggrafes  ON i01.p305  = m1_paraggelies_eggrafes.mk_a58   /* Εγγραφές Ποσών Εκπτώσεων από Παραγγελίες Πελατών */

                [%%EOPYY_TIM_LEFT_JOIN%%]

                WHERE a55.p01	>= '[%%HM_APO%%]'
	              AND a55.p01	<= '[%%HM_EWS%%]'
	              AND i01.p309	IN (1,2)
	              AND i01.p306  [%%KATASTASH%%]
                  AND a55.p05	IN ([%%LISTA_PARASTATIKWN%%])
                  AND t07.p01   IN ([%%LISTA_KATASTHMATWN%%]) 
                  AND i01.p610  IN ([%%LISTA_APOTHIKWN%%])

                ORDER BY a55.p01 DESC"

            ' Both date bounds are inserted as text in yyyy/MM/dd form and compared with a55.p01
            ' inclusively. The [PEG_DB] and [DEM_DB] tokens are not replaced here and remain in
            ' the text passed to RETURN_TABLE.
            SQL_Query = SQL_Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(DT_Hm_Apo.EditValue).ToString("yyyy/MM/dd"))
            SQL_Query = SQL_Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(DT_Hm_Ews.EditValue).ToString("yyyy/MM/dd"))
            ' An empty selection becomes "-1", so the IN list stays valid SQL and matches whatever
            ' key -1 matches rather than failing.
            SQL_Query = SQL_Query.Replace("[%%LISTA_PARASTATIKWN%%]", If(CHK_Edit_Parastatika.EditValue.ToString <> "", CHK_Edit_Parastatika.EditValue.ToString, "-1"))
            SQL_Query = SQL_Query.Replace("[%%LISTA_KATASTHMATWN%%]", If(CHK_Edit_Katasthmata.EditValue.ToString <> "", CHK_Edit_Katasthmata.EditValue.ToString, "-1"))
            SQL_Query = SQL_Query.Replace("[%%LISTA_APOTHIKWN%%]", If(CHK_Edit_Apothikh.EditValue.ToString <> "", CHK_Edit_Apothikh.EditValue.ToString, "-1"))

            ' The status fills three placeholders together. "1" selects p306 = '0' with blank
            ' EOPYY document columns; "2" selects p306 > '0' and joins a55_eopyy and a10_eopyy
            ' through p306 to show the linked document; "3" selects p306 = '-1' with blank
            ' columns.
            Select Case RDG_Katastash.EditValue.ToString
                ' The blank aliases keep the same five EOPYY column names in every mode, so the
                ' grid columns bind regardless of status.
                Case "1" : SQL_Query = SQL_Query.Replace("[%%EOPYY_TIM_LEFT_JOIN%%]", "") : SQL_Query = SQL_Query.Replace("[%%STOIXEIA_TIMOLOGHMENWN%%]", "
                        ''  AS 'ΕΟΠΥΥ ΜΚ Παραστατικού',
                        ''  AS `ΕΟΠΥΥ Περιγραφή Παραστατικού`,  /* Περιγραφή Τύπου Παραστατικού */
                        ''  AS `ΕΟΠΥΥ Σειρά`,                   /* Σειρά Παραστατικού */
                        ''  AS `ΕΟΠΥΥ Αριθμός`,                 /* Αριθμός Παραστατικού */
                        ''  AS `ΕΟΠΥΥ Ημερομηνία`			    /* Ημερομηνία Παραστατικού */
") : SQL_Query = SQL_Query.Replace("[%%KATASTASH%%]", " = '0' ")
                ' In this mode p306 holds the key of the linked document in a55, which is exactly
                ' what Fr_Markarisma_Metasxhmatismenwn writes. The second copies of a55 and a10
                ' are aliased so they do not clash with the main ones.
                Case "2" : SQL_Query = SQL_Query.Replace("[%%EOPYY_TIM_LEFT_JOIN%%]", "
                        LEFT JOIN [PEG_DB].a55    AS a55_eopyy ON i01.p306=a55_eopyy.nr01
                        LEFT JOIN [PEG_DB].a10    AS a10_eopyy ON a55_eopyy.p05=a10_eopyy.p01") : SQL_Query = SQL_Query.Replace("[%%STOIXEIA_TIMOLOGHMENWN%%]", "
                        CONVERT(a55_eopyy.nr01, CHAR)	            AS 'ΕΟΠΥΥ ΜΚ Παραστατικού',
                        CONCAT(a10_eopyy.p00, ' - ', a10_eopyy.p02) AS `ΕΟΠΥΥ Περιγραφή Παραστατικού`,  /* Περιγραφή Τύπου Παραστατικού */
                        a55_eopyy.p701                              AS `ΕΟΠΥΥ Σειρά`,                   /* Σειρά Παραστατικού */
                        a55_eopyy.p06                               AS `ΕΟΠΥΥ Αριθμός`,                 /* Αριθμός Παραστατικού */
                        a55_eopyy.p01                               AS `ΕΟΠΥΥ Ημερομηνία`			    /* Ημερομηνία Παραστατικού */
") : SQL_Query = SQL_Query.Replace("[%%KATASTASH%%]", " > '0' ")
                Case "3" : SQL_Query = SQL_Query.Replace("[%%EOPYY_TIM_LEFT_JOIN%%]", "") : SQL_Query = SQL_Query.Replace("[%%STOIXEIA_TIMOLOGHMENWN%%]", "
                        ''  AS 'ΕΟΠΥΥ ΜΚ Παραστατικού',
                        ''  AS `ΕΟΠΥΥ Περιγραφή Παραστατικού`,              /* Περιγραφή Τύπου Παραστατικού */
                        ''  AS `ΕΟΠΥΥ Σειρά`,                               /* Σειρά Παραστατικού */
                        ''  AS `ΕΟΠΥΥ Αριθμός`,                             /* Αριθμός Παραστατικού */
                        ''  AS `ΕΟΠΥΥ Ημερομηνία`			                /* Ημερομηνία Παραστατικού */
") : SQL_Query = SQL_Query.Replace("[%%KATASTASH%%]", "= '-1' ")
            End Select

            ' The old table is removed first because a DataSet rejects two tables with the same
            ' name. Rebinding then gives the grid the new columns and rows.
            If TMP_DataSet.Tables.Contains("EOPYY") Then TMP_DataSet.Tables.Remove("EOPYY")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "EOPYY"))

            Grid_List.DataSource = TMP_DataSet.Tables("EOPYY")


        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Finds movements in the chosen stores with p309 of 1 or 2 and p306 still 0 that a later
    ''' movement (i01_01) already references through its own p306. After a confirmation, each one is
    ''' stamped with the document key of that later movement.
    ''' </summary>
    Private Sub Fr_Markarisma_Metasxhmatismenwn()

        ' The filter a55_01.nr01 IS NOT NULL keeps only movements whose referencing movement
        ' belongs to an existing document, so "ΜΚ Παραστατικού ΕΟΠΥΥ" is never null in the rows
        ' read below. Unlike the main query, only the store list filters here, with no date,
        ' document-type or warehouse limits.
        Dim SQL_Query_1 As String =
            "SELECT 
                a55.nr01                                    AS 'ΜΚ Παραστατικού Λιανικής', 
                CONCAT(CAST(a10.p00 as char(50)), ' / ',
                    CAST(a55.p701 as char(50)), ' / ',
                    CAST(a55.p06 as char(50)))              AS 'Στοιχεία Απόδειξης (Τύπος / Σειρά / Αριθμός)', 
                i01.p013                                    AS `Ημ. Παραστατικού Λιανικής`, 
                i01.nr01                                    AS `ΜΚ Κίνησης Είδους`, 
                i01.p01                                     AS `Κωδικός Είδους`,
                i01.p02                                     AS `Περιγραφή Είδους`, 
                i32.p02                                     AS `Serial Number`,
                i01.p309                                    AS `p309=1 OR 2 / Προς ΕΟΠΥΥ`, 
                i01.p306                                    AS `p306=0 / Σύνδεση με Παραστατικό ΕΟΠΥΥ`, 
                a55_01.nr01                                 AS `ΜΚ Παραστατικού ΕΟΠΥΥ`, 
                i01_01.nr01                                 AS `ΜΚ Κίνησης Είδους ΕΟΠΥΥ` 
            FROM [PEG_DB].i01 
            LEFT JOIN [PEG_DB].a55 AS a55    ON i01.p06    = a55.nr01    AND i01.p07    = '2' 
            LEFT JOIN [PEG_DB].t07 AS t07    ON a55.p0121  = t07.p01
            LEFT JOIN [PEG_DB].a10 AS a10    ON a55.p05    = a10.p01 
            LEFT JOIN [PEG_DB].i01 AS i01_01 ON i01.nr01   = i01_01.p306 AND i01_01.p07 = '2' 
            LEFT JOIN [PEG_DB].a55 AS a55_01 ON i01_01.p06 = a55_01.nr01 AND i01_01.p07 = '2' 
            LEFT JOIN [PEG_DB].i32           ON i01.nr01   = i32.p00     AND i32.p010   = '1'
 
            WHERE i01.p309 IN (1,2)
              AND i01.p306 = 0
              AND a55_01.nr01 IS NOT NULL
              AND t07.p01 IN ([%%LISTA_KATASTHMATWN%%]) "

        ' An empty store selection becomes "-1" here as well, keeping the IN clause syntactically
        ' valid.
        SQL_Query_1 = SQL_Query_1.Replace("[%%LISTA_KATASTHMATWN%%]", If(CHK_Edit_Katasthmata.EditValue.ToString <> "", CHK_Edit_Katasthmata.EditValue.ToString, "-1"))

        Try

            If TMP_DataSet.Tables.Contains("Pros_Markarisma") Then TMP_DataSet.Tables.Remove("Pros_Markarisma")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query_1, "Pros_Markarisma"))

            ' The two lists are filled in step from the same rows, so index i pairs a movement key
            ' with the document key that must be written into it.
            Dim ΜΚ_p306 As New List(Of Integer)
            Dim ΜΚ_i01 As New List(Of Integer)

            For Each Product_Row As DataRow In TMP_DataSet.Tables("Pros_Markarisma").Rows
                ΜΚ_p306.Add(CInt(Product_Row("ΜΚ Παραστατικού ΕΟΠΥΥ")))
                ΜΚ_i01.Add(CInt(Product_Row("ΜΚ Κίνησης Είδους")))
            Next

            ' The wait form is closed before asking, because the question needs the user.
            ' Answering No leaves every p306 at 0, and those rows still appear under status "1".
            If ΜΚ_p306.Count > 0 Then
                If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
                If XtraMessageBox.Show("Βρέθηκαν [" & CStr(ΜΚ_p306.Count) & "] κινήσεις που δεν έχουν συνδεθεί ακόμη με τον ΕΟΠΥΥ. Να γίνει σύνδεση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    For i As Integer = 0 To ΜΚ_p306.Count - 1
                        ' One UPDATE runs per pair, setting p306 to the linking document key. For
                        ' example, a movement 120 referenced by a movement in document 45 gets
                        ' p306 = '45'. The text from GET_REM_For_ERP_Update is spliced in as a
                        ' further assignment of the same SET list.
                        DATABASE_UPDATE("UPDATE [PEG_DB].i01 SET p306 = '" & ΜΚ_p306(i).ToString & "', " & GET_REM_For_ERP_Update() & " WHERE nr01= '" & ΜΚ_i01(i).ToString & "'")
                    Next
                End If
            End If

        Catch ex As Exception
            ' A failure here closes the wait form and shows the error, and control then returns to
            ' Fr_Load_SQL_Query, which goes on to run the main query.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Markarisma_Metasxhmatismenwn)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
