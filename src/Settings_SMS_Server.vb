' Edits and tests the connection settings for an SMS server. On load, the stored settings fill the
' editors. OK first saves the entered values as disabled, sends a test SMS to a number the user
' types, and saves them again as enabled only if the reply reports success. Editing any field
' clears the enabled check. Closing while it is cleared asks for confirmation.
Imports DevExpress.XtraEditors

Public Class Settings_SMS_Server
    Private SMS_Server_Settings As New List(Of String)
    Private Sub Settings_SMS_Server_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The list is read by position: 0 is the enabled flag, then 1 domain, 2 user and 3
            ' key. Any exception, such as a short list or a non-boolean flag, silently leaves the
            ' remaining editors unset.
            SMS_Server_Settings = Mod_Check_Settings.SMS_Server_Settings_Load
            TXT_SMS_Domain.Text = SMS_Server_Settings(1).ToString
            TXT_SMS_User.Text = SMS_Server_Settings(2).ToString
            TXT_SMS_Auth_Key.Text = SMS_Server_Settings(3).ToString
            ' The flag is set last because assigning the texts above raises EditValueChanged,
            ' which clears the check box.
            CHK_Enabled.Checked = CBool(SMS_Server_Settings(0).ToString)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' Cleared first so that any early exit or failure leaves the form treated as not
            ' configured.
            CHK_Enabled.Checked = False
            If TXT_SMS_Domain.Text = "" OrElse TXT_SMS_User.Text = "" OrElse TXT_SMS_Auth_Key.Text = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The input box is pre-filled with "69" as a starting prefix for the phone number.
            Dim SMS_Phone As String = DevExpress.XtraEditors.XtraInputBox.Show("Αριθμός Τηλεφώνου", "Αποστολή Δοκιμαστικού SMS", "69")

            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Έλεγχος σε εξέλιξη...")
            ' Send_SMS receives no server details as arguments. The entered values are stored
            ' first, marked disabled until the test proves them.
            Fr_Save_Values_To_Registry(False)

            Dim MSG As String = Mod_SMS_Functions.Send_SMS("0", "", SMS_Phone, "Δοκιμαστικό SMS")
            ' The newline after the timestamp is added only when the box already had text. With an
            ' empty box, the first entry puts the time and the message on the same line.
            TXT_SMS_Result.Text &= vbNewLine & DateTime.Now.ToString("HH:mm:ss") & If(TXT_SMS_Result.Text.Length > 0, vbNewLine, "") & MSG & vbNewLine
            ' Success is recognised only by this text inside the returned message.
            If MSG.Contains("Επιτυχημένη Αποστολή") Then
                Fr_Save_Values_To_Registry(True)
                CHK_Enabled.Checked = True
            End If
        Catch ex As Exception
            ' The wait form is closed before the error box so it does not stay over it. Finally
            ' repeats the visibility-guarded close.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Finally
            TXT_SMS_Result.SelectionStart = TXT_SMS_Result.Text.Length
            TXT_SMS_Result.ScrollToCaret()
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub
    Private Sub Fr_Save_Values_To_Registry(SMS_Enabled As Boolean)
        Try
            ' A single settings row keyed nr01 = '1' is updated if present, otherwise inserted.
            Dim Exist_Command As String = RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_settings_smsserver WHERE nr01 = '1'")
            If Exist_Command = "1" Then
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_smsserver SET 
Enabled                = '" & EscapeSTR(SMS_Enabled.ToString) & "', 
server_address         = '" & EscapeSTR(TXT_SMS_Domain.Text) & "', 
username               = '" & EscapeSTR(TXT_SMS_User.Text) & "', 
authorization_key      = '" & EscapeSTR(Fr_Encrypt_Me(TXT_SMS_Auth_Key.Text, 14)) & "', 
" & GET_REM_For_ERP_Update() &
"WHERE nr01 = '1'")
            Else
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_smsserver (
                        nr01, Enabled, server_address, username, authorization_key,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'1', 
'" & EscapeSTR(SMS_Enabled.ToString) & "', 
'" & EscapeSTR(TXT_SMS_Domain.Text) & "', 
'" & EscapeSTR(TXT_SMS_User.Text) & "', 
'" & EscapeSTR(Fr_Encrypt_Me(TXT_SMS_Auth_Key.Text, 14)) & "', 
" & GET_REM_For_ERP_Insert() & ");")
            End If
        Catch ex As Exception
            ' Rethrows so BTN_OK_Click's handler reports the failure.
            Throw
        End Try
    End Sub

    Private Sub BTN_Show_Pass_MouseDown(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseDown
        ' A zero character shows the key in plain text while the button is held.
        TXT_SMS_Auth_Key.Properties.PasswordChar = ChrW(0)
    End Sub
    Private Sub BTN_Show_Pass_MouseUp(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseUp
        TXT_SMS_Auth_Key.Properties.PasswordChar = "*".ToCharArray()(0)
    End Sub

    ''' <summary>
    ''' One handler serves all three editors, so any edit voids the previous successful test.
    ''' </summary>
    Private Sub TXT_SMS_Domain_EditValueChanged(sender As Object, e As EventArgs) Handles TXT_SMS_Auth_Key.EditValueChanged, TXT_SMS_User.EditValueChanged, TXT_SMS_Domain.EditValueChanged
        CHK_Enabled.Checked = False
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Settings_SMS_Server_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any answer other than Yes cancels the close. Yes, or an enabled check, lets the form
        ' close and dispose.
        If Not CHK_Enabled.Checked Then
            If XtraMessageBox.Show("Η σύνδεση με τον SMS Server δεν είαι ενεργή." & vbNewLine &
                                   "Θέλετε εξέλθετε χωρίς ρυθμίσετε την σύνδεση ή ακυρώνοντας την όποια τροποποίηση ρυθμίσεων κάνατε ?", "Μήνυμα Επιβεβαίωσης",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If

        End If
        Me.Dispose()
    End Sub
End Class
