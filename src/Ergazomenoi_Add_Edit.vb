' A dialog form that adds a new row to m0_ergazomenoi or edits an existing one, chosen by Do_Edit
' and Do_Edit_ID, which the caller sets before showing it. On load the store lookup is filled
' first, and in edit mode one row is then read and copied into the controls. OK validates the
' inputs and builds a single UPDATE or INSERT string with every free-text value passed through
' SQL_Escape, then sets DialogResult so the caller can read Last_Inserted_ID. Other buttons fill
' the name and address from an AFM lookup, or open the salary and economics forms for a saved
' record, which is recognised by a numeric code in TXT_Kwdikos.
Imports DevExpress.XtraEditors

Public Class Ergazomenoi_Add_Edit
	''' <summary>
	''' A fixed culture, so the hours value written to the database is formatted the same way
	''' whatever the machine's regional settings are.
	''' </summary>
	Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
	''' <summary>
	''' Holds the store list (Lista_Katasthmatwn) bound to LUE_Katasthmata and the loaded row
	''' (Ergazomenos). Each table is removed before it is added again, because a DataSet refuses a
	''' second table with the same name.
	''' </summary>
	Private ReadOnly TMP_DataSet As New DataSet
	''' <summary>
	''' Set by the caller before the form is shown: True together with the nr01 of the row to edit,
	''' otherwise the form inserts a new row.
	''' </summary>
	Public Do_Edit As Boolean, Do_Edit_ID As Integer
	''' <summary>
	''' Filled only by the insert branch of BTN_OK_Click, so it stays 0 after an edit.
	''' </summary>
	Public Last_Inserted_ID As Integer = 0

	Private Sub Settings_Ergazomenoi_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Try
			' Must run first: the lookup needs its DataSource and ValueMember before the stored
			' store code is assigned to its EditValue further down.
			Call Fr_Load_Default_Values()

			Select Case Do_Edit
				Case True
					Dim SQL_Select = "SELECT
                    m0_ergazomenoi.nr01                            AS `Κωδ.`,
                    m0_ergazomenoi.epwnymo                         AS `Επώνυμο`,
                    m0_ergazomenoi.epwnymo                         AS `Επώνυμο`,
                    m0_ergazomenoi.onoma                           AS `Όνομα`,
                    m0_ergazomenoi.afm                             AS `Α.Φ.Μ`,
                    m0_ergazomenoi.amka                            AS `Α.Μ.Κ.Α`,
                    m0_ergazomenoi.ika                             AS `Ι.Κ.Α`,
                    m0_ergazomenoi.adt                             AS `Αρ. Δελτίου Ταυτότητας`,
                    m0_ergazomenoi.katasthma_id                    AS `Κατάστημα Εργασίας`,
                    m0_ergazomenoi.polh                            AS `Πόλη`,
                    m0_ergazomenoi.perioxh                         AS `Περιοχή`,
                    m0_ergazomenoi.tk                              AS `Τ.Κ`, 
                    m0_ergazomenoi.dieythinsh                      AS `Διεύθυνση`, 
                    m0_ergazomenoi.thlefwno1                       AS `Τηλέφωνο (1)`, 
                    m0_ergazomenoi.thlefwno2                       AS `Τηλέφωνο (2)`,
                    m0_ergazomenoi.kinhto1                         AS `Κινητό (1)`,
                    m0_ergazomenoi.kinhto2                         AS `Κινητό (2)`,
                    m0_ergazomenoi.Email1                          AS `Email (1)`,
                    m0_ergazomenoi.Email2                          AS `Email (2)`,
                    m0_ergazomenoi.enabled                         AS `Ενεργός`,
                    m0_ergazomenoi.wres_ergasias                   AS `Ώρες Εργασίας`,
                    CAST(m0_ergazomenoi.hm_proslhpshs AS DATETIME) AS `Ημ. Πρόσληψης`,
                    CAST(m0_ergazomenoi.hm_apolyshs AS DATETIME)   AS `Ημ. Απόλυσης`,
                    m0_ergazomenoi.info                            AS 'Παρατηρήσεις'
                    FROM [DEM_DB].m0_ergazomenoi
                    LEFT JOIN [PEG_DB].t07 ON m0_ergazomenoi.katasthma_id = t07.p01
                    WHERE m0_ergazomenoi.nr01 = '" & Do_Edit_ID & "' "

					If TMP_DataSet.Tables.Contains("Ergazomenos") Then TMP_DataSet.Tables.Remove("Ergazomenos")
					TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Select, "Ergazomenos"))

					' Both zero matches and several matches stop here, and the form is closed
					' through the cancel button instead of being shown half-filled.
					If TMP_DataSet.Tables("Ergazomenos").Rows.Count <> 1 Then
						XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
						BTN_Cancel.PerformClick()
						Exit Sub
					End If

					TXT_Kwdikos.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Κωδ.").ToString()
					TXT_Epwnymo.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Επώνυμο").ToString()
					TXT_Onoma.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Όνομα").ToString()
					TXT_AFM.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Α.Φ.Μ").ToString()
					TXT_AMKA.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Α.Μ.Κ.Α").ToString()
					TXT_IKA.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Ι.Κ.Α").ToString()
					TXT_adt.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Αρ. Δελτίου Ταυτότητας").ToString()
					' A store code is applied only if it is numeric. It is matched against the
					' lookup's ValueMember column (p01), the same column the query joins t07 on.
					If IsNumeric(TMP_DataSet.Tables("Ergazomenos").Rows(0)("Κατάστημα Εργασίας")) Then LUE_Katasthmata.EditValue = CInt(TMP_DataSet.Tables("Ergazomenos").Rows(0)("Κατάστημα Εργασίας"))
					TXT_Polh.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Πόλη").ToString()
					TXT_Perioxh.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Περιοχή").ToString()
					TXT_TK.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Τ.Κ").ToString()
					TXT_Dieythinsh.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Διεύθυνση").ToString()
					TXT_Thl1.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Τηλέφωνο (1)").ToString()
					TXT_Thl2.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Τηλέφωνο (2)").ToString()
					TXT_Kin1.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Κινητό (1)").ToString()
					TXT_Kin2.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Κινητό (2)").ToString()
					TXT_Email1.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Email (1)").ToString()
					TXT_Email2.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Email (2)").ToString()
					Memo_Info.Text = TMP_DataSet.Tables("Ergazomenos").Rows(0)("Παρατηρήσεις").ToString()

					' Setting Checked raises Chk_Enabled_CheckedChanged, which leaves DT_Apolysh
					' editable only for inactive employees.
					Chk_Enabled.Checked = CBool(TMP_DataSet.Tables("Ergazomenos").Rows(0)("Ενεργός"))
					Spin_Wres_Ergasias.EditValue = CDbl(TMP_DataSet.Tables("Ergazomenos").Rows(0)("Ώρες Εργασίας"))
					DT_Proslhpsh.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("Ergazomenos").Rows(0)("Ημ. Πρόσληψης"))
					' The dismissal date is read only for inactive employees. Active ones are
					' always saved with a fixed date that this form never loads back.
					If Chk_Enabled.Checked = False Then
						DT_Apolysh.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("Ergazomenos").Rows(0)("Ημ. Απόλυσης"))
					End If

					Me.Text = "Επεξεργασία Στοιχείων [" & TXT_Epwnymo.Text & " " & TXT_Onoma.Text & "]"

				Case Else
					Me.Text = "Προσθήκη Νέων Στοιχείων"
					' This non-numeric text is what the salary and economics buttons test with
					' IsNumeric, so they refuse a record that has not been saved yet.
					TXT_Kwdikos.Text = "* Νέος *"
			End Select
		Catch ex As Exception
			' Any failure while loading is reported, and the form is then closed through the
			' cancel button.
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_Ergazomenoi_Add_Edit_Load)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
			BTN_Cancel.PerformClick()
		End Try
	End Sub
	''' <summary>
	''' Loads every t07 row, ordered by p01, into the lookup. The user sees p02 and tit_line1 joined
	''' by a space, while EditValue holds p01. On failure only a message is shown, and the lookup
	''' can be left without a data source.
	''' </summary>
	Private Sub Fr_Load_Default_Values()
		Try
			Dim SQL_Select = "SELECT
                    nr01                        AS `ΜΚ`,
                    p01                         AS `Κωδικός`,
                    CONCAT(p02, ' ', tit_line1) AS `Περιγραφή`
                FROM [PEG_DB].t07
                ORDER BY p01"

			If TMP_DataSet.Tables.Contains("Lista_Katasthmatwn") Then TMP_DataSet.Tables.Remove("Lista_Katasthmatwn")
			TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Select, "Lista_Katasthmatwn"))
			LUE_Katasthmata.Properties.DisplayMember = "Περιγραφή"
			LUE_Katasthmata.Properties.ValueMember = "Κωδικός"
			LUE_Katasthmata.Properties.DataSource = TMP_DataSet.Tables("Lista_Katasthmatwn")

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' The AFM must be non-empty, exactly 9 characters long and pass IsNumeric before Taxis_Execute
	''' is called. For example, "12345678" (8 characters) is rejected without any lookup.
	''' </summary>
	Private Sub BTN_Check_Taxis_Click(sender As Object, e As EventArgs) Handles BTN_Check_Taxis.Click
		If TXT_AFM.Text = "" Then
			XtraMessageBox.Show(Me, "Συμπληρώστε Α.Φ.Μ. για την αναζήτηση στοιχείων στο TAXIS.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		ElseIf TXT_AFM.Text.Length <> 9 OrElse Not IsNumeric(TXT_AFM.Text) Then
			XtraMessageBox.Show(Me, "Οι χαρακτήρες που έχετε συμπληρώσει δεν αντιστοιχούν σε μορφή Α.Φ.Μ.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		End If

		Try
			' An empty item 0 means success, and item 1 is then a summary shown for confirmation.
			' A non-empty item 0 is shown as the error title, with item 1 as its detail.
			Dim vTaxisOut As List(Of String) = Taxis_Execute(TXT_AFM.Text, False, "", "", "", "", "")
			If vTaxisOut(0).ToString() = "" Then
				If XtraMessageBox.Show(vTaxisOut(1).ToString() & vbNewLine & vbNewLine & "Θέλετε να γίνει εισαγωγή των στοιχείων ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
					' Items 8 to 12 fill surname, address (items 9 and 10 joined with no
					' separator), postcode and city. Each is cut by String_Limit to 50, or to 5
					' for the postcode. The first name is left untouched.
					TXT_Epwnymo.Text = String_Limit(vTaxisOut(8).ToString(), 50)
					TXT_Dieythinsh.Text = String_Limit(vTaxisOut(9).ToString() + vTaxisOut(10).ToString(), 50)
					TXT_TK.Text = String_Limit(vTaxisOut(11).ToString(), 5)
					TXT_Polh.Text = String_Limit(vTaxisOut(12).ToString(), 50)
				End If
			Else
				XtraMessageBox.Show(Me, vTaxisOut(0).ToString() & vbNewLine &
										"Σφάλμα: " & vTaxisOut(1).ToString(), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Check_Taxis_Click)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' The dismissal date can be edited only while the employee is marked inactive.
	''' </summary>
	Private Sub Chk_Enabled_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Enabled.CheckedChanged
		DT_Apolysh.Enabled = Not Chk_Enabled.Checked
	End Sub
	''' <summary>
	''' Returns Nothing or an empty string unchanged, and otherwise the MySQL-escaped text, so
	''' quotes and backslashes typed by the user stay inside the single-quoted literals built in
	''' BTN_OK_Click.
	''' </summary>
	Private Function SQL_Escape(value As String) As String
		If String.IsNullOrEmpty(value) Then Return value
		Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
	End Function
	''' <summary>
	''' Checks run in a fixed order: surname, store, hire date, then, for inactive employees only, a
	''' dismissal date that exists and is not earlier than the hire date. Only "&lt;" is tested, so
	''' a dismissal on the hire day itself is accepted.
	''' </summary>
	Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
		If TXT_Epwnymo.Text = "" Then
			XtraMessageBox.Show("Συμπληρώστε Επώνυμο. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		ElseIf LUE_Katasthmata.EditValue Is Nothing Then
			XtraMessageBox.Show("Συμπληρώστε κατάστημα εξυπηρέτησης. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		ElseIf Not IsDate(DT_Proslhpsh.EditValue) Then
			XtraMessageBox.Show("Συμπληρώστε Ημερομηνία Πρόσληψης. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		End If

		If Chk_Enabled.Checked = False Then
			If Not IsDate(DT_Apolysh.EditValue) Then
				XtraMessageBox.Show("Η ημερομηνία απόλυσης είναι υποχρεωτικό πεδίο εφόσον απενεργοποιήσατε τον εργαζόμενο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			ElseIf Convert.ToDateTime(DT_Apolysh.EditValue) < Convert.ToDateTime(DT_Proslhpsh.EditValue) Then
				XtraMessageBox.Show("Η ημερομηνία απόλυσης δεν μπορεί να είναι προγενέστερη της πρόσληψης", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If
		End If

		Try
			' Both branches write the same columns in the same format. Enabled is written as '1'
			' or '0', hours are rounded to a whole number by F0 (37.6 becomes '38'), dates use
			' yyyy-MM-dd, and active employees get the fixed hm_apolyshs '0100-01-01'.
			Select Case Do_Edit
				Case True
					' The SET list ends with a comma after hm_apolyshs, so the text returned by
					' GET_REM_For_ERP_Update has to complete the list before WHERE.
					DATABASE_UPDATE("UPDATE [DEM_DB].m0_ergazomenoi SET 
epwnymo       = '" & SQL_Escape(TXT_Epwnymo.Text) & "', 
onoma         = '" & SQL_Escape(TXT_Onoma.Text) & "', 
afm           = '" & SQL_Escape(TXT_AFM.Text) & "', 
amka          = '" & SQL_Escape(TXT_AMKA.Text) & "', 
ika           = '" & SQL_Escape(TXT_IKA.Text) & "', 
adt           = '" & SQL_Escape(TXT_adt.Text) & "', 
katasthma_id  = '" & SQL_Escape(LUE_Katasthmata.EditValue.ToString()) & "', 
polh          = '" & SQL_Escape(TXT_Polh.Text) & "', 
perioxh       = '" & SQL_Escape(TXT_Perioxh.Text) & "', 
tk            = '" & SQL_Escape(TXT_TK.Text) & "', 
dieythinsh    = '" & SQL_Escape(TXT_Dieythinsh.Text) & "', 
thlefwno1     = '" & SQL_Escape(TXT_Thl1.Text) & "', 
thlefwno2     = '" & SQL_Escape(TXT_Thl2.Text) & "', 
kinhto1       = '" & SQL_Escape(TXT_Kin1.Text) & "', 
kinhto2       = '" & SQL_Escape(TXT_Kin2.Text) & "', 
email1        = '" & SQL_Escape(TXT_Email1.Text) & "', 
email2        = '" & SQL_Escape(TXT_Email2.Text) & "', 
info          = '" & SQL_Escape(Memo_Info.Text) & "', 
enabled       = '" & If(Chk_Enabled.Checked = True, "1", "0") & "', 
wres_ergasias = '" & CDbl(Spin_Wres_Ergasias.EditValue).ToString("F0", US_Culture.NumberFormat) & "', 
hm_proslhpshs = '" & Convert.ToDateTime(DT_Proslhpsh.EditValue).ToString("yyyy-MM-dd") & "', 
hm_apolyshs   = '" & If(Chk_Enabled.Checked = True, "0100-01-01", Convert.ToDateTime(DT_Apolysh.EditValue).ToString("yyyy-MM-dd")) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")

				Case Else
					' The INSERT and SELECT LAST_INSERT_ID() are sent as one command, so
					' DATABASE_UPDATE_RETURN_LAST_ID can hand back the generated key. The six rem
					' columns get their values from the text of GET_REM_For_ERP_Insert, which
					' follows info in the values list.
					Dim SQL_Update = "INSERT INTO [DEM_DB].m0_ergazomenoi (
                        epwnymo, onoma, afm, amka, ika, adt, katasthma_id, polh, perioxh, tk, dieythinsh, thlefwno1, thlefwno2, kinhto1, kinhto2, email1, email2, enabled, wres_ergasias, hm_proslhpshs, hm_apolyshs, info,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & SQL_Escape(TXT_Epwnymo.Text) & "', 
'" & SQL_Escape(TXT_Onoma.Text) & "', 
'" & SQL_Escape(TXT_AFM.Text) & "', 
'" & SQL_Escape(TXT_AMKA.Text) & "', 
'" & SQL_Escape(TXT_IKA.Text) & "', 
'" & SQL_Escape(TXT_adt.Text) & "', 
'" & SQL_Escape(LUE_Katasthmata.EditValue.ToString()) & "', 
'" & SQL_Escape(TXT_Polh.Text) & "', 
'" & SQL_Escape(TXT_Perioxh.Text) & "', 
'" & SQL_Escape(TXT_TK.Text) & "', 
'" & SQL_Escape(TXT_Dieythinsh.Text) & "', 
'" & SQL_Escape(TXT_Thl1.Text) & "', 
'" & SQL_Escape(TXT_Thl2.Text) & "', 
'" & SQL_Escape(TXT_Kin1.Text) & "', 
'" & SQL_Escape(TXT_Kin2.Text) & "', 
'" & SQL_Escape(TXT_Email1.Text) & "', 
'" & SQL_Escape(TXT_Email2.Text) & "', 
'" & If(Chk_Enabled.Checked = True, "1", "0") & "', 
'" & CDbl(Spin_Wres_Ergasias.EditValue).ToString("F0", US_Culture.NumberFormat) & "', 
'" & Convert.ToDateTime(DT_Proslhpsh.EditValue).ToString("yyyy-MM-dd") & "', 
'" & If(Chk_Enabled.Checked = True, "0100-01-01", Convert.ToDateTime(DT_Apolysh.EditValue).ToString("yyyy-MM-dd")) & "', 
'" & SQL_Escape(Memo_Info.Text) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"

					Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL_Update)
			End Select

			' Setting DialogResult closes a form shown with ShowDialog and tells the caller the
			' save succeeded. On an exception it is not set, so the form stays open with the
			' user's input.
			Me.DialogResult = DialogResult.OK
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
		Me.Close()
	End Sub
	''' <summary>
	''' Only a saved, active employee reaches the salary form. The active state is read from the
	''' database, so an unsaved change of Chk_Enabled has no effect here.
	''' </summary>
	Private Sub BTN_Settings_Misthos_Click(sender As Object, e As EventArgs) Handles BTN_Settings_Misthos.Click
		Try
			If Not IsNumeric(TXT_Kwdikos.Text) Then
				XtraMessageBox.Show(Me, "Πρέπει πρώτα να καταχωρήσετε τον νέο εργαζόμενο για να μπορέσετε να διαχειριστείτε τον μισθό του.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			ElseIf Not CBool(RETURN_SINGLE_VALUE("SELECT enabled FROM [DEM_DB].m0_ergazomenoi WHERE nr01 = '" & TXT_Kwdikos.Text & "'")) Then
				XtraMessageBox.Show(Me, "Ο εργαζόμενος δεν είναι ενεργός. Θα πρέπει να είναι ενεργός για να διαχειριστείτε τον μισθό του.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim vExistance As String = RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_ergazomenoi_misthos WHERE ergazomenos_nr01 = '" & TXT_Kwdikos.Text & "'")

			' No salary row means add mode, with the employee preset and the lookup disabled.
			' Otherwise the existing row is locked, edited, then unlocked.
			If vExistance = "" Then '-- Δεν υπάρχει
				Misthos_Ergazomenou_Add_Edit.Do_Edit = False
				Misthos_Ergazomenou_Add_Edit.LUE_Ergazomenoi.EditValue = CInt(TXT_Kwdikos.Text)
				Misthos_Ergazomenou_Add_Edit.LUE_Ergazomenoi.Enabled = False
				Misthos_Ergazomenou_Add_Edit.ShowDialog()
			Else
				' If the lock cannot be taken, nothing opens, but the Finally block still runs.
				If Not Lock_Record_For_Edit("m0_ergazomenoi_misthos", CInt(vExistance)) Then Exit Sub
				Misthos_Ergazomenou_Add_Edit.Do_Edit = True
				Misthos_Ergazomenou_Add_Edit.Do_Edit_ID = CInt(vExistance)
				Misthos_Ergazomenou_Add_Edit.ShowDialog()
				' Unlocking happens only after the modal dialog has returned.
				Call Unlock_Record_After_Edit("m0_ergazomenoi_misthos", CInt(vExistance))
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' Disposing the default instance means the next access creates a fresh form, so
			' Do_Edit and the disabled lookup set in this call don't carry over.
			Misthos_Ergazomenou_Add_Edit.Dispose()
		End Try
	End Sub
	Private Sub BTN_Oikonomikh_Kartela_Click(sender As Object, e As EventArgs) Handles BTN_Oikonomikh_Kartela.Click
		Try
			If Not IsNumeric(TXT_Kwdikos.Text) Then
				XtraMessageBox.Show(Me, "Δεν έχετε καταχωρήσει ακόμη τα στοιχεία του Εργαζόμενου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			' Passes the code and the name as "surname first-name" to the economics form before
			' showing it modally. Unlike the salary button, this one does not check whether the
			' employee is active.
			Ergazomenoi_Economics.Ergazomenos_ID = CLng(TXT_Kwdikos.Text)
			Ergazomenoi_Economics.Ergazomenos_Name = TXT_Epwnymo.Text & " " & TXT_Onoma.Text
			Ergazomenoi_Economics.ShowDialog()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Oikonomikh_Kartela_ItemClick).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
End Class
