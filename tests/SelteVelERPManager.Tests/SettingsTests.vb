''' <summary>Settings, users and administration, through the program's own forms and modules.</summary>
Public Class SettingsTests

    ' Answers the program's dialogs as a user would: a question Yes, a message OK; a program form shown modally is
    ' left open for its step to fill and close (or to close itself), unless named in Dismiss.
    Private Shared Function Drive(ParamArray inputs() As Object) As Driver
        Return New Driver(inputs) With {.YesTo = "", .LeaveOpen = True}
    End Function

    ' The program's SQL-server settings in the registry (MainForm.Reg_Path\SQL Server).
    Private Shared ReadOnly Property SqlKey As String
        Get
            Return Ui.Forms.MainForm.Reg_Path.Replace("HKEY_CURRENT_USER\", "") & "\SQL Server"
        End Get
    End Property

    Private Shared Function Unique(prefix As String) As String
        Return prefix & Date.Now.ToString("HHmmssfff")
    End Function

    ' Keeps a settings row as it is and gives it back when disposed (all tests share one database).
    Private Class Kept
        Implements IDisposable
        Private ReadOnly Table, Where As String
        Private ReadOnly Row As DataTable

        Public Sub New(table As String, where As String)
            Me.Table = table
            Me.Where = where
            Row = Db.Table("SELECT * FROM [DEM_DB]." & table & " WHERE " & where)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Db.Exec("DELETE FROM [DEM_DB]." & Table & " WHERE " & Where)
            For Each r As DataRow In Row.Rows
                Dim cols = Row.Columns.Cast(Of DataColumn).ToList()
                Db.Exec("INSERT INTO [DEM_DB]." & Table & " (" & String.Join(", ", cols.Select(Function(c) "`" & c.ColumnName & "`")) & ") VALUES (" &
                        String.Join(", ", cols.Select(Function(c) "@p" & c.Ordinal)) & ")", r.ItemArray)
            Next
        End Sub
    End Class

    Private Shared Function GridValues(view As DevExpress.XtraGrid.Views.Grid.GridView, column As String) As List(Of String)
        Return Enumerable.Range(0, view.RowCount).Select(Function(i) Convert.ToString(view.GetRowCellValue(i, column))).ToList()
    End Function

    ''' <summary>
    ''' Settings_DataBase as the SQL-server ribbon item opens it: it connects to the server and lists its
    ''' databases, creates a new one, restructures it with the structure script beside the exe into one that
    ''' passes the program's connection check, saves it as the program's database (read back on the next
    ''' opening), backs it up to a dump that restores, and drops it.
    ''' </summary>
    <Fact>
    Public Sub DataBase_settings_create_restructure_save_backup_and_drop()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim name = Unique("t11db")
                   Using d = Drive(name)
                       Dim f = Ui.Forms.Settings_DataBase
                       f.Show()
                       f.TXT_DB_Host.Text = "127.0.0.1"
                       f.TXT_DB_Port.Text = Db.Port
                       f.TXT_DB_User.Text = "erp"
                       f.TXT_DB_Pass.Text = "erp_pass"
                       f.BTN_Check_Connection.PerformClick()
                       Assert.Contains("peg_erp00", f.LB_PEG.Items.Cast(Of Object).Select(Function(o) o.ToString))
                       f.BTN_Create_Database.PerformClick()
                       Assert.True(d.SawText("Η νέα Data Base [" & name & "] κατασκευάστηκε επιτυχώς."), d.Log)
                       ' A name in capitals, as the offered ERP_Manager, is kept in lower case by the server, and one
                       ' sorting before the chosen ERP database leaves that choice where it was.
                       Dim upper = Unique("A11DB")
                       f.LB_PEG.SelectedItem = "peg_erp00"
                       d.Inputs.Enqueue(upper)
                       f.BTN_Create_Database.PerformClick()
                       Assert.True(d.SawText("Η νέα Data Base [" & upper & "] κατασκευάστηκε επιτυχώς."), d.Log)
                       Assert.Equal("peg_erp00", f.LB_PEG.SelectedItem)
                       Assert.Equal(upper.ToLower, f.LB_DEM.SelectedItem)
                       Db.Exec("DROP DATABASE `" & upper & "`")
                       d.Inputs.Enqueue(name) : d.Inputs.Enqueue("Αναζήτηση σε αποθηκευτικό μέσο")
                       d.Files.Enqueue(Path.Combine(Here, "DB Files", "1.0.0.1.sql"))
                       f.BTN_DataBase_Update.PerformClick()
                       Assert.True(d.SawText("Η Εργασία ολοκληρώθηκε επιτυχώς."), d.Log)
                       f.LB_PEG.SelectedItem = "peg_erp00"
                       f.LB_DEM.SelectedItem = name
                       f.BTN_Check_Base.PerformClick()
                       Assert.True(d.SawText("Επιτυχής αναγνώριση DataBase."), d.Log)
                       f.BTN_OK.PerformClick()
                       Assert.Equal({"127.0.0.1", Db.Port, "erp", "erp_pass", "peg_erp00", name}, SQL_Server_Settings_Load().Take(6).ToArray())
                       f = Ui.Forms.Settings_DataBase
                       f.Show()
                       Assert.Equal(name, f.LB_DEM.SelectedItem)
                       Dim dump = Path.Combine(Path.GetTempPath(), name & "_Backup.sql")
                       d.Inputs.Enqueue(name) : d.Files.Enqueue(dump)
                       f.BTN_Backup.PerformClick()
                       Assert.True(d.SawText("Το Backup της DataBase [" & name & "] Ολοκληρώθηκε επιτυχώς"), d.Log)
                       d.Inputs.Enqueue(name)
                       f.BTN_Drop_Database.PerformClick()
                       Assert.True(d.SawText("Η διαγραφή της Data Base [" & name & "] ολοκληρώθηκε επιτυχώς."), d.Log)
                       Assert.Null(Db.Scalar("SELECT SCHEMA_NAME FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = @p0", name))
                       f.Close()
                       Using cn As New MySqlConnection(Db.ConnectionString(""))
                           cn.Open()
                           Call New MySqlScript(cn, File.ReadAllText(dump)).Execute()
                       End Using
                       Assert.Equal("True", Check_SQL_Server_Connection(SQL_Server_Settings_Load())(2))
                       Db.Exec("DROP DATABASE `" & name & "`")
                       My.Computer.Registry.CurrentUser.DeleteSubKeyTree(SqlKey, False)
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Settings_DataBase refuses to work on the server before a connection, to save before the schema check and
    ''' to drop a database the program is using; a wrong password gives the server's refusal.
    ''' </summary>
    <Fact>
    Public Sub DataBase_settings_refuse_without_connection_or_check_and_keep_databases_in_use()
        Ui.Run(Sub()
                   Db.Connect()
                   My.Computer.Registry.CurrentUser.DeleteSubKeyTree(SqlKey, False)
                   Using d = Drive("erp_manager")
                       Dim f = Ui.Forms.Settings_DataBase
                       f.Show()
                       f.BTN_Create_Database.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε κάνει σύνδεση με τον MySQL Server."), d.Log)
                       f.TXT_DB_Host.Text = "127.0.0.1"
                       f.TXT_DB_Port.Text = Db.Port
                       f.TXT_DB_User.Text = "erp"
                       f.TXT_DB_Pass.Text = "wrong"
                       f.BTN_Check_Connection.PerformClick()
                       Assert.True(d.SawText("Αδύνατη επικοινωνία."), d.Log)
                       Assert.Equal(0, f.LB_DEM.Items.Count)
                       f.TXT_DB_Pass.Text = "erp_pass"
                       f.BTN_Check_Connection.PerformClick()
                       f.BTN_OK.PerformClick()
                       Assert.True(d.SawText("Αποθήκευση μη επιτρεπτή."), d.Log)
                       f.BTN_Drop_Database.PerformClick()
                       Assert.True(d.SawText("χρησιμοποιείται. Δεν μπορείτε να την διαγράψετε."), d.Log)
                       Assert.Equal("erp_manager", CStr(Db.Scalar("SELECT SCHEMA_NAME FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = 'erp_manager'")))
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' User_Login copies the ERP's users ([PEG_DB].us0) into m0_users when it loads, and drops those gone from
    ''' it; it lets a user in by name and password only, opens the users settings to an admin only, and logs in
    ''' by itself with the user and password the start hands on from the command line.
    ''' </summary>
    <Fact>
    Public Sub Login_copies_ERP_users_and_checks_name_password_and_admin()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim main = Ui.Forms.MainForm
                   Dim user = Unique("u11")
                   Dim pegId = CInt(Db.Scalar("INSERT INTO [PEG_DB].us0 (p01, p100, pp01, remdate, remtime) VALUES (@p0, @p1, 'pw1', CURDATE(), CURTIME()); SELECT LAST_INSERT_ID()", user, "Χρήστης " & user))
                   Using d = Drive()
                       Dim listed As List(Of String) = Nothing
                       d.On(Of Settings_Users)(Sub(f)
                                                   listed = GridValues(f.GV_List, "Όνομα Χρήστη")
                                                   f.Close()
                                               End Sub)
                       Dim login = Ui.Forms.User_Login
                       login.Show()
                       Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_users WHERE peg_nr01 = @p0 AND username = @p1", pegId, user)))
                       login.BTN_OK.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε συμπληρώσει Στοιχεία Χρήστη."), d.Log)
                       login.TXT_User.Text = user & "x"
                       login.BTN_OK.PerformClick()
                       Assert.True(d.SawText("Ο Χρήστης δεν βρέθηκε."), d.Log)
                       login.TXT_User.Text = user
                       login.TXT_Password.Text = "wrong"
                       login.BTN_OK.PerformClick()
                       Assert.True(d.SawText("Ο Κωδικός Χρήστη δεν είναι σωστός."), d.Log)
                       login.TXT_Password.Text = "pw1"
                       login.BTN_Users_Settings.PerformClick()
                       Assert.True(d.SawText("Ο Χρήστης δεν έχει δικαιώματα Admin"), d.Log)
                       Db.Exec("UPDATE [DEM_DB].m0_users SET admin = 1 WHERE peg_nr01 = @p0", pegId)
                       login.BTN_Users_Settings.PerformClick()
                       Assert.True(listed IsNot Nothing AndAlso listed.Contains(user), d.Log)
                       login.BTN_OK.PerformClick()
                       Assert.Equal(DialogResult.OK, login.DialogResult)
                       Assert.Equal(user, main.Username)
                       Assert.Equal("Χρήστης " & user, main.Fullname)
                       login.Close()
                       Db.Connect()
                       login = Ui.Forms.User_Login
                       login.User_From_Argument = user
                       login.Pass_From_Argument = "pw1"
                       Assert.Equal(DialogResult.OK, login.ShowDialog())
                       Assert.Equal(user, main.Username)
                       ' A user new in the ERP logs in from the arguments too (the copy runs first); a time past 24:00 (no
                       ' date-time) or a newer time without a date does not stop later copies from removing the deleted users.
                       Dim peg2 = CInt(Db.Scalar("INSERT INTO [PEG_DB].us0 (p01, pp01, remdate, remtime) VALUES (@p0, 'pw2', CURDATE(), '25:00:00'); SELECT LAST_INSERT_ID()", user & "b"))
                       Dim peg3 = CInt(Db.Scalar("INSERT INTO [PEG_DB].us0 (p01, remtime) VALUES (@p0, '08:00:00'); SELECT LAST_INSERT_ID()", user & "c"))
                       login = Ui.Forms.User_Login
                       login.User_From_Argument = user & "b"
                       login.Pass_From_Argument = "pw2"
                       login.Show()
                       Assert.Equal(DialogResult.OK, login.DialogResult)
                       login.Close()
                       Db.Exec("UPDATE [PEG_DB].us0 SET remtime = '09:00:00' WHERE nr01 = @p0", peg3)
                       Ui.Forms.User_Login.Show()
                       Ui.Forms.User_Login.Close()
                       Db.Exec("DELETE FROM [PEG_DB].us0 WHERE nr01 = @p0", pegId)
                       Ui.Forms.User_Login.Show()
                       Ui.Forms.User_Login.Close()
                       Db.Exec("DELETE FROM [PEG_DB].us0 WHERE nr01 IN (@p0, @p1)", peg2, peg3)
                       Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_users WHERE peg_nr01 = @p0", pegId)))
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Settings_Users (opened from the login's users settings) edits a user in Settings_Users_Add_Edit: the
    ''' password, the admin flag and the access rights of a category, which Check_User_Access then grants (the menus
    ''' it gates refuse a user without the right: PayrollTests). An empty password is refused.
    ''' </summary>
    <Fact>
    Public Sub Users_editor_sets_password_admin_and_the_access_rights()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim main = Ui.Forms.MainForm
                   Dim user = Unique("u11")
                   Dim pegId = CInt(Db.Scalar("INSERT INTO [PEG_DB].us0 (p01, p100, pp01, remdate, remtime) VALUES (@p0, @p1, 'pw1', CURDATE(), CURTIME()); SELECT LAST_INSERT_ID()", user, "Χρήστης " & user))
                   ' The modules a licensed start reads from the serial number (MainForm.Modules): accounting (C).
                   main.Serial_Number_Modules.Add("C")
                   Try
                       Using d = Drive()
                           Ui.Forms.User_Login.Show()
                           Ui.Forms.User_Login.Close()
                           d.On(Of Settings_Users_Add_Edit)(Sub(e)
                                                               e.TXT_Password.Text = ""
                                                               e.BTN_OK.PerformClick()
                                                               e.TXT_Password.Text = "pw2"
                                                               e.CHK_Admin.Checked = True
                                                               e.LISTBOX_Kathgories.SelectedIndex = 0
                                                               e.CHKED_LISTBOX_Access.SetItemChecked(0, True)
                                                               e.BTN_Save_Access_Settings.PerformClick()
                                                               e.BTN_OK.PerformClick()
                                                           End Sub)
                           Dim f = Ui.Forms.Settings_Users
                           f.Show()
                           f.GV_List.FocusedRowHandle = GridValues(f.GV_List, "Όνομα Χρήστη").IndexOf(user)
                           f.BTN_Edit_Record.PerformClick()
                           Assert.True(d.SawText("Συμπληρώστε Κωδικό. Είναι υποχρεωτικό πεδίο."), d.Log)
                           Dim row = Db.Table("SELECT admin, password FROM [DEM_DB].m0_users WHERE peg_nr01 = @p0", pegId).Rows(0)
                           Assert.True(CBool(row("admin")))
                           Assert.Equal("pw2", Mod_Encrypt.Fr_Decrypt_me(row("password").ToString, 4 + pegId))
                           Assert.Equal("pw2", f.GV_List.GetRowCellValue(f.GV_List.FocusedRowHandle, "Κωδικός Χρήστη"))
                           Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_locked_recs WHERE table_name = 'm0_users'")))
                           Assert.True(Check_User_Access(user, "Λογιστήριο", "Εργαζόμενοι / Πρόσβαση στη Φόρμα"))
                           Assert.False(Check_User_Access(user, "Λογιστήριο", "Απόδοση Φ.Π.Α / Πρόσβαση στη Φόρμα"))
                           f.LUE_Row_Filter.EditValue = "-1"
                           d.Inputs.Enqueue("Φίλτρο")
                           f.BTN_Rename_Filter.PerformClick()
                           Assert.True(d.SawText("Δεν έχετε επιλέξει φίλτρο."), d.Log)
                           f.Close()
                       End Using
                   Finally
                       main.Serial_Number_Modules.Clear()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Settings_Tmhmata (from the users settings' departments button) adds a department with its colour and users
    ''' in Settings_Tmhmata_Add_Edit, edits it, and removes it after two confirmations; a department without a
    ''' name is refused, and one another user is editing stays locked.
    ''' </summary>
    <Fact>
    Public Sub Departments_add_edit_and_remove_with_their_users()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim user = Unique("u11")
                   Dim dept = Unique("Τμήμα ")
                   Db.Exec("INSERT INTO [PEG_DB].us0 (p01, p100, pp01, remdate, remtime) VALUES (@p0, @p1, 'pw', CURDATE(), CURTIME())", user, "Χρήστης " & user)
                   Using d = Drive()
                       Ui.Forms.User_Login.Show()
                       Ui.Forms.User_Login.Close()
                       Dim userId = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_users WHERE username = @p0", user))
                       d.On(Of Settings_Tmhmata_Add_Edit)(Sub(e)
                                                             If Not e.Do_Edit Then
                                                                 e.BTN_OK.PerformClick()
                                                                 e.TXT_Perigrafh.Text = dept
                                                                 e.CPE_Xrwma.Color = Color.Red
                                                                 e.CHK_List_Xrhstes.SetItemChecked(Enumerable.Range(0, e.CHK_List_Xrhstes.ItemCount).First(Function(k) CInt(e.CHK_List_Xrhstes.GetItemValue(k)) = userId), True)
                                                             Else
                                                                 e.TXT_Perigrafh.Text = dept & " Β"
                                                                 e.CHK_List_Xrhstes.UnCheckAll()
                                                             End If
                                                             e.BTN_OK.PerformClick()
                                                         End Sub)
                       Dim users = Ui.Forms.Settings_Users
                       users.Show()
                       users.BTN_Tmhmata.PerformClick()
                       Dim f = Ui.Forms.Settings_Tmhmata
                       f.BTN_Add_Record.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία."), d.Log)
                       Dim id = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_users_tmhmata WHERE perigrafh = @p0", dept))
                       Assert.Equal(Color.Red.ToArgb.ToString, Db.Scalar("SELECT xrwma FROM [DEM_DB].m0_users_tmhmata WHERE nr01 = @p0", id).ToString)
                       Assert.Equal(userId, CInt(Db.Scalar("SELECT m0_users_nr01 FROM [DEM_DB].m0_users_per_tmhma WHERE m0_tmhmata_nr01 = @p0", id)))
                       Assert.Equal("Χρήστης " & user, f.GV_List.GetRowCellValue(f.GV_List.FocusedRowHandle, "Χρήστες Τμήματος"))
                       Db.Exec("INSERT INTO [DEM_DB].m0_locked_recs (table_name, user, rec_num) VALUES ('m0_users_tmhmata', 'other', @p0)", id)
                       f.BTN_Edit_Record.PerformClick()
                       Assert.True(d.SawText("Η εγγραφή βρίσκεται σε επεξεργασία από τον Χρήστη"), d.Log)
                       Db.Exec("DELETE FROM [DEM_DB].m0_locked_recs WHERE user = 'other'")
                       f.BTN_Edit_Record.PerformClick()
                       Assert.Equal(dept & " Β", Db.Scalar("SELECT perigrafh FROM [DEM_DB].m0_users_tmhmata WHERE nr01 = @p0", id))
                       Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_users_per_tmhma WHERE m0_tmhmata_nr01 = @p0", id)))
                       f.BTN_Remove_Record.PerformClick()
                       Assert.True(d.SawText("Η διαγραφή ολοκληρώθηκε επιτυχώς."), d.Log)
                       Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_users_tmhmata WHERE nr01 = @p0", id)))
                       f.LUE_Row_Filter.EditValue = "-1"
                       d.Inputs.Enqueue("Φίλτρο")
                       f.BTN_Rename_Filter.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε επιλέξει φίλτρο."), d.Log)
                       f.Close()
                       users.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Activate_Software as the serial-number ribbon item opens it: the licence server cannot be reached, so the
    ''' serial check fails, activation is refused, no key is stored and the licence check still fails.
    ''' </summary>
    <Fact>
    Public Sub Activation_is_refused_without_the_licence_server()
        Ui.Run(Sub()
                   Db.Connect()
                   Using d = Drive()
                       Dim appId As String = Nothing, canActivate As Boolean = True
                       d.On(Of Activate_Software)(Sub(f)
                                                     appId = f.TXT_App_ID.Text
                                                     f.TXT_SN.Text = "SN-T11-0001"
                                                     f.TXT_Installation_Text.Text = "Δοκιμή"
                                                     f.BTN_Check_SN.PerformClick()
                                                     canActivate = f.BTN_Energopoihsh.Enabled
                                                     f.Close()
                                                 End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Settings_Serial_Number.PerformClick()
                       Assert.Equal(Ui.Forms.MainForm.AppID, appId)
                       Assert.True(d.SawText("Μη Αναμενόμενο Σφάλμα (BTN_Check_SN_Click)."), d.Log)
                       Assert.False(canActivate)
                       Assert.Equal("False", Fr_Check_Serial_Number()(0))
                       Assert.Equal("", Fn_Load_Registry_SN_Values().Skip(4).DefaultIfEmpty("").First())
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Settings_Update_Server saves the update server only after a passed connection test against it (both
    ''' products' folders listed over FTP); Live Update then asks it for a newer version; the download the update
    ''' and restructure steps use fetches a file from it over HTTP.
    ''' </summary>
    <Fact>
    Public Sub Update_server_is_tested_saved_and_used_by_live_update()
        Ui.Run(Sub()
                   Db.Connect()
                   Servers.Start()
                   Using keep As New Kept("m0_settings_updateserver", "nr01 = 1"), d = Drive()
                       Dim host = "127.0.0.1:" & Servers.FtpPort
                       Dim f = Ui.Forms.Settings_Update_Server
                       f.Show()
                       f.TXT_Srv_Address.Text = host
                       f.TXT_Srv_Path_ERP_Manager.Text = "ERP Manager\v1"
                       f.TXT_Srv_Path_B2B_Connector.Text = "B2B Connector\v1"
                       f.TXT_Srv_User.Text = "updates"
                       f.TXT_Srv_Pass.Text = "wrong"
                       f.BTN_OK.PerformClick()
                       Assert.True(d.SawText("Δεν επιτρέπεται η αποθήκευση. Εκτελέστε έλεγχο ρυθμίσεων."), d.Log)
                       f.BTN_Check_Connection.PerformClick()
                       Assert.True(d.SawText("Αποτυχία Σύνδεσης με Update Server."), d.Log)
                       f.TXT_Srv_Pass.Text = "updates-local"
                       f.BTN_Check_Connection.PerformClick()
                       Assert.True(d.SawText("Επιτυχής Σύνδεση με Update Server."), d.Log)
                       f.BTN_OK.PerformClick()
                       Assert.Equal({host, "ERP Manager\v1", "B2B Connector\v1", "updates", "updates-local", "False"}, Update_Server_Settings_Load().ToArray())
                       Ui.Forms.MainForm.BAR_BTN_Live_Update.PerformClick()
                       Assert.True(d.SawText("Δεν βρέθηκε νεότερη έκδοση."), d.Log)
                       Dim dir = Path.Combine(Path.GetTempPath(), Unique("t11dl"))
                       Assert.Equal("", Download_File_To_Directory(host, "ERP Manager\v1\DB Files", dir, "1.0.0.1.sql"))
                       Assert.Contains("VALUES (1, '1.0.0.1')", File.ReadAllText(Path.Combine(dir, "1.0.0.1.sql")))
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' The start's database check, behind the licence gate. In a domain of its own the program is started as a user
    ''' starts it (its entry point; unlicensed, it stops at the gate), so the version it reads is its own. There, with
    ''' the database one version behind and the update server set, MainForm's shown handler asks to upgrade, backs the
    ''' database up, runs the structure script the update server serves for the next version and goes on to the login;
    ''' a new database is then built by the script the update server serves for the program's version.
    ''' </summary>
    <Fact>
    Public Sub Start_upgrades_a_database_one_version_behind_with_the_update_servers_script()
        Dim program = AppDomain.CreateDomain("program", Nothing, New AppDomainSetup With {
            .ApplicationBase = Here, .ConfigurationFile = GetType(SettingsTests).Assembly.Location & ".config"})
        Try
            Ui.Run(Sub() program.DoCallBack(AddressOf StartThenUpgrade))
        Finally
            AppDomain.Unload(program)
        End Try
    End Sub

    Private Shared Sub StartThenUpgrade()
        Try
            Using watcher As New DialogWatcher()
                AppDomain.CurrentDomain.ExecuteAssembly(Path.Combine(Here, "ERP Manager.exe"))
                Assert.True(watcher.SawText("Η λειτουργία της εφαρμογής θα τερματιστεί."), watcher.Log)
            End Using
            UpgradeAtStart()
        Catch ex As Exception
            Throw New Exception(ex.ToString()) ' the assertions' exceptions do not cross domains
        End Try
    End Sub

    Private Shared Sub UpgradeAtStart()
        Db.Connect()
        Servers.Start()
        Dim backup = Path.Combine(Path.GetTempPath(), Unique("t10up") & ".sql")
        Using keep As New Kept("m0_settings_updateserver", "nr01 = 1"), d = Drive()
            SQL_Server_Settings_Save(New List(Of String) From {"127.0.0.1", Db.Port, "erp", "erp_pass", "peg_erp00", "erp_manager", "False"})
            Update_Server_Settings_Save(New List(Of String) From {"127.0.0.1:" & Servers.FtpPort, "ERP Manager\v1", "B2B Connector\v1", "updates", "updates-local", "False"})
            Db.Exec("UPDATE [DEM_DB].a0_ver SET cur_ver = '1.0.0.0' WHERE nr01 = 1")
            d.Files.Enqueue(backup)
            d.Dismiss.Add("User_Login")
            Dim main = Ui.Forms.MainForm
            main.GetType().GetMethod("MainForm_Shown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
            Assert.Equal("1.0.0.1", Db.Scalar("SELECT cur_ver FROM [DEM_DB].a0_ver WHERE nr01 = 1"))
            Assert.True(d.SawText("Η έκδοση της Βάσης Δεδομένων [v1.0.0.0], διαφέρει από την έκδοση της Εφαρμογής [v1.0.0.1]"), d.Log)
            Assert.True(d.SawText("Η Εργασία ολοκληρώθηκε επιτυχώς."), d.Log)
            Assert.Contains("User_Login", d.Log)
            Assert.Contains("'1.0.0.0'", File.ReadAllText(backup))
            ' Settings_DataBase's restructure from the update server (its first choice) runs the script of this version.
            Db.Connect()
            Dim name = Unique("t10db")
            Db.Exec("CREATE DATABASE `" & name & "`")
            Dim f = Ui.Forms.Settings_DataBase
            f.Show()
            f.TXT_DB_Host.Text = "127.0.0.1" : f.TXT_DB_Port.Text = Db.Port : f.TXT_DB_User.Text = "erp" : f.TXT_DB_Pass.Text = "erp_pass"
            f.BTN_Check_Connection.PerformClick()
            d.Inputs.Enqueue(name) : d.Inputs.Enqueue("Λήψη από Update Server")
            f.BTN_DataBase_Update.PerformClick()
            Assert.True(d.SawText("Η λήψη αρχείου ολοκληρώθηκε επιτυχώς."), d.Log)
            Assert.Equal("1.0.0.1", Db.Scalar("SELECT cur_ver FROM `" & name & "`.a0_ver WHERE nr01 = 1"))
            Dim layouts = "SELECT MD5(CONCAT(email_kartela_analytikh, email_kartela_synoptikh)) FROM {0}.m0_settings_apostoles_email_sms WHERE nr01 = 1"
            Assert.Equal(Db.Scalar(String.Format(layouts, "[DEM_DB]")), Db.Scalar(String.Format(layouts, "`" & name & "`")))
            Db.Exec("DROP DATABASE `" & name & "`")
            ' A database without a stored version: the start offers the upgrade, finds no script for it and, when the
            ' user cancels, stops at its final check, with no error on the way.
            Db.Exec("UPDATE [DEM_DB].a0_ver SET cur_ver = '' WHERE nr01 = 1")
            d.Files.Enqueue(Path.Combine(Path.GetTempPath(), Unique("t10up") & ".sql"))
            d.OnText("Δεν βρέθηκε αρχείο αναβάθμισης στον Update Server.", Sub(m)
                                                                              m.DialogResult = DialogResult.Cancel
                                                                              m.Close()
                                                                          End Sub)
            Try
                main = Ui.Forms.MainForm
                main.GetType().GetMethod("MainForm_Shown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
            Finally
                Db.Exec("UPDATE [DEM_DB].a0_ver SET cur_ver = '1.0.0.1' WHERE nr01 = 1")
            End Try
            Assert.True(d.SawText("Η έκδοση της Βάσης Δεδομένων [v0], διαφέρει από την έκδοση της Εφαρμογής [v1.0.0.1]"), d.Log)
            Assert.True(d.SawText("Η λειτουργία της εφαρμογής θα διακοπεί."), d.Log)
            d.Check()
        End Using
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree(SqlKey, False)
    End Sub

    ''' <summary>
    ''' Settings_Mail_Server's test sends a mail through the SMTP server with the entered settings, plain or SSL/TLS,
    ''' and, when it arrives, stores them enabled (the secrets encrypted); missing fields are refused.
    ''' </summary>
    <Fact>
    Public Sub Mail_server_test_sends_a_mail_and_enables_the_settings()
        Ui.Run(Sub()
                   Db.Connect()
                   Servers.Start()
                   Using keep As New Kept("m0_settings_mailserver", "nr01 = 1"), d = Drive()
                       Dim sender = Unique("erp") & "@local.test"
                       Dim f = Ui.Forms.Settings_Mail_Server
                       f.Show()
                       f.TXT_Email_Sender_Address.Text = ""
                       f.BTN_OK.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία."), d.Log)
                       f.TXT_Email_Sender_Address.Text = sender
                       f.TXT_Email_Sender_Name.Text = "ERP Manager"
                       f.TXT_Email_Sender_Username.Text = "erp"
                       f.TXT_Email_Sender_Password.Text = "secret"
                       f.TXT_Email_SMTP_Address.Text = "127.0.0.1"
                       f.TXT_Email_SMTP_Port.Text = Servers.SmtpPort.ToString
                       f.CB_Email_SMTP_Type.EditValue = "Κανένα"
                       f.BTN_OK.PerformClick()
                       Assert.Contains("Επιτυχημένη Αποστολή", f.TXT_SMTP_Report.Text)
                       Assert.True(f.CHK_Enabled.Checked)
                       Assert.Equal({"True", sender, "ERP Manager", "erp", "secret", "127.0.0.1", Servers.SmtpPort.ToString, "Κανένα"}, Mail_Server_Settings_Load(1).ToArray())
                       Assert.NotEqual("secret", Db.Scalar("SELECT password FROM [DEM_DB].m0_settings_mailserver WHERE nr01 = 1"))
                       Dim mail = Directory.GetFiles(Path.Combine(Servers.OutDir, "mail")).Select(Function(p) File.ReadAllText(p)).Single(Function(t) t.Contains(sender))
                       Assert.Contains("X-Auth-User: erp", mail)
                       Assert.Contains("<p>Mail Server Test</p>", mail)
                       ' SSL/TLS: encrypted from the connection on, through a TLS relay (socat) to the same server,
                       ' whose certificate, made here, alone is trusted.
                       Dim key = Path.Combine(Servers.OutDir, "smtps.key"), crt = Path.Combine(Servers.OutDir, "smtps.crt"), tlsPort = Servers.FreePort()
                       Process.Start("openssl", String.Format("req -x509 -newkey rsa:2048 -nodes -days 1 -subj /CN=127.0.0.1 -keyout ""{0}"" -out ""{1}""", key, crt)).WaitForExit()
                       Dim trusted = New Security.Cryptography.X509Certificates.X509Certificate2(crt).GetCertHashString()
                       Net.ServicePointManager.ServerCertificateValidationCallback = Function(s, c, ch, err) c.GetCertHashString() = trusted
                       Dim relay = Process.Start("socat", String.Format("OPENSSL-LISTEN:{0},bind=127.0.0.1,reuseaddr,fork,cert=""{1}"",key=""{2}"",verify=0 TCP:127.0.0.1:{3}", tlsPort, crt, key, Servers.SmtpPort))
                       Try
                           Threading.Thread.Sleep(1000)
                           f.TXT_Email_SMTP_Port.Text = tlsPort.ToString
                           f.CB_Email_SMTP_Type.EditValue = "SSL/TLS"
                           f.BTN_OK.PerformClick()
                           Assert.Contains("Επιτυχημένη Αποστολή", f.TXT_SMTP_Report.Text)
                           Assert.Equal("SSL/TLS", Mail_Server_Settings_Load(1)(7))
                           Assert.Equal(2, Directory.GetFiles(Path.Combine(Servers.OutDir, "mail")).Count(Function(p) File.ReadAllText(p).Contains(sender)))
                       Finally
                           relay.Kill()
                           Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
                       End Try
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Settings_SMS_Server's test sends an SMS through the gateway to the number asked for and, when the gateway
    ''' accepts it, stores the settings enabled; a number of the wrong length is not sent.
    ''' </summary>
    <Fact>
    Public Sub SMS_server_test_sends_an_SMS_and_enables_the_settings()
        Ui.Run(Sub()
                   Db.Connect()
                   Servers.Start()
                   Using keep As New Kept("m0_settings_smsserver", "nr01 = 1"), d = Drive("691234", "6912345678")
                       Dim from = Unique("S")
                       Dim f = Ui.Forms.Settings_SMS_Server
                       f.Show()
                       f.TXT_SMS_Domain.Text = "http://127.0.0.1:" & Servers.HttpPort & "/sms?"
                       f.TXT_SMS_User.Text = from
                       f.TXT_SMS_Auth_Key.Text = "local-sms-key"
                       f.BTN_OK.PerformClick()
                       Assert.Contains("έχει λάνθασμένο αριθμό ψηφίων", f.TXT_SMS_Result.Text)
                       Assert.False(f.CHK_Enabled.Checked)
                       f.BTN_OK.PerformClick()
                       Assert.Contains("Επιτυχημένη Αποστολή", f.TXT_SMS_Result.Text)
                       Assert.True(f.CHK_Enabled.Checked)
                       Assert.Equal({"True", "http://127.0.0.1:" & Servers.HttpPort & "/sms?", from, "local-sms-key"}, SMS_Server_Settings_Load().ToArray())
                       Dim sms = Directory.GetFiles(Path.Combine(Servers.OutDir, "sms")).Select(Function(p) File.ReadAllText(p)).Where(Function(t) t.Contains("from=" & from & vbLf)).ToList()
                       Assert.Single(sms)
                       Assert.Contains("to=6912345678", sms(0))
                       Assert.Contains("text=Δοκιμαστικό SMS", sms(0))
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Email_SMS_Result, opened from a customer's card as Kartela_pelath opens it, lists that customer's sent SMS
    ''' and mails from the send log, with the reason of a failed sending.
    ''' </summary>
    <Fact>
    Public Sub Send_history_lists_a_customers_SMS_and_failed_mail()
        Ui.Run(Sub()
                   Db.Connect()
                   Servers.Start()
                   Using keep As New Kept("m0_settings_smsserver", "nr01 = 1"), d = Drive()
                       Dim text = Unique("Υπενθύμιση ")
                       Dim customer = CInt(Db.Scalar("INSERT INTO [PEG_DB].a01 (p19) VALUES (@p0); SELECT LAST_INSERT_ID()", text))
                       Db.Exec("REPLACE INTO [DEM_DB].m0_settings_smsserver (nr01, enabled, server_address, username, authorization_key) VALUES (1, 'True', @p0, 'ERPT11', @p1)",
                               "http://127.0.0.1:" & Servers.HttpPort & "/sms?", Fr_Encrypt_Me("local-sms-key", 14))
                       Assert.Equal("Επιτυχημένη Αποστολή", Mod_SMS_Functions.Send_SMS(customer.ToString, "Pelaths", "6912345678", text))
                       Mod_Mail_Functions.Send_Email(1, customer.ToString, "Pelaths", "", "", text, "", "")
                       Dim f = Ui.Forms.Email_SMS_Result
                       f.Combo_Date_Apo.EditValue = New DateTime(Date.Now.Year, 1, 1)
                       f.Combo_Date_Ews.EditValue = DateTime.Now
                       f.Combo_Epwnymia.EditValue = customer.ToString
                       f.Combo_Synallassomenos_Type.EditValue = "Pelaths"
                       f.Combo_Xrhsths.EditValue = Ui.Forms.MainForm.Username
                       f.Show()
                       Assert.Equal({text}, GridValues(f.GV_Results_SMS, "Μήνυμα"))
                       Assert.Equal({"T"}, GridValues(f.GV_Results_SMS, "Αποστολή"))
                       Assert.Equal({text}, GridValues(f.GV_Results_SMS, "Συναλλασσόμενος"))
                       Assert.Equal({"F"}, GridValues(f.GV_Results_Email, "Αποστολή"))
                       Assert.Contains("Η διεύθυνση αποστολής είναι κενή.", GridValues(f.GV_Results_Email, "Σφάλματα Αποστολής")(0))
                       ' An SMS to a supplier shows the supplier's name, read from the supplier table.
                       Dim supplier = CInt(Db.Scalar("INSERT INTO [PEG_DB].a00 (p19) VALUES (@p0); SELECT LAST_INSERT_ID()", text & " Π"))
                       Assert.Equal("Επιτυχημένη Αποστολή", Mod_SMS_Functions.Send_SMS(supplier.ToString, "Promhtheyths", "6912345678", text))
                       f.Combo_Synallassomenos_Type.EditValue = "Promhtheyths"
                       f.Combo_Epwnymia.EditValue = supplier.ToString
                       f.BTN_Refresh_Grid.PerformClick()
                       Assert.Equal({text & " Π"}, GridValues(f.GV_Results_SMS, "Συναλλασσόμενος"))
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Settings_Taxis saves the tax-number service's settings only after a passed test against it;
    ''' Taxis_Request_Form then fetches a tax number's registry details into its fields, and gives the program's
    ''' messages for an empty or malformed number and for one the registry does not know.
    ''' </summary>
    <Fact>
    Public Sub Tax_number_service_is_set_and_fills_the_lookup_form()
        Ui.Run(Sub()
                   Db.Connect()
                   Servers.Start()
                   Using keep As New Kept("m0_settings_taxis", "Type = 'Request'"), d = Drive()
                       Dim s = Ui.Forms.Settings_Taxis
                       s.Show()
                       Dim drawn = Function(press As String) As Color
                                       GetType(Control).GetMethod(press, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s.BTN_AutoAdd_Address, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                                       Using bmp As New Bitmap(s.BTN_AutoAdd_Address.Width, s.BTN_AutoAdd_Address.Height)
                                           s.BTN_AutoAdd_Address.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
                                           Return bmp.GetPixel(5, 5)
                                       End Using
                                   End Function
                       Assert.Equal(SystemColors.ControlDark.ToArgb(), drawn("OnMouseDown").ToArgb())
                       Assert.Equal(SystemColors.Control.ToArgb(), drawn("OnMouseUp").ToArgb())
                       s.TXT_Address.Text = "http://127.0.0.1:" & Servers.HttpPort & "/"
                       s.TXT_AFM.Text = "099990016"
                       s.TXT_Username.Text = "taxis-local"
                       s.TXT_Password.Text = "wrong"
                       s.BTN_Check_Connection.PerformClick()
                       Assert.True(d.SawText("Αποτυχία πιστοποίησης"), d.Log)
                       s.BTN_OK.PerformClick()
                       Assert.True(d.SawText("Δεν επιτρέπεται η αποθήκευση. Εκτελέστε έλεγχο ρυθμίσεων."), d.Log)
                       s.TXT_Password.Text = "taxis-local-pass"
                       s.BTN_Check_Connection.PerformClick()
                       Assert.True(d.SawText("Επιτυχής Σύνδεση με Taxis."), d.Log)
                       s.BTN_OK.PerformClick()
                       Assert.Equal({"http://127.0.0.1:" & Servers.HttpPort & "/", "099990016", "taxis-local", "taxis-local-pass"},
                                    Taxis_Settings_Load().Where(Function(v, i) {0, 2, 3, 4}.Contains(i)).ToArray())
                       s.Close()
                       Ui.Forms.MainForm.BAR_BTN_Taxis_AFM.PerformClick()
                       Dim f = Ui.Forms.Taxis_Request_Form
                       f.BTN_Check.PerformClick()
                       Assert.True(d.SawText("Συμπληρώστε Α.Φ.Μ. για την αναζήτηση στοιχείων στο TAXIS."), d.Log)
                       f.TXT_Request_AFM.Text = "09999A016"
                       f.BTN_Check.PerformClick()
                       Assert.True(d.SawText("δεν αντιστοιχούν σε μορφή Α.Φ.Μ."), d.Log)
                       f.TXT_Request_AFM.Text = "099999999"
                       f.BTN_Check.PerformClick()
                       Assert.True(d.SawText("δεν βρέθηκε στο μητρώο"), d.Log)
                       f.TXT_Request_AFM.Text = "099990028"
                       f.BTN_Check.PerformClick()
                       Assert.Equal("099990028", f.TXT_AFM.Text)
                       Assert.Equal("ΥΠΟΘΕΤΙΚΟ ΚΑΤΑΣΤΗΜΑ ΠΕΛΑΤΗ Ο.Ε.", f.TXT_Epwnymia.Text)
                       f.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Settings_Apostoles stores which customer/supplier fields give the mail and SMS addresses, the copies, the
    ''' subject and the SMS text; its message is written in Settings_Editor_DOCX and stored as a document that the
    ''' preview loads back; editing a layout the user has not designed offers the preinstalled one, which is restored.
    ''' </summary>
    <Fact>
    Public Sub Sending_settings_store_fields_texts_and_the_message_document()
        Ui.Run(Sub()
                   Db.Connect()
                   Using k1 As New Kept("m0_settings_pedia_apostolwn", "nr01 = 1"), k2 As New Kept("m0_settings_apostoles_email_sms", "nr01 = 2"), d = Drive()
                       Db.Exec("UPDATE [DEM_DB].m0_settings_apostoles_email_sms SET email_kartela_synoptikh = NULL WHERE nr01 = 2")
                       Dim subject = Unique("Καρτέλα ")
                       d.On(Of Settings_Editor_DOCX)(Sub(e)
                                                        e.RichEditControl1.Text = "Αγαπητέ πελάτη, " & subject
                                                        e.BTN_OK.PerformClick()
                                                    End Sub)
                       d.Dismiss.Add("PrintPreviewDialog")
                       Dim f = Ui.Forms.Settings_Apostoles
                       f.Show()
                       f.LUE_Pel_Email.EditValue = "p01"
                       f.LUE_Pel_SMS.EditValue = "p8"
                       f.LUE_Prom_Email.EditValue = "p01"
                       f.LUE_Prom_SMS.EditValue = "p9"
                       f.TXT_Email_Address_CC.Text = "cc@local.test"
                       f.TXT_SMS_CC.Text = "6900000000"
                       f.TXT_Mail_Subject.Text = subject
                       f.TXT_SMS_Message.Text = "Υπόλοιπο [%YPOL%]"
                       f.XtraTabControl1.SelectedTabPage = f.XtraTabPage1
                       f.BTN_Mail_Message_Edit.PerformClick()
                       f.BTN_Report_Kartela_Synoptikh_Edit.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε σχεδιάσει καμία μακέτα."), d.Log)
                       Assert.True(d.SawText("Η προεγκατεστημένη μακέτα φορτώθηκε επιτυχώς."), d.Log)
                       f.BTN_Mail_Message_Preview.PerformClick()
                       Assert.Contains("Αγαπητέ πελάτη, " & subject, Ui.Forms.Settings_Editor_DOCX.RichEditControl1.Text)
                       f.BTN_OK.PerformClick()
                       Assert.True(f.IsDisposed)
                       Assert.Equal({"p01", "p8", "p01", "p9", "cc@local.test", "6900000000"}, Apostoles_Euresh_Stoixeiwn_ERP().ToArray())
                       Assert.Equal({subject, "Υπόλοιπο [%YPOL%]"}, Apostoles_Euresh_stoixweiwn_email_sms().ToArray())
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Settings_Labels (locked to one user at a time) adds a label layout for the customers' table (a data table the
    ''' structure script lists) in Settings_Labels_Add, its printed fields, renames it, designs it in
    ''' Settings_Report_Designer over the table's rows and stores the
    ''' design, deletes a field and the layout; a nameless layout and fields without a layout are refused.
    ''' </summary>
    <Fact>
    Public Sub Label_layouts_are_added_designed_and_removed()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim name = Unique("Ετικέτα ")
                   Db.Exec("INSERT INTO [PEG_DB].a01 (p19) VALUES (@p0)", name)
                   Dim first = Db.Scalar("SELECT p19 FROM [PEG_DB].a01 ORDER BY nr01 LIMIT 1")
                   Using d = Drive("p19", "Επωνυμία", name & " Β")
                       Dim rows As New List(Of String)
                       d.On(Of Settings_Labels_Add)(Sub(e)
                                                       e.BTN_OK.PerformClick()
                                                       e.TXT_Report_Name.Text = name
                                                       e.BTN_OK.PerformClick()
                                                   End Sub)
                       d.On(Of Settings_Report_Designer)(Sub(e)
                                                            rows = GridValues(e.GV_Data, "Επωνυμία")
                                                            e.BTN_Design.PerformClick()
                                                            e.Close()
                                                        End Sub)
                       d.On("Form", Sub(x) x.DialogResult = DialogResult.OK)
                       Dim f = Ui.Forms.Settings_Labels
                       f.Show()
                       Assert.Equal(Ui.Forms.MainForm.Username, Db.Scalar("SELECT user FROM [DEM_DB].m0_locked_recs WHERE table_name = 'm0_Labels'"))
                       Dim typeId = CType(f.LUE_Pinakas_Dedomenwn.Properties.DataSource, DataTable).Select("[Πίνακας Δεδομένων] = 'Πελάτες'")(0)("Κωδικός")
                       f.LUE_Pinakas_Dedomenwn.EditValue = typeId
                       f.BTN_Add_New_Col.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε επιλέξει Μακέτα."), d.Log)
                       f.BTN_Add_Report.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε συμπληρώσει το όνομα της μακέτας."), d.Log)
                       Dim labelId = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_labels WHERE label_name = @p0 AND label_type = @p1", name, typeId))
                       Assert.Equal(labelId, CInt(f.LUE_Maketes.EditValue))
                       f.BTN_Add_New_Col.PerformClick()
                       Assert.Equal({"Επωνυμία"}, GridValues(f.GV_Report, "Περιγραφή"))
                       f.BNT_Edit_Report_Name.PerformClick()
                       Assert.Equal(name & " Β", Db.Scalar("SELECT label_name FROM [DEM_DB].m0_labels WHERE nr01 = @p0", labelId))
                       f.BTN_Edit_Report.PerformClick()
                       Assert.Contains(first, rows)
                       Assert.True(CType(Db.Scalar("SELECT label_layout FROM [DEM_DB].m0_labels WHERE nr01 = @p0", labelId), Byte()).Length > 0)
                       f.GV_Report.FocusedRowHandle = 0
                       f.BTN_Delete_Column.PerformClick()
                       Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_labels_cols WHERE label_nr01 = @p0", labelId)))
                       f.BTN_Delete_Report.PerformClick()
                       Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_labels WHERE nr01 = @p0", labelId)))
                       f.Close()
                       Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_locked_recs WHERE table_name = 'm0_Labels'")))
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Pinakes_poleis adds a city in Pinakes_Poleis_Add_Edit and shows it focused, renames it and deletes it; a
    ''' city without a name is refused.
    ''' </summary>
    <Fact>
    Public Sub Cities_are_added_renamed_and_deleted()
        Ui.Run(Sub()
                   Db.Connect()
                   Dim name = Unique("Πόλη ")
                   Using d = Drive()
                       d.On(Of Pinakes_Poleis_Add_Edit)(Sub(e)
                                                           If Not e.Do_Edit Then e.BTN_OK.PerformClick()
                                                           e.TXT_Onoma.Text = If(e.Do_Edit, name & " Β", name)
                                                           e.BTN_OK.PerformClick()
                                                       End Sub)
                       Dim f = Ui.Forms.Pinakes_poleis
                       f.Show()
                       f.BTN_Add_Record.PerformClick()
                       Assert.True(d.SawText("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία."), d.Log)
                       Dim id = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_pinakes_poleis WHERE perigrafh = @p0", name))
                       Assert.Equal(id, CInt(f.GV_List.GetRowCellValue(f.GV_List.FocusedRowHandle, "Κωδ.")))
                       f.BTN_Edit_Record.PerformClick()
                       Assert.Equal(name & " Β", Db.Scalar("SELECT perigrafh FROM [DEM_DB].m0_pinakes_poleis WHERE nr01 = @p0", id))
                       Assert.Equal(name & " Β", f.GV_List.GetRowCellValue(f.GV_List.FocusedRowHandle, "Όνομα Πόλης"))
                       f.BTN_Remove_Record.PerformClick()
                       Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_pinakes_poleis WHERE nr01 = @p0", id)))
                       Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_locked_recs WHERE table_name = 'm0_pinakes_poleis'")))
                       f.Close()
                   End Using
               End Sub)
    End Sub

End Class
