' Creates or edits a warehouse stocktake header in m0_apografh and, when creating, copies the
' current item balances of the chosen warehouse into m0_apografh_eidh detail rows. On load,
' Fr_Load_Defaults fills the store and warehouse lookups. If the caller has set Do_Edit, the
' record with nr01 = Do_Edit_ID is then read and its fixed fields are locked. BTN_OK_Click
' validates the input. In edit mode it updates only the description and comments; otherwise it
' queries balances, runs the serial-number or online checks, inserts the header and then one
' detail row per accepted balance row. Every query result is kept by name in the shared
' TMP_DataSet.
Imports System.ComponentModel
Imports System.Data
Imports System.Globalization
Imports DevExpress.XtraEditors

Public Class Apografh_Apothikhs_Add_Edit
    ''' <summary>
    ''' Formats quantities in the SQL text with a dot decimal separator whatever the machine locale,
    ''' e.g. 12.5 becomes "12.50".
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Each query first removes any table with the same name before adding its result, so repeated
    ''' loads or OK clicks do not fail on duplicate table names.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Must be set by the caller before the form loads, because Load reads it to decide between add
    ''' and edit.
    ''' </summary>
    Public Do_Edit As Boolean
    ''' <summary>
    ''' Key used both to read the record on load and in the UPDATE's WHERE clause.
    ''' </summary>
    Public Do_Edit_ID As Long
    ''' <summary>
    ''' Stays 0 until a header insert succeeds; after an accepted add, the caller can read the new
    ''' header key here.
    ''' </summary>
    Public Last_Inserted_ID As Long = 0


    Private Sub Apografh_Apothikhs_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The lookups must be filled first, because the edit values assigned below are matched
            ' against each lookup's ValueMember.
            Fr_Load_Defaults()

            If Do_Edit Then
                Dim SQL_String As String = "SELECT
						m0_apografh.nr01			AS `Κωδ.`,
						m0_apografh.id_katasthmatos	AS `Κωδ. Καταστήματος`,
						m0_apografh.id_apothikhs	AS `Κωδ. Αποθήκης`,
						m0_apografh.etos			AS `Έτος Απογραφής`,
						m0_apografh.perigrafh		AS `Περιγραφή Απογραφής`,
						m0_apografh.sxolia			AS `Σχόλια Απογραφής`,
						m0_apografh.online			AS `Online Απογραφή`,
						m0_apografh.Finished		AS `Ολοκληρωμένη`

					FROM [DEM_DB].m0_apografh
					WHERE nr01 = '" & Me.Do_Edit_ID & "' "

                If TMP_DataSet.Tables.Contains("Apografh") Then TMP_DataSet.Tables.Remove("Apografh")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Apografh"))

                ' Zero rows also takes this branch, and clicking Cancel closes the form.
                If TMP_DataSet.Tables("Apografh").Rows.Count <> 1 Then
                    XtraMessageBox.Show($"Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    BTN_Cancel.PerformClick()
                Else
                    Me.Text = $"Επεξεργασία Απογραφής [{Me.Do_Edit_ID.ToString()}]"
                    TXT_Kwdikos.Text = Me.Do_Edit_ID.ToString()

                    ' A stored store code of "-1" leaves the lookup empty, so OK will stop at the
                    ' store check until a store is chosen.
                    If TMP_DataSet.Tables("Apografh").Rows(0)("Κωδ. Καταστήματος").ToString() <> "-1" Then LUE_Katasthma.EditValue = TMP_DataSet.Tables("Apografh").Rows(0)("Κωδ. Καταστήματος") 'ΚΑΤΑΣΤΗΜΑ
                    If TMP_DataSet.Tables("Apografh").Rows(0)("Κωδ. Αποθήκης").ToString() <> "" Then LUE_Apothikh.EditValue = TMP_DataSet.Tables("Apografh").Rows(0)("Κωδ. Αποθήκης") 'ΑΠΟΘΗΚΗ
                    ' An empty year (a DBNull value gives "") keeps the current year set by
                    ' Fr_Load_Defaults.
                    If TMP_DataSet.Tables("Apografh").Rows(0)("Έτος Απογραφής").ToString() <> "" Then Spin_Etos.Value = CInt(TMP_DataSet.Tables("Apografh").Rows(0)("Έτος Απογραφής")) 'ΕΤΟΣ ΑΠΟΓΡΑΦΗΣ

                    Memo_Perigrafh.EditValue = TMP_DataSet.Tables("Apografh").Rows(0)("Περιγραφή Απογραφής").ToString() 'ΠΕΡΙΓΡΑΦΗ
                    Memo_Sxolia.EditValue = TMP_DataSet.Tables("Apografh").Rows(0)("Σχόλια Απογραφής").ToString() 'ΣΧΟΛΙΑ

                    Chk_Online.Checked = TMP_DataSet.Tables("Apografh").Rows(0)("Online Απογραφή")
                End If

                ' These fields are display-only in edit mode, because the UPDATE in BTN_OK_Click
                ' writes only the description and comments.
                LUE_Katasthma.Enabled = False
                LUE_Apothikh.Enabled = False
                Spin_Etos.Enabled = False
                Chk_Online.Enabled = False

            End If


        Catch ex As Exception
            ' Any failure here is reported and the form stays open with whatever had been filled
            ' so far.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Apografh_Apothikhs_Add_Edit_Load). Η αρχικοποίηση της απογραφής δεν έχει ολοκληρωθεί." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the store and warehouse lookup sources and defaults the year to the current one; it
    ''' has its own error handler, so a failure here does not stop the edit-record load in the
    ''' caller.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try

            Dim SQL_String As String = ""

            '-----------------------------------------------------------------------------------------------
            'Κατάστημα
            '-----------------------------------------------------------------------------------------------
            SQL_String = "SELECT
					p01							AS `Κωδικός`,
					CONCAT(p02, ' ', tit_line1) AS `Κατάστημα`
				FROM [PEG_DB].t07
				ORDER BY p01"

            If TMP_DataSet.Tables.Contains("Katasthmata") Then TMP_DataSet.Tables.Remove("Katasthmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Katasthmata"))

            LUE_Katasthma.Properties.DisplayMember = "Κατάστημα"
            LUE_Katasthma.Properties.ValueMember = "Κωδικός"
            LUE_Katasthma.Properties.DataSource = TMP_DataSet.Tables("Katasthmata")

            ' PopulateColumns builds lookup columns from the source table's fields, so the width
            ' settings below depend on the query aliases staying unchanged.
            LUE_Katasthma.Properties.PopulateColumns()
            LUE_Katasthma.Properties.AutoSearchColumnIndex = 3

            LUE_Katasthma.Properties.PopupFormMinSize = New Size(300, 200)

            LUE_Katasthma.Properties.Columns("Κωδικός").Width = 20
            LUE_Katasthma.Properties.Columns("Κατάστημα").Width = 100


            '-----------------------------------------------------------------------------------------------
            'Αποθήκες
            '-----------------------------------------------------------------------------------------------
            SQL_String = "SELECT
					p00 AS `Κωδικός`,
					p01 AS `Αποθήκη`
				FROM [PEG_DB].i16
				ORDER BY p00"

            If TMP_DataSet.Tables.Contains("apothikes") Then TMP_DataSet.Tables.Remove("apothikes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "apothikes"))

            LUE_Apothikh.Properties.DisplayMember = "Αποθήκη"
            LUE_Apothikh.Properties.ValueMember = "Κωδικός"
            LUE_Apothikh.Properties.DataSource = TMP_DataSet.Tables("apothikes")

            LUE_Apothikh.Properties.PopulateColumns()
            LUE_Apothikh.Properties.AutoSearchColumnIndex = 3

            LUE_Apothikh.Properties.PopupFormMinSize = New Size(300, 200)

            LUE_Apothikh.Properties.Columns("Κωδικός").Width = 20
            LUE_Apothikh.Properties.Columns("Αποθήκη").Width = 100

            '-----------------------------------------------------------------------------------------------
            'Έτος Απογραφής
            '-----------------------------------------------------------------------------------------------
            Spin_Etos.EditValue = Now.Year.ToString()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        ' Read in the Finally block, which shows a general error message whenever this is still
        ' True on the way out.
        Dim bHasErrors As Boolean = False

        ' Clears the error list left by a previous OK attempt.
        Memo_Sfalmata.EditValue = ""

        'Control Check
        Try
            ' The checks stop at the first missing field, so only one message is shown per click.
            If LUE_Katasthma.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε ορίσει Κατάστημα απογραφής.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If LUE_Apothikh.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε ορίσει Αποθήκη απογραφής.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Memo_Perigrafh.Text = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει Περιγραφή απογραφής.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            '---------------------------------------------------------------------------------------------------
            'ΑΝ ΕΙΜΑΣΤΕ ΣΕ EDIT MODE, ΠΡΟΧΩΡΑΜΕ ΣΤΗΝ ΑΠΟΘΗΚΕΥΣΗ ΤΗΣ ΑΛΛΑΓΗΣ ΚΑΙ ΕΠΙΣΤΡΕΦΟΥΜΕ ΤΟ OK
            '---------------------------------------------------------------------------------------------------
            If Do_Edit Then
                ' The text of GET_REM_For_ERP_Update is placed after the comments assignment,
                ' which ends with a comma, and directly before WHERE, so it must supply at least
                ' one further assignment.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh SET 
perigrafh       = '" & EscapeSTR(Memo_Perigrafh.Text) & "', 
Sxolia          = '" & EscapeSTR(Memo_Sxolia.Text) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")

                ' Setting DialogResult closes the modal dialog without touching the detail rows.
                Me.DialogResult = DialogResult.OK
                Exit Sub
            End If
            '---------------------------------------------------------------------------------------------------


            'WAIT FORM OPEN
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription($"Αρχικοποίηση Απογραφής σε εξέλιξη...")
            ' Lets the wait form paint before the long balance query blocks the UI thread.
            Application.DoEvents()

            'Normal SQL Pegasus
            Dim SQL_String As String = "SELECT 
					i00.nr01																	AS `ΜΚ`,
					i00.pno																		AS `Κωδικός`,
					i00.name																	AS `Περιγραφή`,
					IFNULL(i01_tot1.ypolp, 0)									 				AS `Υπόλοιπο (PNO)`,
					i00.ps01																	AS `Παρακολουθεί SN`,
					IFNULL(pinakas.sn, '')														AS `SN`,
					IFNULL(pinakas.`Τεμάχια`, 0)												AS `Υπόλοιπο (SN)`,
					IFNULL(Pinakas2.`Τεμάχια`, 0)												AS `Υπόλοιπο (PNO Από i31)`,
					IF(i00.ps01=True, IFNULL(pinakas.`Τεμάχια`, 0), IFNULL(i01_tot1.ypolp, 0))	AS `Υπόλοιπο (Γενικό)`
				FROM [PEG_DB].i00

				LEFT JOIN [PEG_DB].i01_tot1 ON i00.pno = i01_tot1.code AND i01_tot1.xoros = [%%KWD_XWROY%%]
					
				LEFT JOIN
					(SELECT
						i31.p02									AS `SN`,
						SUM(i32_d01.p102) - SUM(i32_d01.p103)	AS `Τεμάχια`,
						i31.p01 AS `Code`
					FROM [PEG_DB].i31
					LEFT JOIN [PEG_DB].i32_d01 ON i31.nr01 = i32_d01.nr01
					WHERE i32_d01.p100 = [%%KWD_XWROY%%]
					GROUP BY i31.nr01, i32_d01.p100 
					HAVING `Τεμάχια` <> 0
					) AS `Pinakas` ON i00.pno = Pinakas.Code
					
				LEFT JOIN
					(SELECT
						SUM(i32_d01.p102) - SUM(i32_d01.p103)	AS `Τεμάχια`,
						i31.p01 AS `Code`
					FROM [PEG_DB].i31
					LEFT JOIN [PEG_DB].i32_d01 ON i31.nr01 = i32_d01.nr01
					WHERE i32_d01.p100 = [%%KWD_XWROY%%]
					GROUP BY i31.p01
					) AS `Pinakas2` ON i00.pno = Pinakas2.Code

				WHERE i00.p202 = 0
				  AND ( i01_tot1.ypolp <> 0 OR pinakas.`Τεμάχια` <> 0 )
				ORDER BY i00.pno"

            'SN Check (Is OFF) or Online
            If (Apografh_Apothikhs.Parakolouthei_SN = False) Or Chk_Online.Checked Then
                ' In the default query, an item with several non-zero serial records joins to
                ' several rows, one per serial. This simpler query instead returns one row per
                ' item and copies the warehouse balance into every balance column, so no serial
                ' rows reach the checks or the detail inserts.
                SQL_String = "SET @ypoloipo = 0.0;
					SELECT 
						i00.nr01								AS `ΜΚ`,
						i00.pno									AS `Κωδικός`,
						i00.name								AS `Περιγραφή`,
						@ypoloipo := IFNULL(i01_tot1.ypolp, 0) 	AS `Υπόλοιπο (PNO)`,
						i00.ps01								AS `Παρακολουθεί SN`,
						''										AS `SN`,
						@ypoloipo								AS `Υπόλοιπο (SN)`,
						@ypoloipo								AS `Υπόλοιπο (PNO Από i31)`,
						@ypoloipo								AS `Υπόλοιπο (Γενικό)`
					
					FROM [PEG_DB].i00
					LEFT JOIN [PEG_DB].i01_tot1 ON i00.pno = i01_tot1.code AND i01_tot1.xoros = [%%KWD_XWROY%%]
					WHERE i00.p202 = 0
					  AND i01_tot1.ypolp <> 0
					ORDER BY i00.pno"
            End If

            ' Every occurrence of the placeholder is replaced with the selected warehouse code as
            ' plain text; for example, code 3 gives "xoros = 3" and "p100 = 3".
            SQL_String = SQL_String.Replace("[%%KWD_XWROY%%]", LUE_Apothikh.EditValue.ToString())

            If TMP_DataSet.Tables.Contains("Pegasus_List") Then TMP_DataSet.Tables.Remove("Pegasus_List")
            ' This table drives both the checks below and the detail inserts.
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Pegasus_List"))

            'SN Check (Is ON)
            If (Apografh_Apothikhs.Parakolouthei_SN = True) And (Chk_Online.Checked = False) Then
                Dim SN_Check_Error As String = ""
                Dim bHas_Error_SN_PNO As Boolean = False

                For Each eidos As DataRow In TMP_DataSet.Tables("Pegasus_List").Rows
                    If (eidos("SN").ToString() <> "") Or (CBool(eidos("Παρακολουθεί SN"))) Then
                        ' A serial-related row is accepted only if its serial quantity text is
                        ' exactly "-1", "0" or "1"; a quantity of 2, for example, flags the row.
                        If Not {"-1", "0", "1"}.Contains(eidos("Υπόλοιπο (SN)").ToString()) Then bHas_Error_SN_PNO = True

                        ' The item's warehouse balance must equal its total from the serial
                        ' movements after CInt rounding; for example, 4.4 against 4 passes because
                        ' both become 4.
                        If CInt(eidos("Υπόλοιπο (PNO)")) <> CInt(eidos("Υπόλοιπο (PNO Από i31)")) Then bHas_Error_SN_PNO = True
                    End If

                    ' Flags a row that has a serial while its item is not marked as tracking
                    ' serials, and the reverse case.
                    If ((eidos("SN").ToString() = "") And (CBool(eidos("Παρακολουθεί SN")))) Or ((eidos("SN").ToString() <> "") And (CBool(eidos("Παρακολουθεί SN")) = False)) Then bHas_Error_SN_PNO = True

                    If bHas_Error_SN_PNO Then
                        bHasErrors = True
                        ' The block is written once per flagged row, so an item flagged on several
                        ' of its serial rows appears several times.
                        SN_Check_Error &= $"Είδος: {eidos("Κωδικός").ToString()} / {eidos("Περιγραφή").ToString()}" & vbCrLf

                        SN_Check_Error &= $"Παρακολουθεί Serial Number: {CBool(eidos("Παρακολουθεί SN"))}" & vbCrLf

                        Dim view As DataView = TMP_DataSet.Tables("Pegasus_List").DefaultView

                        ' Shows every serial row of the same item code; the filter stays on the
                        ' DefaultView, but later loops read Rows directly and are not affected.
                        view.RowFilter = "[Κωδικός] = '" & eidos("Κωδικός").ToString() & "'"

                        For Each drv2 As DataRowView In view
                            SN_Check_Error &= $"Serial Numbers: {drv2("SN").ToString()} [{drv2("Υπόλοιπο (SN)").ToString()} Τεμ]" & vbCrLf
                        Next

                        SN_Check_Error &= $"Σύνολο ποσότητας (Υπολογισμός από Αποθήκη): {CDbl(eidos("Υπόλοιπο (PNO)"))}" & vbCrLf
                        SN_Check_Error &= $"Σύνολο ποσότητας (Υπολογισμός από Serial Numbers): {CDbl(eidos("Υπόλοιπο (PNO από i31)"))}" & vbCrLf & vbCrLf
                        ' Only the per-row flag is reset; bHasErrors stays True so the process
                        ' stops after the loop.
                        bHas_Error_SN_PNO = False
                    End If
                Next

                Memo_Sfalmata.EditValue = SN_Check_Error

                ' Leaving here runs the Finally block, which closes the wait form and shows the
                ' general error message.
                If bHasErrors Then Exit Sub
            End If

            'Online Check
            If Chk_Online.Checked = True Then
                Memo_Sfalmata.Text = ""
                ' In online mode, the items that track serials are listed, because the insert loop
                ' below skips them.
                For Each eidos As DataRow In TMP_DataSet.Tables("Pegasus_List").Rows
                    If CBool(eidos("Παρακολουθεί SN")) Then
                        Memo_Sfalmata.Text &= $"Είδος: {eidos("Κωδικός").ToString()} / {eidos("Περιγραφή").ToString()}" & vbCrLf
                    End If
                Next

                If Memo_Sfalmata.Text <> "" Then
                    bHasErrors = True
                    Memo_Sfalmata.Text &= vbCrLf & vbCrLf & "Τα παραπάνω είδη παρακολουθούν [Serial Numbers]. Δεν θα μπορέσετε να τα απογράψετε με την Online απογραφή εκτός και αν δεν χρειάζεται να τα απογράψετε. Σε κάθε άλλη περίπτωση, για να τα απογράψετε με Online απογραφή, θα πρέπει να απενεργοποιήσετε την [Παρακολούθηση Serial Numbers]"
                    Memo_Sfalmata.SelectionStart = Memo_Sfalmata.Text.Length
                    Memo_Sfalmata.ScrollToCaret()

                    ' The wait form is closed first so that the confirmation dialog is not
                    ' covered.
                    If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                    If XtraMessageBox.Show(Me, "Βρέθηκαν είδη που παρακολουθούν [Serial Numbers]." & vbCrLf & vbCrLf & "Θέλετε να προχωρήσετε με την προσθήκη της απογραφής ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Clearing the flag stops the Finally block from reporting errors when the
                        ' user chooses to proceed; choosing No keeps it True, so the message
                        ' appears.
                        bHasErrors = False
                    Else
                        Exit Sub
                    End If
                End If
            End If

            '1) a) Κεφαλίδα Απογραφής
            Dim rowid As String = ""
            Dim SQL_String2 As String

            ' The header is stored with finished set to '0', and LAST_INSERT_ID is selected in the
            ' same batch so the new key comes back with the insert.
            SQL_String2 = "INSERT INTO [DEM_DB].m0_apografh (id_apothikhs, apothikh, id_katasthmatos, katasthma, perigrafh, etos, sxolia, online, finished,
				remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & LUE_Apothikh.EditValue.ToString() & "', 
'" & EscapeSTR(LUE_Apothikh.Text) & "', 
'" & LUE_Katasthma.EditValue.ToString() & "', 
'" & EscapeSTR(LUE_Katasthma.Text) & "', 
'" & EscapeSTR(Memo_Perigrafh.EditValue.ToString()) & "', 
'" & Spin_Etos.EditValue.ToString() & "', 
'" & EscapeSTR(Memo_Sxolia.EditValue.ToString()) & "', 
'" & If(Chk_Online.Checked = True, "1", "0") & "', 
'0', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"


            ' The returned key links every detail row through list_id.
            Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL_String2)

            'Insert Details
            For Each eidi As DataRow In TMP_DataSet.Tables("Pegasus_List").Rows
                ' Serial-tracked items are skipped only in online mode; otherwise every row is
                ' inserted, including one row per serial.
                If CBool(eidi("Παρακολουθεί SN")) And Chk_Online.Checked = True Then
                    'If Serial Number is ON - We Continue to the next record, do not save the records
                Else
                    ' pos_pegasus gets the general balance and pos_diafora its negation; for
                    ' example, a balance of 5 gives "5.00" and "-5.00". Each detail is a separate
                    ' statement, so if one fails, the header and the earlier details remain and
                    ' the Catch block reports the error.
                    SQL_String2 = "INSERT INTO [DEM_DB].m0_apografh_eidh (list_id, mk_eidous, sn, pos_pegasus, pos_diafora,  remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & Last_Inserted_ID.ToString() & "', '" & eidi("ΜΚ").ToString() & "', '" & EscapeSTR(eidi("SN").ToString()) & "', '" & CDbl(eidi("Υπόλοιπο (Γενικό)")).ToString("F2", US_Culture.NumberFormat) & "', '" & (-1.0 * CDbl(eidi("Υπόλοιπο (Γενικό)"))).ToString("F2", US_Culture.NumberFormat) & "', " & GET_REM_For_ERP_Insert() & ")"
                    DATABASE_UPDATE(SQL_String2)
                End If
            Next

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, $"Επιτυχής Καταχώρηση.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The success message is shown before DialogResult closes the dialog.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click). Η αρχικοποίηση της απογραφής δεν έχει ολοκληρωθεί." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Exit Sub still runs the Finally block, so the wait form is closed even after an
            ' error.
            Exit Sub
        Finally
            'WAIT FORM CLOSE
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            ' This also fires after a failed serial check and after a declined online
            ' confirmation, since both leave the flag True.
            If bHasErrors Then
                XtraMessageBox.Show(Me, $"Βρέθηκαν σφάλματα. Θα πρέπει να τα διορθώσετε για να προχωρήσετε σε απογραφή. Η διαδικασία σταματά.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        ' Closing a modal dialog without setting DialogResult returns Cancel to the caller, which
        ' leaves Last_Inserted_ID unchanged.
        Me.Close()
    End Sub

End Class
