' A form for the mail server settings. It loads the stored values into its editors and lets the
' user test them by sending a message with a small attachment. The values are saved to a database
' row, and they are marked enabled only when the test send reports success. Editing any field
' clears the enabled checkbox. Closing the form while it is unchecked asks the user to confirm.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Public Class Settings_Mail_Server

    Private Mail_Server_Settings As New List(Of String)

#Region "Form Events"

    Private Sub Settings_Mail_Server_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The list is read by position. Index 0 holds the enabled flag as text for CBool, and
            ' indices 1 to 7 hold the same fields in the order they are saved. A short list or
            ' non-Boolean text raises an exception, which the empty Catch swallows, leaving the
            ' remaining editors unfilled.
            Mail_Server_Settings = Mod_Check_Settings.Mail_Server_Settings_Load(1)

            TXT_Email_Sender_Address.Text = Mail_Server_Settings(1).ToString
            TXT_Email_Sender_Name.Text = Mail_Server_Settings(2).ToString
            TXT_Email_Sender_Username.Text = Mail_Server_Settings(3).ToString
            TXT_Email_Sender_Password.Text = Mail_Server_Settings(4).ToString
            TXT_Email_SMTP_Address.Text = Mail_Server_Settings(5).ToString
            TXT_Email_SMTP_Port.Text = Mail_Server_Settings(6).ToString
            CB_Email_SMTP_Type.Text = Mail_Server_Settings(7).ToString
            ' The checkbox is set last because filling the editors above raises EditValueChanged,
            ' which unchecks it.
            CHK_Enabled.Checked = CBool(Mail_Server_Settings(0).ToString)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        Try

            ' The checkbox is cleared first, so a test that fails or is aborted leaves the
            ' settings shown as disabled.
            CHK_Enabled.Checked = False

            ' If any required field is blank, the method exits before anything is saved or sent.
            If TXT_Email_Sender_Address.Text = "" Or
                TXT_Email_Sender_Address.Text = "" Or
                TXT_Email_Sender_Name.Text = "" Or
                TXT_Email_SMTP_Address.Text = "" Or
                TXT_Email_SMTP_Port.Text = "" Or
                TXT_Email_Sender_Username.Text = "" Or
                TXT_Email_Sender_Password.Text = "" Or CB_Email_SMTP_Type.Text = "" Then

                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If

            ' The wait form is shown only if it is not already visible. Both the Catch and the
            ' Finally close it.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Έλεγχος σε εξέλιξη...")

            Dim Attachment_path As String = My.Application.Info.DirectoryPath & "\Mail_Test.txt"

            ' The test attachment is created next to the executable only when it is missing. An
            ' existing file is reused unchanged.
            If IO.File.Exists(Attachment_path) = False Then
                Dim objWriter As IO.StreamWriter = IO.File.AppendText(Attachment_path)
                objWriter.WriteLine("Mail Server Test")
                objWriter.Close()
            End If

            ' The values are stored with Enabled set to False before the test send. An exception
            ' from the save goes to the Catch below.
            Fr_Save_Values_To_Registry(False)

            ' The test message goes to the sender's own address.
            Dim Result_Text As String = Mod_Mail_Functions.Send_Email(1, "0", "", TXT_Email_Sender_Address.Text, "", "Έλεγχος Ρυθμίσεων Mail Server", Attachment_path, "")

            ' Each result is appended with a timestamp. A separating line break is added only when
            ' the report already has text. For example, an empty report becomes "14:05:09", a
            ' newline, the result and a newline.
            TXT_SMTP_Report.Text = TXT_SMTP_Report.Text + If(TXT_SMTP_Report.Text.Length > 0, vbNewLine, "") + Date.Now.ToString("HH:mm:ss") + vbNewLine + Result_Text + vbNewLine

            ' Only a result containing this phrase saves the row a second time with Enabled set to
            ' True and checks the box.
            If Result_Text.Contains("Επιτυχημένη Αποστολή") Then
                Fr_Save_Values_To_Registry(True)
                CHK_Enabled.Checked = True
            End If

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The caret moves to the end so the newest report entry scrolls into view.
            TXT_SMTP_Report.SelectionStart = TXT_SMTP_Report.Text.Length
            TXT_SMTP_Report.ScrollToCaret()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Builds one UPDATE for the row where nr01 is '1'. Each field is passed through Fr_Encrypt_Me
    ''' with its own index and then through EscapeSTR. Errors are rethrown to the caller.
    ''' </summary>
    Private Sub Fr_Save_Values_To_Registry(Email_Enabled As Boolean)
        Try

            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_mailserver SET " & vbCrLf &
"Enabled                = '" + Mod_Functions.EscapeSTR(Email_Enabled.ToString) + "', " & vbCrLf &
"sender_address         = '" + Mod_Functions.EscapeSTR(Fr_Encrypt_Me(TXT_Email_Sender_Address.Text, 1)) + "', " & vbCrLf &
"sender_name            = '" + Mod_Functions.EscapeSTR(Fr_Encrypt_Me(TXT_Email_Sender_Name.Text, 2)) + "', " & vbCrLf &
"username               = '" + Mod_Functions.EscapeSTR(Fr_Encrypt_Me(TXT_Email_Sender_Username.Text, 3)) + "', " & vbCrLf &
"password               = '" + Mod_Functions.EscapeSTR(Fr_Encrypt_Me(TXT_Email_Sender_Password.Text, 4)) + "', " & vbCrLf &
"smtp_server_address    = '" + Mod_Functions.EscapeSTR(Fr_Encrypt_Me(TXT_Email_SMTP_Address.Text, 5)) + "', " & vbCrLf &
"smtp_server_port       = '" + Mod_Functions.EscapeSTR(Fr_Encrypt_Me(TXT_Email_SMTP_Port.Text, 6)) + "', " & vbCrLf &
"smtp_server_type       = '" + Mod_Functions.EscapeSTR(Fr_Encrypt_Me(If(CB_Email_SMTP_Type.Text <> "", CB_Email_SMTP_Type.Text, ""), 7)) + "', " & vbCrLf &
GET_REM_For_ERP_Update() + "WHERE nr01 = '1'")

        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub BTN_Show_Pass_MouseDown(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseDown
        ' On MouseDown, show the password
        TXT_Email_Sender_Password.Properties.PasswordChar = Nothing
    End Sub

    Private Sub BTN_Show_Pass_MouseUp(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseUp
        ' On MouseUp, hide the password
        TXT_Email_Sender_Password.Properties.PasswordChar = "*"c
    End Sub

    ''' <summary>
    ''' A single handler serves every settings editor, so any edit invalidates the last successful
    ''' test.
    ''' </summary>
    Private Sub TXT_Email_Sender_Address_EditValueChanged(sender As Object, e As EventArgs) Handles TXT_Email_Sender_Address.EditValueChanged, TXT_Email_Sender_Username.EditValueChanged, TXT_Email_Sender_Password.EditValueChanged, TXT_Email_Sender_Name.EditValueChanged, TXT_Email_SMTP_Port.EditValueChanged, TXT_Email_SMTP_Address.EditValueChanged, CB_Email_SMTP_Type.EditValueChanged
        CHK_Enabled.Checked = False
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Settings_Mail_Server_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' When the box is unchecked, answering No cancels the close. Both accepting paths dispose
        ' the form.
        If CHK_Enabled.Checked = False Then
            If XtraMessageBox.Show("Η σύνδεση με τον Mail Server δεν είαι ενεργή." & vbNewLine & "Θέλετε εξέλθετε χωρίς ρυθμίσετε την σύνδεση ή ακυρώνοντας την όποια τροποποίηση ρυθμίσεων κάνατε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Dispose()
            Else
                e.Cancel = True
            End If
        Else
            Me.Dispose()
        End If
    End Sub

#End Region

End Class
