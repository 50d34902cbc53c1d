Imports DevExpress.XtraEditors

Public Class User_Login
    '____________________________
    Private ReadOnly TMP_DataSet As New DataSet  ' DataSet για Temp Ανάγνωση
    '____________________________
    Public User_From_Argument As String = ""
    Public Pass_From_Argument As String = ""
    '____________________________

    Private Sub User_Login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The cloud sync runs before any automatic login, so credentials passed as arguments are
        ' checked against the freshly synchronised m0_users table rather than stale rows.
        Try
            '_________________________________________________________________________
            '_________________________________________________________________________
            'Check για Συγχρονισμούς CLOUD
            Call Fr_Sync_Users_DataBase()
            '_________________________________________________________________________
            '_________________________________________________________________________

            '-_-_-_-_-_-_-_-_-_-_-_-_-_-_-_-_
            If User_From_Argument <> "" Or Pass_From_Argument <> "" Then
                ' Either argument being non-empty is enough to trigger the automatic attempt. A
                ' missing half stays blank and then fails the normal checks in Fr_Search_User.
                TXT_User.Text = User_From_Argument
                TXT_Password.Text = Pass_From_Argument
                ' PerformClick runs BTN_OK_Click as if the user had pressed OK. On success it sets
                ' DialogResult to OK while the form is still loading, and on failure it leaves the
                ' form open with the usual message.
                BTN_OK.PerformClick()
            End If
            '-_-_-_-_-_-_-_-_-_-_-_-_-_-_-_-_
        Catch ex As Exception
            ' Errors from the auto-login path are reported here. The form still opens so the user
            ' can log in manually.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (User_Login_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors users from PEG_DB.us0 into DEM_DB.m0_users in three steps. New us0 users are
    ''' inserted, changed ones are updated when their us0 timestamp is later, and m0_users rows
    ''' whose linked us0 user no longer exists are deleted together with their layouts and access
    ''' rights. Rows are matched through m0_users.peg_nr01 = us0.nr01.
    ''' </summary>
    Private Sub Fr_Sync_Users_DataBase()
        Try
            Dim TMP_SQL As String
            '=============================
            TMP_SQL = "SELECT
                us0.nr01                                            AS `us0_nr01`,
                us0.p100                                            AS `us0_p100`,
                us0.p01                                             AS `us0_p01`,
                us0.pp01                                            AS `us0_pp01`,
                CAST(us0.remdate AS DATE)                           AS `us0_remdate`,
                CAST(us0.remtime AS TIME)                           AS `us0_remtime`,
                CAST(CONCAT(
                    IFNULL(us0.remdate, '0100-01-01'),
                    ' ',
                    IFNULL(us0.remtime, '00:00:00')) AS DATETIME)   AS `us0_remdatetime`,
                us0.remuser                                         AS `us0_remuser`,
                CAST(us0.remfdate AS DATE)                          AS `us0_remfdate`,
                CAST(us0.remftime AS TIME)                          AS `us0_remftime`,
                us0.remfuser                                        AS `us0_remfuser`,
                IFNULL(m0_users.nr01, 0)                            AS `users_nr01`,
                CAST(CONCAT(
                    IFNULL(m0_users.remdate, '0100-01-01'),
                    ' ',
                    IFNULL(m0_users.remtime, '00:00:00')) AS DATETIME) AS `users_remdatetime`

            FROM [PEG_DB].us0
            LEFT JOIN [DEM_DB].m0_users ON us0.nr01 = m0_users.peg_nr01
            ORDER BY us0.nr01"
            '=============================
            If TMP_DataSet.Tables.Contains("us0") Then
                ' DataTableCollection.Add throws if a table with the same name is already present,
                ' so the previous result is dropped before each reload.
                TMP_DataSet.Tables.Remove("us0")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL, "us0"))
            '=============================
            'Users Rows
            For Each Row As DataRow In TMP_DataSet.Tables("us0").Rows
                ' users_nr01 comes from IFNULL over the LEFT JOIN, so 0 means this us0 user has no
                ' m0_users row yet. Such a user is inserted instead of updated.
                If CInt(Row("users_nr01")) = 0 Then
                    ' The stored password is encrypted with 4 + the us0 id, for example 11 for us0
                    ' id 7. Fr_Search_User decrypts with 4 + peg_nr01, and peg_nr01 is set to that
                    ' same us0 id here. When MainForm.Cloud_DB is set, an empty password is
                    ' written instead. Blank dates and times fall back to 0100-01-01 and 00:00:00.
                    DATABASE_UPDATE(
                        "INSERT INTO [DEM_DB].m0_users (peg_nr01, nickname, username, password, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (" & vbNewLine &
                        "'" & Row("us0_nr01").ToString & "', " & vbNewLine &
                        "'" & EscapeSTR(Row("us0_p100").ToString) & "', " & vbNewLine &
                        "'" & EscapeSTR(Row("us0_p01").ToString) & "', " & vbNewLine &
                        "'" & If(MainForm.Cloud_DB, "", EscapeSTR(Fr_Encrypt_Me(Row("us0_pp01").ToString, 4 + CLng(Row("us0_nr01"))))) & "', " & vbNewLine &
                        "'" & If(Row("us0_remdate").ToString <> "", CDate(Row("us0_remdate")).ToString("yyyy-MM-dd"), "0100-01-01") & "', " & vbNewLine &
                        "'" & If(Row("us0_remtime").ToString = "", "00:00:00", Row("us0_remtime").ToString) & "', " & vbNewLine &
                        "'" & EscapeSTR(Row("us0_remuser").ToString) & "', " & vbNewLine &
                        "'" & If(Row("us0_remfdate").ToString <> "", CDate(Row("us0_remfdate")).ToString("yyyy-MM-dd"), "0100-01-01") & "', " & vbNewLine &
                        "'" & If(Row("us0_remftime").ToString = "", "00:00:00", Row("us0_remftime").ToString) & "', " & vbNewLine &
                        "'" & EscapeSTR(Row("us0_remfuser").ToString) & "')"
                    )
                    '___________________________
                ElseIf Not IsDBNull(Row("us0_remdatetime")) AndAlso CDate(Row("us0_remdatetime")) > CDate(Row("users_remdatetime")) Then
                    ' An existing row is refreshed only when the us0 date+time is later than the
                    ' stored one. Both sides default to 0100-01-01 00:00:00 in the query, so a row
                    ' with no stored timestamp loses to any dated us0 row. Only nickname, username
                    ' and the rem* fields change; password, remf* fields and flags keep their
                    ' m0_users values. A blank remtime is written as an empty string, not
                    ' 00:00:00.
                    DATABASE_UPDATE(
                        "UPDATE [DEM_DB].m0_users SET " & vbNewLine &
                        "nickname = '" & EscapeSTR(Row("us0_p100").ToString) & "', " & vbNewLine &
                        "username = '" & EscapeSTR(Row("us0_p01").ToString) & "', " & vbNewLine &
                        "remdate  = '" & If(Row("us0_remdate").ToString <> "", CDate(Row("us0_remdate")).ToString("yyyy-MM-dd"), "0100-01-01") & "', " & vbNewLine &
                        "remtime  = '" & If(Row("us0_remtime").ToString = "", "", Row("us0_remtime").ToString) & "', " & vbNewLine &
                        "remuser  = '" & EscapeSTR(Row("us0_remuser").ToString) & "' " & vbNewLine &
                        "WHERE peg_nr01 = '" & Row("us0_nr01").ToString & "'"
                    )
                End If
            Next

            '=============================
            'Διαγραφή Missing ΧΡΗΣΤΩΝ από την us0
            TMP_SQL =
                "SELECT
                    m0_users.nr01       AS `ΜΚ`,
                    m0_users.username   AS `Username`
                FROM [DEM_DB].m0_users
                LEFT JOIN [PEG_DB].us0 ON m0_users.peg_nr01 = us0.nr01
                WHERE m0_users.peg_nr01 > 0
                  AND us0.nr01 IS null"
            '=============================
            If TMP_DataSet.Tables.Contains("us0_ToDelete") Then
                ' The same remove-before-add step is needed for the deletion list.
                TMP_DataSet.Tables.Remove("us0_ToDelete")
            End If
            ' The list holds m0_users rows linked to a us0 id (peg_nr01 > 0) whose us0 row is
            ' gone. Rows with peg_nr01 of 0 or below are never removed here. The username is read
            ' into this table first, so it is still available after the user row itself is
            ' deleted.
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL, "us0_ToDelete"))
            '=============================
            For Each Row As DataRow In TMP_DataSet.Tables("us0_ToDelete").Rows
                'Διαγραφή Χρήστη
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_users WHERE nr01 = '" & Row("ΜΚ").ToString & "'")
                '________________
                'Διαγραφή Ρυθμίσεων Χρήστη (Ρυθμίσεις πλέγματος Σε όλες τις φόρμες)
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE user = '" & EscapeSTR(Row("Username").ToString) & "'")
                '________________
                'Διαγραφή Δικαιωμάτων Χρήστη (Από όλες τις φόρμες και τα frames)
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_users_access WHERE user_id = '" & EscapeSTR(Row("Username").ToString) & "'")
            Next
            '=============================
        Catch ex As Exception
            ' Statements already executed before the failure are not rolled back here. A later
            ' load repeats the comparison and continues from the current state.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Sync_Users_DataBase)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '_______________________________

    Private Sub TXT_User_Enter(sender As Object, e As EventArgs) Handles TXT_User.Enter
        ' Selecting the whole text on focus lets typing replace a previous or argument-supplied
        ' value.
        TXT_User.SelectAll()
    End Sub

    Private Sub TXT_Password_Enter(sender As Object, e As EventArgs) Handles TXT_Password.Enter
        TXT_Password.SelectAll()
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' Fr_Search_User has already shown its own message when it returns Nothing, so this
            ' handler just stops.
            Dim Row As DataRow = Fr_Search_User()
            If Row Is Nothing = True Then
                Exit Sub
            End If

            ' A negative peg_nr01 is the only case that blocks a user who passed the name,
            ' password and enabled checks.
            If CLng(Row("peg_nr01")) >= 0 Then
                Call Load_Variables(Row)
            Else
                XtraMessageBox.Show("Ο Χρήστης δεν έχει δικαιώματα χρήσης της εφαρμογής", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Setting DialogResult to OK is the signal to whatever opened this dialog that login
            ' succeeded. The MainForm fields are filled just before it.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (User_Login)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_MySQL_Settings_Click(sender As Object, e As EventArgs) Handles BTN_MySQL_Settings.Click
        ' After new connection settings are accepted, this form closes and a fresh instance of the
        ' executable is started so it loads them.
        If Settings_DataBase.ShowDialog = DialogResult.OK Then
            XtraMessageBox.Show("Επιτυχής ενημέρωση." & vbNewLine & "Θα εκτελεστεί επανεκκίνηση της εφαρμογής για να φορτωθούν τα νέα στοιχεία.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Call Process.Start(Application.ExecutablePath)
        Else 'Αν δεν μπορεί να γίνει σύνδεση με τον SQL κλείνω την εφαρμογή.
            ' When the dialog is cancelled, the stored settings are tested again. Element 2 of the
            ' result, read as a Boolean, decides whether the application can continue or must
            ' exit.
            If CBool(Check_SQL_Server_Connection(SQL_Server_Settings_Load())(2)) = False Then
                Call Application.Exit()
            End If
        End If
    End Sub

    Private Sub BTN_Users_Settings_Click(sender As Object, e As EventArgs) Handles BTN_Users_Settings.Click
        Try
            Dim Row As DataRow = Fr_Search_User()
            If Row Is Nothing = True Then
                Exit Sub
            End If

            ' The same credential checks as OK apply, plus the admin flag. MainForm fields are
            ' loaded first so the settings form sees the logged-in user. DialogResult is not set,
            ' so the login form stays open afterwards.
            If CBool(Row("admin")) = True Then
                Call Load_Variables(Row)
                Call Settings_Users.ShowDialog()
            Else
                XtraMessageBox.Show("Ο Χρήστης δεν έχει δικαιώματα Admin", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Users_Settings_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the typed username and returns its m0_users row, or Nothing after telling the user
    ''' why. The checks run in a fixed order: empty name, unknown name, wrong password, disabled
    ''' user. A disabled user with a wrong password therefore gets the password message. The row
    ''' stays owned by the reusable "User" table, which the next call replaces.
    ''' </summary>
    Private Function Fr_Search_User() As DataRow
        Try
            If TXT_User.Text = "" Then
                XtraMessageBox.Show("Δεν έχετε συμπληρώσει Στοιχεία Χρήστη.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TXT_User.Focus()
                TXT_User.SelectAll()
                Return Nothing
            End If

            '____________________________
            Dim TMP_SQL = "SELECT nr01, peg_nr01, nickname, username, enabled, admin, password FROM [DEM_DB].m0_users WHERE username = '" & EscapeSTR(TXT_User.Text) & "' LIMIT 1"
            '____________________________
            If TMP_DataSet.Tables.Contains("User") Then
                TMP_DataSet.Tables.Remove("User")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL, "User"))
            '____________________________------------------------
            If TMP_DataSet.Tables("User").Rows.Count = 0 Then
                XtraMessageBox.Show("Ο Χρήστης δεν βρέθηκε.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TXT_User.Focus()
                TXT_User.SelectAll()
                Return Nothing
            End If

            '____________________________
            Dim TmpPas = Fr_Decrypt_me(TMP_DataSet.Tables("User").Rows(0)("password").ToString, 4 + CLng(TMP_DataSet.Tables("User").Rows(0)("peg_nr01")))
            ' The stored value is decrypted with the same 4 + peg_nr01 key used when sync inserted
            ' it, and the result is compared with the typed text.
            If TXT_Password.Text <> TmpPas Then
                XtraMessageBox.Show("Ο Κωδικός Χρήστη δεν είναι σωστός.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TXT_Password.Focus()
                TXT_Password.SelectAll()
                Return Nothing
            End If

            '____________________________------------------------
            If CBool(TMP_DataSet.Tables("User").Rows(0)("Enabled")) = False Then
                XtraMessageBox.Show("Ο Χρήστης δεν είναι ενεργός.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TXT_User.Focus()
                TXT_User.SelectAll()
                Return Nothing
            End If

            ' DataSet table lookup ignores case when only one table matches, so "user" resolves to
            ' the "User" table loaded above.
            Return TMP_DataSet.Tables("user").Rows(0)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Search_User)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Copies the login into MainForm's shared fields. The typed password is stored; it equals the
    ''' decrypted one at this point. DPI ratios are relative to 96, so a 144 DPI display gives 1.5.
    ''' Failures are swallowed, which can leave some fields set and others unchanged.
    ''' </summary>
    Private Sub Load_Variables(Row As DataRow)
        Try
            MainForm.Username = Row("username").ToString
            MainForm.Fullname = If(Row("nickname").ToString = "", "Χωρίς Όνομα", Row("nickname").ToString)
            MainForm.Userpassword = TXT_Password.Text

            'GET DPI SCALING FACTOR
            Try
                Dim graphics As Graphics = CreateGraphics()
                MainForm.X_Ratio = graphics.DpiX / 96.0F
                MainForm.Y_Ratio = graphics.DpiY / 96.0F
                graphics.Dispose()
            Catch ex As Exception
                'GET DPI ERROR
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub

    Private Sub User_Login_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed as it closes, so each use needs a new instance or the default one
        ' recreated.
        Me.Dispose()
    End Sub

End Class
