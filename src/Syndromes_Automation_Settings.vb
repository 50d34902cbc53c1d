' Dialog that stores settings for an automated job and registers that job with the Windows Task
' Scheduler. On load it fills the mail fields from Mod_Check_Settings, reads the day counters, run
' time, user and password from two database tables, and then asks the scheduler whether the task
' exists. A mail test must succeed, which sets Mail_Enabled, before the add button will register a
' daily task that runs Syndromes Automation.exe under the entered credentials. Any edit to a mail
' field clears that flag again. After an add or a remove, Fr_Find_Task reads the scheduler again
' so the check box, buttons and status text match what is registered.
Imports System.Globalization
Imports Microsoft.Win32.TaskScheduler
Imports System.IO
Imports DevExpress.XtraEditors

Public Class Syndromes_Automation_Settings

    Private ReadOnly GR_Culture As CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Holds the tables read on load. Each table is removed by name before it is added again,
    ''' because a DataSet rejects two tables with the same name.
    ''' </summary>
    Private ReadOnly TMP_DataSet As DataSet = New DataSet
    ''' <summary>
    ''' Filled by Mod_Check_Settings.Mail_Server_Settings_Load; the load handler copies items 1 to 7
    ''' into the mail fields.
    ''' </summary>
    Private Mail_Server_Settings As List(Of String) = New List(Of String)
    ''' <summary>
    ''' True only after a test send in this dialog succeeded and no mail field has changed since;
    ''' BTN_Task_Add_Click refuses to register the task while it is False.
    ''' </summary>
    Private Mail_Enabled As Boolean = False

    Private Sub Syndromes_Automation_Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' The argument 2 is the same value passed to Mail_Server_Settings_Save and Send_Email
            ' in the test handler. If the list has fewer than eight items, the indexing below
            ' throws and the catch shows the error, so the timer, the settings and the task lookup
            ' are all skipped.
            Mail_Server_Settings = Mod_Check_Settings.Mail_Server_Settings_Load(2)

            TXT_Email_Sender_Address.Text = Mail_Server_Settings.Item(1).ToString
            TXT_Email_Sender_Name.Text = Mail_Server_Settings.Item(2).ToString
            TXT_Email_Sender_Username.Text = Mail_Server_Settings.Item(3).ToString
            TXT_Email_Sender_Password.Text = Mail_Server_Settings.Item(4).ToString
            TXT_Email_SMTP_Address.Text = Mail_Server_Settings.Item(5).ToString
            TXT_Email_SMTP_Port.Text = Mail_Server_Settings.Item(6).ToString
            CB_Email_SMTP_Type.Text = Mail_Server_Settings.Item(7).ToString

            Dim Query_Timer As String = "SELECT hmeres1, hmeres2, hmeres3, hmeres4 FROM [DEM_DB].m0_syndromes_automations_settings_timer WHERE nr01 = '1'"
            If TMP_DataSet.Tables.Contains("Settings_Timer") Then TMP_DataSet.Tables.Remove("Settings_Timer")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query_Timer, "Settings_Timer"))
            ' Rows(0) assumes the timer row with nr01 = '1' exists; with no row, the exception
            ' ends the load in the catch.
            SPIN_Hmeres1.Value = CInt(TMP_DataSet.Tables("Settings_Timer").Rows(0)("hmeres1"))
            SPIN_Hmeres2.Value = CInt(TMP_DataSet.Tables("Settings_Timer").Rows(0)("hmeres2"))
            SPIN_Hmeres3.Value = CInt(TMP_DataSet.Tables("Settings_Timer").Rows(0)("hmeres3"))
            SPIN_Hmeres4.Value = CInt(TMP_DataSet.Tables("Settings_Timer").Rows(0)("hmeres4"))

            ' Columns are aliased to the Greek captions, so the reads below must use those aliases
            ' rather than the column names.
            Dim Query As String = "SELECT
                    wra_ekteleshs   AS `Ώρα Εκτέλεσης`,
                    username        AS `Χρήστης`,
                    password        AS `Κωδικός`,
                    enabled         AS `Ενεργό`
                FROM [DEM_DB].m0_syndromes_automations_settings
                WHERE nr01 = '1'"
            If TMP_DataSet.Tables.Contains("Settings") Then TMP_DataSet.Tables.Remove("Settings")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query, "Settings"))

            ' Unlike the timer table, a missing or duplicated settings row is tolerated: the
            ' fields simply keep their designer values.
            If TMP_DataSet.Tables("Settings").Rows.Count = 1 Then
                Time_Ekteleshs.EditValue = CDate(TMP_DataSet.Tables("Settings").Rows(0)("Ώρα Εκτέλεσης"))
                ' The numbers 8 and 9 match those passed to Fr_Encrypt_Me when BTN_Task_Add_Click
                ' writes these columns back.
                TXT_Username.EditValue = Mod_Encrypt.Fr_Decrypt_me(TMP_DataSet.Tables("Settings").Rows(0)("Χρήστης").ToString, 8)
                TXT_Password.EditValue = Mod_Encrypt.Fr_Decrypt_me(TMP_DataSet.Tables("Settings").Rows(0)("Κωδικός").ToString, 9)
                CHK_Enabled.Checked = CBool(TMP_DataSet.Tables("Settings").Rows(0)("Ενεργό"))
            End If

            ' Runs last, so the check box loaded from the enabled column is overwritten by whether
            ' the scheduler actually holds the task.
            Call Fr_Find_Task()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Syndromes_Automation_Settings_Load)." + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Check_Mail_Settings_Click(sender As Object, e As EventArgs) Handles BTN_Check_Mail_Settings.Click

        Try
            ' Cleared first, so a test that throws or does not report success leaves adding the
            ' task blocked.
            Mail_Enabled = False
            If TXT_Email_Sender_Address.Text = "" Or TXT_Email_Sender_Address.Text = "" Or TXT_Email_Sender_Name.Text = "" Or TXT_Email_SMTP_Address.Text = "" Or TXT_Email_SMTP_Port.Text = "" Or TXT_Email_Sender_Username.Text = "" Or TXT_Email_Sender_Password.Text = "" Or CB_Email_SMTP_Type.Text = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            Else
                If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
                SplashScreenManager1.SetWaitFormDescription("Έλεγχος σε εξέλιξη...")

                ' A small text file next to the executable is created once and passed to
                ' Send_Email as a file path for the test message.
                Dim pathTEXT As String = My.Application.Info.DirectoryPath + "\Mail_Test.txt"

                If File.Exists(pathTEXT) = False Then
                    Dim sw As StreamWriter = File.AppendText(pathTEXT)
                    sw.WriteLine("Mail Server Test")
                    sw.Close()
                End If

                ' Settings are saved with a False flag before sending; if the send fails they stay
                ' stored that way, and only a success saves them again with True below.
                Mod_Check_Settings.Mail_Server_Settings_Save(2, False.ToString, TXT_Email_Sender_Address.Text, TXT_Email_Sender_Name.Text, TXT_Email_Sender_Username.Text, TXT_Email_Sender_Password.Text, TXT_Email_SMTP_Address.Text, TXT_Email_SMTP_Port.Text, If(CB_Email_SMTP_Type.Text <> "", CB_Email_SMTP_Type.Text.ToString, ""))

                ' The test message goes to the sender's own address; the returned text is both
                ' shown in the report and searched for the success phrase.
                Dim Mail_Sender As String = Mod_Mail_Functions.Send_Email(2, "0", "", TXT_Email_Sender_Address.Text, "", "Έλεγχος Ρυθμίσεων Mail Server", pathTEXT, "")

                ' Appends one block to the report. For example, with existing text it adds CRLF,
                ' then "14:05:09", CRLF, the result text and a final CRLF; the first entry skips
                ' the leading CRLF.
                TXT_SMTP_Report.Text += If(TXT_SMTP_Report.Text.Length > 0, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "") + DateTime.Now.ToString("HH:mm:ss") & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Mail_Sender + Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)

                If Mail_Sender.Contains("Επιτυχημένη Αποστολή") Then
                    Mail_Enabled = True
                    Mod_Check_Settings.Mail_Server_Settings_Save(2, True.ToString, TXT_Email_Sender_Address.Text, TXT_Email_Sender_Name.Text, TXT_Email_Sender_Username.Text, TXT_Email_Sender_Password.Text, TXT_Email_SMTP_Address.Text, TXT_Email_SMTP_Port.Text, If(CB_Email_SMTP_Type.Text <> "", CB_Email_SMTP_Type.Text.ToString, ""))
                End If

            End If

        Catch ex As Exception
            ' The wait form is closed before the message box so it does not stay over it; Finally
            ' checks visibility again, so no second close is attempted.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Moves the caret to the end and scrolls, so the newest report entry is visible
            ' whether the test succeeded, failed or threw.
            TXT_SMTP_Report.SelectionStart = TXT_SMTP_Report.Text.Length
            TXT_SMTP_Report.ScrollToCaret()
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    Private Sub BTN_Show_Pass_MouseDown(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseDown
        ' ChrW(0) turns masking off while the button is held; MouseUp puts the asterisk back.
        TXT_Email_Sender_Password.Properties.PasswordChar = ChrW(0)
    End Sub

    Private Sub BTN_Show_Pass_MouseUp(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseUp
        TXT_Email_Sender_Password.Properties.PasswordChar = "*".ToCharArray()(0)
    End Sub

    ''' <summary>
    ''' Shared by all seven mail inputs: any edit invalidates the earlier test, so the mail check
    ''' must run again before a task can be added.
    ''' </summary>
    Private Sub TXT_Email_Sender_Address_EditValueChanged(sender As Object, e As EventArgs) Handles TXT_Email_Sender_Address.EditValueChanged, TXT_Email_Sender_Name.EditValueChanged, TXT_Email_Sender_Username.EditValueChanged, TXT_Email_Sender_Password.EditValueChanged, TXT_Email_SMTP_Address.EditValueChanged, TXT_Email_SMTP_Port.EditValueChanged, CB_Email_SMTP_Type.EditValueChanged
        Mail_Enabled = False
    End Sub

    Private Sub BTN_Task_Add_Click(sender As Object, e As EventArgs) Handles BTN_Task_Add.Click
        Try
            If Mail_Enabled Then
                ' Credentials are always required, because the task is registered with a password
                ' logon. CHK_Enabled is set by Fr_Find_Task, not by the user.
                If TXT_Username.Text = "" Or TXT_Password.Text = "" Then
                    XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                Else
                    ' The Boolean from Fr_Add_Task is not checked. Fr_Find_Task then sets
                    ' CHK_Enabled from the scheduler, so the enabled column written next is 1 only
                    ' if the task is really registered.
                    Call Fr_Add_Task()
                    Call Fr_Find_Task()
                    ' The time is stored as HH:mm:ss. The username and password are cut to 100
                    ' characters, encrypted with the numbers the load handler decrypts with, and
                    ' then escaped for the SQL literal.
                    Call Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes_automations_settings SET 
wra_ekteleshs = '" + CDate(Time_Ekteleshs.EditValue).ToString("HH:mm:ss") + "', 
username      = '" + Mod_Functions.EscapeSTR(Mod_Encrypt.Fr_Encrypt_Me(Mod_Functions.String_Limit(TXT_Username.Text, 100), 8)) + "', 
password      = '" + Mod_Functions.EscapeSTR(Mod_Encrypt.Fr_Encrypt_Me(Mod_Functions.String_Limit(TXT_Password.Text, 100), 9)) + "', 
enabled       = '" + If(CHK_Enabled.Checked = True, "1", "0") + "' 
WHERE nr01 = '1'")
                    ' The spin values are concatenated as text into quoted literals; this row,
                    ' like the one above, is written even if the registration failed.
                    Call Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes_automations_settings_timer SET 
hmeres1 = '" & SPIN_Hmeres1.Value & "', 
hmeres2 = '" & SPIN_Hmeres2.Value & "', 
hmeres3 = '" & SPIN_Hmeres3.Value & "', 
hmeres4 = '" & SPIN_Hmeres4.Value & "' 
WHERE nr01 = '1'")
                End If
            Else
                XtraMessageBox.Show(Me, "Παρακαλώ ελέγξτε τις ρυθμίσεις του Mail Server πριν προσθέσετε το Task.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Removal needs no mail check; Fr_Find_Task afterwards resets the buttons and status text,
    ''' while the database rows are left as they are.
    ''' </summary>
    Private Sub BTN_Task_Remove_Click(sender As Object, e As EventArgs) Handles BTN_Task_Remove.Click
        Call Fr_Remove_Task()
        Call Fr_Find_Task()
    End Sub

    ''' <summary>
    ''' Builds the definition, checks that the executable exists and then registers the task. It
    ''' returns False on a missing executable or on any exception, and True after registration.
    ''' </summary>
    Private Function Fr_Add_Task() As Boolean
        Try

            Dim td As TaskDefinition = TaskService.Instance.NewTask

            td.RegistrationInfo.Author = "SelteVel"
            td.RegistrationInfo.Description = "Αυτοματισμός αποστολής ενημερώσεων λήξης συνδρομητικών υπηρεσιών"

            ' Password logon means the task runs with the credentials handed to
            ' RegisterTaskDefinition below.
            td.Principal.LogonType = TaskLogonType.Password

            Dim oTrigger = New Microsoft.Win32.TaskScheduler.DailyTrigger
            With oTrigger
                ' Start is today at the chosen hour and minute, with seconds dropped. For example,
                ' a picker value of 08:30:45 gives today's date plus " 08:30", parsed back by
                ' CDate with the current culture; DaysInterval 1 then repeats it every day.
                .StartBoundary = CDate(DateTime.Now.ToString("yyyy-MM-dd") + " " + CDate(Time_Ekteleshs.EditValue).ToString("HH:mm"))
                .DaysInterval = 1
                .Enabled = True
                ' A run started by this trigger is stopped once it exceeds ten minutes.
                .ExecutionTimeLimit = New TimeSpan(0, 10, 0)
            End With

            If Not Mod_Functions.Check_File_Exists(Application.StartupPath + "\Syndromes Automation.exe") Then
                XtraMessageBox.Show(Me, "Το αρχείο εκτέλεσης του ERP Manager Syndromes Automation δεν βρέθηκε." + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "Παρακαλώ ελέγξτε την εγκατάσταση.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim ExePath = Application.StartupPath + "\Syndromes Automation.exe"
            Dim AppID = My.Forms.MainForm.AppID

            td.Triggers.Add(oTrigger)
            ' The action runs the executable with MainForm.AppID as its argument string and the
            ' application folder as its working directory.
            td.Actions.Add(New ExecAction(Application.StartupPath + "\Syndromes Automation.exe", My.Forms.MainForm.AppID, Application.StartupPath))

            'Save the task under the root folder
            TaskService.Instance.RootFolder.RegisterTaskDefinition("ERP Manager Syndromes Automation", td, TaskCreation.CreateOrUpdate, Me.TXT_Username.Text, Me.TXT_Password.Text, TaskLogonType.Password, Nothing)

            Return True

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Task)." + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On any exception a task with the same name is deleted, even one registered earlier,
            ' and the caller's Fr_Find_Task then shows no task.
            Call Fr_Remove_Task()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up the task through the scheduler's COM interfaces and syncs the UI; returns True when
    ''' a task with the fixed name is in the folder.
    ''' </summary>
    Private Function Fr_Find_Task() As Boolean
        Try

            Dim TS As TaskScheduler.ITaskService = New TaskScheduler.TaskScheduler()
            ' Passing Nothing for all four arguments connects to the local machine as the current
            ' user.
            TS.Connect(Nothing, Nothing, Nothing, Nothing)

            Dim TaskFolder As TaskScheduler.ITaskFolder = TS.GetFolder("")

            If Not TaskFolder Is Nothing Then

                Dim Tasks As TaskScheduler.IRegisteredTaskCollection = TaskFolder.GetTasks(1)

                If Not Tasks Is Nothing Then
                    Dim iNumTasks As Integer = Tasks.Count()
                    ' The COM collection is indexed from 1, so the loop runs from 1 to Count; the
                    ' first name match returns at once.
                    For i As Integer = 1 To iNumTasks

                        If Tasks(i).Name = "ERP Manager Syndromes Automation" Then
                            CHK_Enabled.Checked = True
                            ' Add and Remove are toggled so that exactly one of them is enabled,
                            ' matching the registered state.
                            BTN_Task_Add.Enabled = False
                            BTN_Task_Remove.Enabled = True
                            TXT_Task_State.Text = "Το Task είναι Kαταχωρημένο."
                            Return True

                        End If

                    Next

                End If

            End If

            ' Reached when the folder, the collection or a matching name is missing.
            CHK_Enabled.Checked = False
            BTN_Task_Add.Enabled = True
            BTN_Task_Remove.Enabled = False
            TXT_Task_State.Text = "Δεν υπάρχει Task."
            Return False

        Catch ex As Exception
            ' On error only the check box and status text are reset; the buttons keep whatever
            ' state they had.
            CHK_Enabled.Checked = False
            TXT_Task_State.Text = "Δεν υπάρχει Task."
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Find_Task)." + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub Fr_Remove_Task()
        Try

            Using ts As TaskService = New TaskService()

                ' The True argument makes FindTask search subfolders as well; DeleteTask gets
                ' False so that a task already gone does not throw.
                Dim t As Microsoft.Win32.TaskScheduler.Task = ts.FindTask("ERP Manager Syndromes Automation", True)

                If Not t Is Nothing Then
                    ts.RootFolder.DeleteTask("ERP Manager Syndromes Automation", False)
                    CHK_Enabled.Checked = False
                End If

            End Using

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        ' The settings are stored by the mail test and by adding the task; OK closes the dialog.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click

    End Sub

End Class
