' Provides a dialog for adding a new doctor record or editing an existing one in the m1_doctors
' table. On load it fills the store lookup first, then, in edit mode, reads the row keyed by
' Do_Edit_ID into the text boxes. Before opening the form, the caller sets Do_Edit and Do_Edit_ID.
' After an insert, the caller can read Last_Inserted_ID once DialogResult is OK. The TAXIS button
' can prefill several fields from a lookup by tax number, and the OK button validates the input
' and writes an UPDATE or an INSERT.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.LookAndFeel
Imports MySql.Data.MySqlClient

Public Class Doctors_Add_Edit

    ''' <summary>
    ''' Holds two named tables, "Doctor" and "Lista_Katasthmatwn". Each is removed before being
    ''' re-added, because DataSet.Tables.Add throws on a duplicate table name.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' Set by the caller before showing the form. True means load and update the row whose nr01
    ''' equals Do_Edit_ID. False means insert a new row.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Receives the new nr01 after a successful insert and stays 0 in edit mode.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0

    Private Sub Doctors_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' The store list must be bound before the doctor's katasthma_id is assigned below, so
            ' that the lookup can resolve that value to a description.
            Call Fr_Load_Default_Values()

            If Do_Edit = True Then

                Dim SQL_String As String = "SELECT
                        m1_doctors.nr01         AS `Κωδ.`,
                        m1_doctors.afm          AS `Α.Φ.Μ`,
                        m1_doctors.epwnymo      AS `Επώνυμο`,
	                    m1_doctors.onoma        AS `Όνομα`,
                        m1_doctors.diakritiko   AS `Διακριτικό`,
                        m1_doctors.eidikothta   AS `Ειδικότητα`,
                        m1_doctors.katasthma_id AS `Κατάστημα Εξυπηρέτησης`,
                        m1_doctors.polh         AS `Πόλη`,
                        m1_doctors.perioxh      AS `Περιοχή`,
                        m1_doctors.tk           AS `Τ.Κ`, 
                        m1_doctors.dieythinsh   AS `Διεύθυνση`, 
                        m1_doctors.thlefwno1    AS `Τηλέφωνο (1)`, 
                        m1_doctors.thlefwno2    AS `Τηλέφωνο (2)`,
                        m1_doctors.kinhto1      AS `Κινητό (1)`,
                        m1_doctors.kinhto2      AS `Κινητό (2)`,
                        m1_doctors.Email1       AS `Email (1)`,
                        m1_doctors.Email2       AS `Email (2)`,
                        m1_doctors.info         AS `Σημειώσεις`
                    FROM [DEM_DB].m1_doctors
                    LEFT JOIN [PEG_DB].t07 ON m1_doctors.katasthma_id = t07.p01
                    WHERE m1_doctors.nr01 = '" & Do_Edit_ID & "' "

                If TMP_DataSet.Tables.Contains("Doctor") Then TMP_DataSet.Tables.Remove("Doctor")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Doctor"))

                ' Any count other than one, including zero rows, is treated as an error, and the
                ' form closes through the cancel button.
                If TMP_DataSet.Tables("Doctor").Rows.Count <> 1 Then

                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    BTN_Cancel.PerformClick()

                Else
                    TXT_Kwdikos.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Κωδ.").ToString
                    TXT_AFM.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Α.Φ.Μ").ToString
                    TXT_Epwnymo.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Επώνυμο").ToString
                    TXT_Onoma.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Όνομα").ToString
                    TXT_Diakritiko.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Διακριτικό").ToString
                    TXT_Eidikothta.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Ειδικότητα").ToString
                    ' A DBNull or non-numeric store value leaves the lookup empty, so OK will then
                    ' refuse to save until a store is chosen. The integer must match a Κωδικός
                    ' value in the list for a description to appear.
                    If IsNumeric(TMP_DataSet.Tables("Doctor").Rows(0).Item("Κατάστημα Εξυπηρέτησης")) = True Then LUE_Katasthmata.EditValue = CInt(TMP_DataSet.Tables("Doctor").Rows(0).Item("Κατάστημα Εξυπηρέτησης"))
                    TXT_Polh.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Πόλη").ToString
                    TXT_Perioxh.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Περιοχή").ToString
                    TXT_TK.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Τ.Κ").ToString
                    TXT_Dieythinsh.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Διεύθυνση").ToString
                    TXT_Thl1.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Τηλέφωνο (1)").ToString
                    TXT_Thl2.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Τηλέφωνο (2)").ToString
                    TXT_Kin1.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Κινητό (1)").ToString
                    TXT_Kin2.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Κινητό (2)").ToString
                    TXT_Email1.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Email (1)").ToString
                    TXT_Email2.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Email (2)").ToString
                    Memo_Info.Text = TMP_DataSet.Tables("Doctor").Rows(0).Item("Σημειώσεις").ToString
                    Me.Text = "Επεξεργασία Στοιχείων [" & TXT_Epwnymo.Text & " " & TXT_Onoma.Text & "]"

                End If

            Else
                Me.Text = "Προσθήκη Νέων Στοιχείων"
                ' This placeholder is display only; the insert never reads TXT_Kwdikos.
                TXT_Kwdikos.Text = "* Νέος *"
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Doctors_Add_Remove_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Any failure during load closes the form without setting a DialogResult.
            BTN_Cancel.PerformClick()
        End Try

    End Sub

    Private Sub Fr_Load_Default_Values()

        Try

            ' Lookup rows expose p01 as the value and "p02 tit_line1" as the text. For example,
            ' p02 "Κεντρικό" with tit_line1 "Αθήνα" displays as "Κεντρικό Αθήνα".
            Dim SQL_String As String = "SELECT
                    nr01                        AS `ΜΚ`,
                    p01                         AS `Κωδικός`,
                    CONCAT(p02, ' ', tit_line1) AS `Περιγραφή`
                FROM [PEG_DB].t07
                ORDER BY p01"

            If TMP_DataSet.Tables.Contains("Lista_Katasthmatwn") Then TMP_DataSet.Tables.Remove("Lista_Katasthmatwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Lista_Katasthmatwn"))

            ' Because ValueMember is p01, EditValue is compared to t07.p01, which is the same
            ' column the edit query joins katasthma_id against.
            LUE_Katasthmata.Properties.DisplayMember = "Περιγραφή"
            LUE_Katasthmata.Properties.ValueMember = "Κωδικός"
            LUE_Katasthmata.Properties.DataSource = TMP_DataSet.Tables("Lista_Katasthmatwn")

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by escaping quotes and backslashes
    ''' through MySqlHelper. Nothing is passed through as Nothing.
    ''' </summary>
    Private Function SQL_Escape(Value As String) As String

        If Value Is Nothing Then Return Value
        Return MySqlHelper.EscapeString(Value)

    End Function

#Region "XUWROI"

    Private Sub BTN_Check_Taxis_Click(sender As Object, e As EventArgs) Handles BTN_Check_Taxis.Click

        ' An empty tax number stops here before any lookup is made.
        If TXT_AFM.Text = "" Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Α.Φ.Μ. για την αναζήτηση στοιχείων στο TAXIS.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The input needs exactly nine characters that IsNumeric accepts. For example, "12345678"
        ' fails on length and "12345678A" fails on IsNumeric.
        If TXT_AFM.Text.Length <> 9 OrElse IsNumeric(TXT_AFM.Text) = False Then
            XtraMessageBox.Show(Me, "Οι χαρακτήρες που έχετε συμπληρώσει δεν αντιστοιχούν σε μορφή Α.Φ.Μ.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try

            ' The result is read by position. An empty element 0 means success, and element 1 then
            ' holds the text shown for confirmation. Otherwise element 0 and element 1 describe
            ' the error.
            Dim Result_List As List(Of String) = Taxis_Execute(TXT_AFM.Text, False, "", "", "", "", "")

            If Result_List(0).ToString() = "" Then

                ' Fields are overwritten only after the user answers Yes. Fields not filled from
                ' the result, such as first name and phones, keep their current text.
                If XtraMessageBox.Show(Result_List(1).ToString() & vbNewLine & vbNewLine & "Θέλετε να γίνει εισαγωγή των στοιχείων ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    TXT_Epwnymo.Text = String_Limit(Result_List(8).ToString(), 50)
                    ' Elements 9 and 10 are joined with no separator before being capped at 50
                    ' characters.
                    TXT_Dieythinsh.Text = String_Limit(Result_List(9).ToString() & Result_List(10).ToString(), 50)
                    ' Element 11 is capped at 5 characters, the same cap the save uses for tk.
                    TXT_TK.Text = String_Limit(Result_List(11).ToString(), 5)
                    TXT_Polh.Text = String_Limit(Result_List(12).ToString(), 50)
                    TXT_Eidikothta.Text = String_Limit(Result_List(15).ToString(), 50)

                End If

            Else
                XtraMessageBox.Show(Me, Result_List(0).ToString() & vbNewLine & "Σφάλμα: " & Result_List(1).ToString(), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Check_Taxis_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        ' The two required checks run before any database work: surname first, then store.
        If TXT_Epwnymo.Text = "" Then
            XtraMessageBox.Show("Συμπληρώστε Επώνυμο. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If LUE_Katasthmata.EditValue Is Nothing Then
            XtraMessageBox.Show("Συμπληρώστε κατάστημα εξυπηρέτησης. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try

            If Do_Edit = True Then

                ' Every text value is capped to a column length and escaped before being placed in
                ' the SET list.
                DATABASE_UPDATE("UPDATE [DEM_DB].m1_doctors SET 
afm          = '" & SQL_Escape(String_Limit(TXT_AFM.Text, 9)) & "', 
epwnymo      = '" & SQL_Escape(String_Limit(TXT_Epwnymo.Text, 50)) & "', 
onoma        = '" & SQL_Escape(String_Limit(TXT_Onoma.Text, 50)) & "', 
diakritiko   = '" & SQL_Escape(String_Limit(TXT_Diakritiko.Text, 50)) & "', 
eidikothta   = '" & SQL_Escape(String_Limit(TXT_Eidikothta.Text, 50)) & "', 
katasthma_id = '" & LUE_Katasthmata.EditValue.ToString & "', 
polh         = '" & SQL_Escape(String_Limit(TXT_Polh.Text, 50)) & "', 
perioxh      = '" & SQL_Escape(String_Limit(TXT_Perioxh.Text, 50)) & "', 
tk           = '" & SQL_Escape(String_Limit(TXT_TK.Text, 5)) & "', 
dieythinsh   = '" & SQL_Escape(String_Limit(TXT_Dieythinsh.Text, 50)) & "', 
thlefwno1    = '" & SQL_Escape(String_Limit(TXT_Thl1.Text, 11)) & "', 
thlefwno2    = '" & SQL_Escape(String_Limit(TXT_Thl2.Text, 11)) & "', 
kinhto1      = '" & SQL_Escape(String_Limit(TXT_Kin1.Text, 11)) & "', 
kinhto2      = '" & SQL_Escape(String_Limit(TXT_Kin2.Text, 11)) & "', 
email1       = '" & SQL_Escape(String_Limit(TXT_Email1.Text, 50)) & "', 
email2       = '" & SQL_Escape(String_Limit(TXT_Email2.Text, 50)) & "', 
info         = '" & SQL_Escape(String_Limit(Memo_Info.Text, 1000)) & "', 
" & GET_REM_For_ERP_Update() &
"WHERE nr01 = '" & Do_Edit_ID & "'")

            Else

                ' The six rem columns at the end of the column list are filled by
                ' GET_REM_For_ERP_Insert, so the two must stay in the same order and count.
                Dim SQL_String As String = "INSERT INTO [DEM_DB].m1_doctors (
                        afm, epwnymo, onoma, diakritiko, eidikothta, katasthma_id, polh, perioxh, tk, dieythinsh, thlefwno1, thlefwno2, kinhto1, kinhto2, email1, email2, info,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) " &
                "VALUES ('" & SQL_Escape(String_Limit(TXT_AFM.Text, 9)) & "', '" & SQL_Escape(String_Limit(TXT_Epwnymo.Text, 50)) & "', '" & SQL_Escape(String_Limit(TXT_Onoma.Text, 50)) & "', '" &
                SQL_Escape(String_Limit(TXT_Diakritiko.Text, 50)) & "', '" & SQL_Escape(String_Limit(TXT_Eidikothta.Text, 50)) & "', '" & LUE_Katasthmata.EditValue.ToString & "', '" &
                SQL_Escape(String_Limit(TXT_Polh.Text, 50)) & "', '" & SQL_Escape(String_Limit(TXT_Perioxh.Text, 50)) & "', '" & SQL_Escape(String_Limit(TXT_TK.Text, 5)) & "', '" &
                SQL_Escape(String_Limit(TXT_Dieythinsh.Text, 50)) & "', '" & SQL_Escape(String_Limit(TXT_Thl1.Text, 11)) & "', '" & SQL_Escape(String_Limit(TXT_Thl2.Text, 11)) & "', '" &
                SQL_Escape(String_Limit(TXT_Kin1.Text, 11)) & "', '" & SQL_Escape(String_Limit(TXT_Kin2.Text, 11)) & "', '" & SQL_Escape(String_Limit(TXT_Email1.Text, 50)) & "', '" &
                SQL_Escape(String_Limit(TXT_Email2.Text, 50)) & "', '" & SQL_Escape(String_Limit(Memo_Info.Text, 1000)) & "', " &
                GET_REM_For_ERP_Insert() &
                "); SELECT LAST_INSERT_ID();"

                Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL_String)

            End If

            ' This is reached only after the write succeeds. On a modal form, setting DialogResult
            ' closes it. If an exception occurs, the form stays open with the user's input intact.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' This handler is also triggered from the load error paths through PerformClick.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click

        Me.Close()

    End Sub

#End Region

End Class
