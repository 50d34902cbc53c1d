' Prepares the order add/edit form when it loads, working from one shared DataSet, TMP_DataSet,
' whose tables ("Proepiloges", "Paraggelia", "View_Main") are filled and read in a fixed order.
' Per-user defaults must come back as exactly one row before anything else runs, and the grid and
' dataset are set up next. In edit mode, the order header is read into the lookup editors, then
' its line items are loaded and bound to the grid. For a new order, the editors take the retail
' defaults from the user's defaults row instead. Any exception cancels the form through the cancel
' button.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Partial Public Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs once per form load; both exit paths, missing defaults and a failed lookup, end by
    ''' closing the form, so nothing after them may assume the form stays open.
    ''' </summary>
    Private Sub Paraggelies_Add_Edit_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Every step below, including the database reads and the casts of row values, is covered
        ' by the single Catch, which reports the error and cancels the form.
        Try

            ' The "Proepiloges" table is read right after this call, so it must exist in
            ' TMP_DataSet by the time the call returns.
            Call Fr_Load_Defaults()

            '________________________________________________________________________
            '-------------Εάν δεν υπάρχουν ρυθμίσεις για τον χρήστη------------------
            If TMP_DataSet.Tables("Proepiloges").Rows.Count <> 1 Then

                ' Fires for zero rows and also for more than one, because every later read uses
                ' Rows(0) of this table and expects it to be the only row.
                XtraMessageBox.Show(Me, "Δεν βρέθηκαν ρυθμίσεις για τον χρήστη [" & MainForm.Fullname & "].

Ελέγξτε τις [Ρυθμίσεις Προεπιλογών].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Close is followed by Exit Sub so the rest of the handler does not run against a
                ' form that is already closing.
                Me.Close()
                Exit Sub

            End If

            ' The grid view must be set up before the next line, which looks up its "Α/Α" column
            ' by name.
            Call Fr_Arxikopoihsh_View_Main()

            ' The filter is set on the view itself, so it stays in force for whatever table is
            ' bound to Grid_List later in this method.
            Me.GV_List.Columns("Α/Α").FilterInfo = New ColumnFilterInfo("[Α/Α] > -1")  '-------------Φιλτράρουμε για να εμφανιστούν οι εγγραφές οι οποίες δεν έχουν διαγραφεί------------------
            ' Runs in both the new and the edit path, before either one reads or replaces the
            ' tables.
            Call Fr_Make_DataSet()

            '________________________________________________________________________
            '-------------Εάν επεξεργαζόμαστε μια υπάρχουσα παραγγελία------------------
            If Do_Edit Then

                '-------------Επιλέγουμε όλα τα δεδομένα της συγκεκριμένης εγγραφής------------------ 
                Dim SQL_QUERY As String

                ' Each lookup column falls back to -1 through IFNULL, and the checks further down
                ' treat -1 as "leave the editor unset". Destination falls back to customer-branch
                ' text instead; for example, p03 = 12 and p04 = 3 give "12-3". GROUP BY on the
                ' order key collapses the duplicate rows that the erpa13 joins could produce into
                ' the single row that the next check requires.
                SQL_QUERY = "SELECT
                    a57.nr01                                            AS `Κωδ.`,
                    IFNULL(a57.p03, -1)                                 AS `Πελάτης`,
                    IFNULL(a57.p04, -1)                                 AS `Υποκατάστημα`,
                    IFNULL(a57.p05, -1)                                 AS `Παραστατικό`,
                    IFNULL(a57.p09, -1)                                 AS `Καθεστώς Φ.Π.Α`,
                    IFNULL(a57.p015, -1)                                AS `Τρόπος Είσπραξης`,
                    IFNULL(a57.p590, -1)                                AS `Κατάσταση`,
                    IFNULL(a33.p101, -1)                                AS `Κωδ. Χρώματος Κατάστασης`,
                    IFNULL(a57.p016, -1)                                AS `Πωλητής`,
                    IFNULL(diakinhsh.nr01, -1)                          AS `Σκοπός Διακίνησης`,
                    IFNULL(a20.nr01, -1)                                AS `Όχημα`,
                    IFNULL(apo.nr01, -1)                                AS `Τόπος Προέλευσης (Από)`,
                    IFNULL(pros.nr01, CONCAT(a57.p03, '-', a57.p04))    AS `Τόπος Προορισμού (Προς)`,
                    IFNULL(a57.p0121, -1)                               AS `Κατάστημα Κίνησης`,
                    IFNULL(a57.p703, -1)                                AS `Αποθήκη Κίνησης`,
                    a57.p07                                             AS `Τιμές με Φ.Π.Α`,
                    a57.p011                                            AS `Παρατηρήσεις`,
                    a57.p30                                             AS `Σημειώσεις`,
                    a57.p0100                                           AS `Αρχική Αξία`,
                    a57.p0105                                           AS `Φ.Π.Α`,
                    a57.p0109                                           AS `Σύνολο (Μετά Έκπτωσης & Φόρων)`

                    FROM [PEG_DB].a57
                    LEFT JOIN [PEG_DB].a33                      ON a57.p590 = a33.nr01                                      /* Καταστάσεις Παραγγελιών */
                    LEFT JOIN [PEG_DB].erpa13 AS `diakinhsh`    ON a57.p012 = diakinhsh.p01     AND diakinhsh.p101 = 1      /* Σκοποί Διακίνησης */
                    LEFT JOIN [PEG_DB].a20                      ON a57.p702 = a20.p01                                       /* Οχήματα */
                    LEFT JOIN [PEG_DB].erpa13 AS `apo`          ON a57.p013 = apo.p01           AND apo.p103 = 1            /* Από */
                    LEFT JOIN [PEG_DB].erpa13 AS `pros`         ON a57.p014 = pros.p01          AND pros.p103 = 1           /* Προς */

                WHERE a57.nr01 = '" & Do_Edit_ID & "'
                GROUP BY a57.nr01"

                ' A DataTableCollection will not accept a second table with the same name, so any
                ' "Paraggelia" table left from an earlier load is removed before the fresh one is
                ' added.
                If TMP_DataSet.Tables.Contains("Paraggelia") Then TMP_DataSet.Tables.Remove("Paraggelia")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Paraggelia"))

                '-------------Βλέπουμε αν βρέθηκαν τα δεδομένα κατά την ερώτηση στη Βάση και προχωράμε αντίστοιχα------------------
                If TMP_DataSet.Tables("Paraggelia").Rows.Count <> 1 Then

                    ' Any row count other than one, including zero, shows this warning and then
                    ' cancels.
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Cancelling goes through the button's own Click handler rather than closing
                    ' the form directly.
                    BTN_Cancel.PerformClick()

                Else

                    ' The window title and the code box both show the edited order's key.
                    Me.Text = "Επεξεργασία Παραγγελίας [" & Do_Edit_ID.ToString & "]"
                    Me.TXT_Kwdikos.Text = Do_Edit_ID.ToString()

                    ' Each of these lines copies a field into its lookup editor only when it is
                    ' not the -1 fallback, so a missing reference leaves the editor empty rather
                    ' than pointing to a nonexistent key.
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Πελάτης").ToString <> "-1" Then Me.LUE_Pelaths.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Πελάτης")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Υποκατάστημα").ToString <> "-1" Then Me.LUE_Ypokatasthma.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Υποκατάστημα")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Παραστατικό").ToString <> "-1" Then Me.LUE_Parastatiko.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Παραστατικό")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Καθεστώς Φ.Π.Α").ToString <> "-1" Then Me.LUE_Kathestws_FPA.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Καθεστώς Φ.Π.Α")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Τρόπος Είσπραξης").ToString <> "-1" Then Me.LUE_Tropos_Eisprakshs.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Τρόπος Είσπραξης")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Κατάσταση").ToString <> "-1" Then Me.LUE_Katastash.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Κατάσταση")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Πωλητής").ToString <> "-1" Then Me.LUE_Pwlhths.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Πωλητής")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Σκοπός Διακίνησης").ToString <> "-1" Then Me.LUE_Skopos_Diakinhshs.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Σκοπός Διακίνησης")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Όχημα").ToString <> "-1" Then Me.LUE_Oxhma.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Όχημα")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Τόπος Προέλευσης (Από)").ToString <> "-1" Then Me.LUE_Apo.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Τόπος Προέλευσης (Από)")
                    ' This line tests for an empty string, not -1, because the fallback here is
                    ' the "customer-branch" text. If p03 or p04 is NULL, MySQL's CONCAT returns
                    ' NULL, which reads back as DBNull with an empty ToString, so the editor is
                    ' skipped.
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Τόπος Προορισμού (Προς)").ToString <> "" Then Me.LUE_Pros.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Τόπος Προορισμού (Προς)")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Κατάστημα Κίνησης").ToString <> "-1" Then Me.LUE_Katasthma.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Κατάστημα Κίνησης")
                    If TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Αποθήκη Κίνησης").ToString <> "-1" Then Me.LUE_Apothikh.EditValue = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Αποθήκη Κίνησης")

                    ' ToString turns a NULL remark into an empty string, so the memo is cleared
                    ' instead of throwing.
                    Me.Memo_Parathrhseis.Text = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Παρατηρήσεις").ToString
                    Me.Memo_Shmeiwseis.Text = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Σημειώσεις").ToString

                    ' The flag is cast straight to Boolean. A NULL value would throw here and fall
                    ' into the Catch. The flag is kept because it decides how the net column of
                    ' the line-item query is computed.
                    Dim Value_with_FPA As Boolean = TMP_DataSet.Tables("Paraggelia").Rows(0).Item("Τιμές με Φ.Π.Α")
                    Me.CHK_Times_Me_FPA.Checked = Value_with_FPA

                    '________________________________________________________________________
                    '-------------Αν η αποθήκη στην οποία πήγαμε να κάνουμε νέα εισαγωγή δεν είναι η λιανικής του καταστήματος
                    If TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Αποθήκη").ToString <> Me.LUE_Apothikh.EditValue.ToString Then

                        ' When the order uses a different warehouse, the warehouse-type box is
                        ' ticked and pointed at the retail warehouse.
                        CHK_Eidos_Apothikh.Checked = True
                        ' CInt followed by ToString stores the key as text without decimals,
                        ' matching how the other defaults are assigned in the new-order path.
                        LUE_Eidos_Apothikh.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Αποθήκη")).ToString

                    End If

                    '_______________________________________________________________________________
                    '-------------View Δεδομένων Εισαγωγής Είδους------------------ 
                    SQL_QUERY = "SELECT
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
                            a58.v104                                            AS `Τιμή`,
                            a58.v103 * a58.v104                                 AS `Αρχικό Σύνολο`,
                            ROUND(a58.v106 / 100, 5)                            AS `Έκπτωση (%)`,
                            IFNULL(m1_paraggelies_eggrafes.ekp1_poso, 0)        AS `Έκπτωση (€)`,
                            a58.v309                                            AS `Τύπος Επιδότησης`,
                            ROUND(a58.v106a / 100, 5)                           AS `Επιδότηση ΕΟΠΥΥ (%)`,
                            IFNULL(m1_paraggelies_eggrafes.ekp2_poso, 0)        AS `Επιδότηση ΕΟΠΥΥ (€)`,
                            ROUND(a58.v1042, 5)                                 AS `Επιπλέον Αξία`, 
" & If(Value_with_FPA, "a58.v107 - a58.v105a", "a58.v107") & "  AS `Καθαρό`,
                            a58.v108                                            AS `Κωδ. Φ.Π.Α`,
                            (a58.v105 / 100)                                    AS `Φ.Π.Α (%)`,
                            a58.v105a                                           AS `Φ.Π.Α (€)`,
                            a58.v107                                            AS `Σύνολο`,

                            CAST(CONCAT(a58.remfdate, ' ', a58.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                            a58.remfuser                                                AS `Χρήστης Καταχώρησης`,
                            CAST(CONCAT(a58.remdate, ' ', a58.remtime) AS DATETIME)     AS `Ημ. Τροποποίησης`,
                            a58.remuser                                                 AS `Χρήστης Τροποποίησης`
                        
                        FROM [PEG_DB].a58
                        LEFT JOIN [DEM_DB].m1_paraggelies_eggrafes    ON a58.nr01     = m1_paraggelies_eggrafes.mk_a58
                        LEFT JOIN [PEG_DB].i00                        ON a58.v101     = i00.pno                               /* Είδη Αποθήκης */
                        LEFT JOIN [PEG_DB].i16                        ON a58.vapc1    = i16.p00                               /* Αποθήκες */
                        LEFT JOIN [PEG_DB].i22                        ON i00.p9902    = i22.nr01                              /* Υποομάδες Ειδών */
                        LEFT JOIN [PEG_DB].i32                        ON a58.nr01     = i32.p00   AND i32.p010 = '2'          /* Κινήσεις Serial Numbers */
                        LEFT JOIN [PEG_DB].i31                        ON i32.p02      = i31.p02                               /* Serial Numbers */

                        WHERE a58.p00 = '" & Do_Edit_ID & "'"

                    ' As with "Paraggelia", any earlier "View_Main" table is removed first so that
                    ' the Add call does not fail on a duplicate name.
                    If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
                    TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "View_Main"))
                    ' Binding the new table here replaces whatever source the grid had before. The
                    ' "Α/Α" filter set earlier then applies to these rows.
                    Me.Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

                    '--------Κλείδωμα Κατάστημα Για Επεξεργασία ------
                    Me.LUE_Ypokatasthma.Enabled = False

                End If

            Else    '-------------------------------------Νέα Παραγγελία--------------------------------------------

                '--------Προεπιλεγμένες λιανικής τιμών από Προεπιλογές Παραστατικού------
                If TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Παραστατικό").ToString <> "-1" Then Me.LUE_Parastatiko.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Παραστατικό")).ToString
                ' As in the line above, each default is applied only when it is not -1.
                ' CInt(...).ToString normalises a numeric value such as 5.0 to "5" before it
                ' becomes the EditValue.
                If TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Κατάσταση").ToString <> "-1" Then Me.LUE_Katastash.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Κατάσταση")).ToString

                '--------Μαρκάρουμε ως Πωλητή --> Τον συνδεδεμένο Χρήστη ------
                Me.LUE_Pwlhths.EditValue = MainForm.Username

                ' The movement purpose, vehicle and origin defaults follow the same rule: -1 means
                ' no default, and the editor is left unchanged.
                If TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Σκοπός Διακίνησης").ToString <> "-1" Then Me.LUE_Skopos_Diakinhshs.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Σκοπός Διακίνησης")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Όχημα").ToString <> "-1" Then Me.LUE_Oxhma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Όχημα")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Από").ToString <> "-1" Then Me.LUE_Apo.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Από")).ToString

                ' For a new order, the destination comes from the defaults row. It does not use
                ' the customer-branch fallback that edit mode uses.
                If TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Προς").ToString <> "-1" Then Me.LUE_Pros.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Προς")).ToString
                ' The store and warehouse defaults are applied last among the lookups. The
                ' warehouse editor is the one compared with the retail warehouse in edit mode.
                If TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Κατάστημα").ToString <> "-1" Then Me.LUE_Katasthma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Κατάστημα")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Αποθήκη").ToString <> "-1" Then Me.LUE_Apothikh.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Αποθήκη")).ToString

                ' The notes memo starts from the user's default notes. NULL becomes an empty
                ' string through ToString.
                Me.Memo_Shmeiwseis.Text = TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Λιαν. Σημειώσεις").ToString

            End If

            ' Set in both paths, after the grid source and the editors have been filled.
            Me.Chk_Show_Deleted.Checked = True

        Catch ex As Exception

            ' The wait form is closed first, and only if it is showing, before the error box is
            ' displayed.
            If Me.SplashScreenManager1.IsSplashFormVisible Then Me.SplashScreenManager1.CloseWaitForm()
            ' The text joins the exception message with the full ToString of any inner exception,
            ' which includes its stack trace.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Paraggelies_Add_Edit_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            '------------------------
            Me.BTN_Cancel.PerformClick()

        End Try

    End Sub
End Class
