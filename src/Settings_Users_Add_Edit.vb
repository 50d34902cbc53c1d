Imports DevExpress.XtraEditors
Public Class Settings_Users_Add_Edit
    ''' <summary>
    ''' Holds the "User", "Kathgories" and "Perigrafes" tables. Each is removed and re-added
    ''' whenever it is reloaded, so a table name never appears twice in the set.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' Set by the caller before the form loads. When True, the form fills from and saves back to
    ''' the m0_users row whose nr01 equals Do_Edit_ID. When False, the form shows an empty new-user
    ''' layout.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    Public Last_Inserted_ID As Integer = 0

    Private Sub Settings_Users_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim TrueVar As Boolean = True
        Try
            Fr_Load_Default_Values()
            ' The Select Case inside this If always matches, because Do_Edit is already known to
            ' be True here and is compared with TrueVar.
            If Do_Edit Then 'Τροποποίηση Εγγραφής
                Select Case Do_Edit
                    Case TrueVar
                        Dim SQL_STR_User As String = "SELECT
                            nr01                        AS `Κωδ.`,
                            peg_nr01                    AS `Κωδ. Πήγασου`,
                            nickname                    AS `Περιγραφή Χρήστη`,
                            username                    AS `Όνομα Χρήστη`,
                            password                    AS `Κωδικός Χρήστη`,
                            enabled   AS `Ενεργός`,
                            Admin     AS `Δικαιώματα Admin`

                        FROM [DEM_DB].m0_users
                        WHERE nr01 = '" & Do_Edit_ID & "' "
                        ' The old copy is dropped first, because adding a second table named
                        ' "User" to the DataSet would throw.
                        If TMP_DataSet.Tables.Contains("User") Then TMP_DataSet.Tables.Remove("User")
                        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_STR_User, "User"))
                        ' Any row count other than exactly one aborts the load through the Cancel
                        ' button, including zero rows when the ID does not exist.
                        If TMP_DataSet.Tables("User").Rows.Count <> 1 Then
                            XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            BTN_Cancel.PerformClick()
                            Exit Sub
                        End If
                        TXT_Kwdikos.Text = TMP_DataSet.Tables("User").Rows(0)("Κωδ.").ToString
                        TXT_Kwd_Phgasou.Text = TMP_DataSet.Tables("User").Rows(0)("Κωδ. Πήγασου").ToString
                        TXT_NickName.Text = TMP_DataSet.Tables("User").Rows(0)("Περιγραφή Χρήστη").ToString
                        TXT_UserName.Text = TMP_DataSet.Tables("User").Rows(0)("Όνομα Χρήστη").ToString
                        ' The stored password is passed through Fr_Decrypt_me with a key of 4 plus
                        ' the Πήγασου code. For a code of 12 the key is 16. BTN_OK_Click builds
                        ' the same key for Fr_Encrypt_Me, so the two must stay in step.
                        TXT_Password.Text = Fr_Decrypt_me(TMP_DataSet.Tables("User").Rows(0)("Κωδικός Χρήστη").ToString, 4 + CLng(TMP_DataSet.Tables("User").Rows(0)("Κωδ. Πήγασου")))
                        CHK_Enabled.Checked = CBool(TMP_DataSet.Tables("User").Rows(0)("Ενεργός"))
                        CHK_Admin.Checked = CBool(TMP_DataSet.Tables("User").Rows(0)("Δικαιώματα Admin"))
                        Me.Text = "Επεξεργασία Στοιχείων [" & TXT_NickName.Text & "]"
                End Select
            Else 'Προσθήκη Νέας Εγγραφής
                Me.Text = "Προσθήκη Νέων Στοιχείων"
                TXT_Kwdikos.Text = "* Νέος *"
            End If

            ' Builds a quoted list for the IN clause. For modules {"1","3"} it gives '1', '3'.
            Dim Str_Modules = "'" & String.Join("', '", MainForm.Serial_Number_Modules) & "'"
            ' If the module list contains "0", no WHERE filter is added and every category is
            ' listed. Categories are grouped so each appears once, in order_kathgoria order.
            Dim Sql_str As String = "SELECT
                    nr01        AS `Κωδ.`,
                    kathgoria   AS `Κατηγορία`
                FROM [DEM_DB].m0_users_access_settings
" & If(MainForm.Serial_Number_Modules.Contains("0"), "", "WHERE module IN (" & Str_Modules & ")") & "GROUP BY kathgoria
                ORDER BY order_kathgoria"
            If TMP_DataSet.Tables.Contains("Kathgories") Then TMP_DataSet.Tables.Remove("Kathgories")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql_str, "Kathgories"))
            LISTBOX_Kathgories.DisplayMember = "Κατηγορία"
            LISTBOX_Kathgories.ValueMember = "Κωδ."
            ' The access checklist is filled from the SelectedIndexChanged handler, based on
            ' whichever category is selected here.
            LISTBOX_Kathgories.DataSource = TMP_DataSet.Tables("Kathgories")


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_Users_Add_Edit_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick() : Exit Sub
        End Try
    End Sub
    Private Sub Fr_Load_Default_Values()
    End Sub

    Private Sub LISTBOX_Kathgories_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LISTBOX_Kathgories.SelectedIndexChanged
        Try
            ' The user filter sits in the ON clause rather than WHERE. That keeps every setting of
            ' the category, even one with no access row for this user. Such settings get a null
            ' Ενεργό value. Access rows are matched by the user name in TXT_UserName, not by the
            ' numeric user code.
            Dim Sql_str As String = "SELECT
                    settings.nr01        AS `Κωδ.`,
                    settings.perigrafh   AS `Περιγραφή`,
                    access.enabled       AS `Ενεργό`
                FROM [DEM_DB].m0_users_access_settings  AS `settings`
                LEFT JOIN [DEM_DB].m0_users_access      AS `access`     ON settings.nr01 = access.setting_id AND user_ID = '" & EscapeSTR(TXT_UserName.Text) & "'
                WHERE kathgoria = '" & EscapeSTR(LISTBOX_Kathgories.Text) & "'
                ORDER BY settings.order_perigrafh"
            If TMP_DataSet.Tables.Contains("Perigrafes") Then TMP_DataSet.Tables.Remove("Perigrafes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql_str, "Perigrafes"))
            CHKED_LISTBOX_Access.DisplayMember = "Περιγραφή"
            CHKED_LISTBOX_Access.ValueMember = "Κωδ."
            ' CheckMember binds each item's check box to the Ενεργό column of the joined access
            ' row.
            CHKED_LISTBOX_Access.CheckMember = "Ενεργό"
            CHKED_LISTBOX_Access.DataSource = TMP_DataSet.Tables("Perigrafes")


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LISTBOX_Kathgories_SelectedIndexChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Save_Access_Settings_Click(sender As Object, e As EventArgs) Handles BTN_Save_Access_Settings.Click
        Try
            ' Only the settings of the category shown now are saved, one database round trip per
            ' item. A row is looked up by user name and setting code. An empty result leads to an
            ' insert, otherwise the found nr01 is updated.
            For I = 0 To CHKED_LISTBOX_Access.ItemCount - 1
                Dim KWD_ACCESS As String = RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_users_access WHERE user_id = '" & EscapeSTR(TXT_UserName.Text) & "' AND setting_id = '" & CHKED_LISTBOX_Access.GetItemValue(I).ToString & "'")
                If KWD_ACCESS = "" Then
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_users_access (user_id, setting_id, enabled, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & EscapeSTR(TXT_UserName.Text) & "', 
'" & CHKED_LISTBOX_Access.GetItemValue(I).ToString & "', 
'" & CInt(CHKED_LISTBOX_Access.GetItemCheckState(I)) & "', 
" & GET_REM_For_ERP_Insert() & ");")
                Else
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_users_access SET 
enabled  = '" & CInt(CHKED_LISTBOX_Access.GetItemCheckState(I)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & KWD_ACCESS & "'")
                End If
            Next



        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Access_Settings_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Dim TrueVar As Boolean = True
        ' Validation runs before the Try. An empty password or one longer than 30 characters stops
        ' the save before anything is written.
        If TXT_Password.Text = "" Then
            XtraMessageBox.Show("Συμπληρώστε Κωδικό. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        ElseIf TXT_Password.Text.Length > 30 Then
            XtraMessageBox.Show("Το πεδίο του κωδικού δεν μπορεί να υπερβαίνει τους 30 χαρακτήρες.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        End If

        Try
            If Do_Edit Then 'Τροποποίηση Εγγραφής
                Select Case Do_Edit
                    Case TrueVar
                        ' In edit mode, password, enabled and admin are written back. The password
                        ' is re-encrypted with the same 4 plus Πήγασου-code key used on load. CLng
                        ' throws if TXT_Kwd_Phgasou is not numeric, and the Catch below then
                        ' reports the error.
                        DATABASE_UPDATE("UPDATE [DEM_DB].m0_users SET 
password = '" & EscapeSTR(Fr_Encrypt_Me(TXT_Password.Text, 4 + CLng(TXT_Kwd_Phgasou.Text))) & "', 
enabled  = '" & If(CHK_Enabled.Checked, "1", "0") & "', 
admin    = '" & If(CHK_Admin.Checked, "1", "0") & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
                End Select
            End If
            ' Setting DialogResult closes the modal form and returns OK to the caller. It is
            ' reached only when no exception was raised.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Also the common exit path for the load failures above, which call PerformClick on this
    ''' button.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub
End Class
