' Validates the workstation's regional settings, gives each Windows user an application ID, checks
' a machine-bound serial key, and loads or saves connection and feature settings kept in the
' registry or in database tables. Load_AppID must run before any registry routine, because it
' rebuilds MainForm.Reg_Path from the ID and every registry path here starts from that value.
' Fr_Check_Serial_Number ties the pieces together: it reads the values stored by
' Fr_Save_To_Registry_SN_Values, rebuilds the expected key from the CPU and machine string, the
' user and the program folder, and may call Regenerate_AppID. Each encrypted field is written and
' read back with the same numeric argument to Fr_Encrypt_Me and Fr_Decrypt_me, so those pairs must
' change together.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors


Module Mod_Check_Settings
    ''' <summary>
    ''' Returns True only when the current culture is el-GR and the short date pattern is day first,
    ''' month second and year third. The later Convert.ToDateTime of a license end date relies on
    ''' that order.
    ''' </summary>
    Function Fn_Check_Regional() As Boolean
        Try
            Dim Regional_Setting As String = System.Globalization.CultureInfo.CurrentCulture.ToString
            Dim Short_Date_Setting As String = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
            ' The pattern is split on "-" first, then on "/" if that gives fewer than three parts.
            ' For example, "d/M/yyyy" gives one part on "-" and then {"d", "M", "yyyy"} on "/",
            ' which passes the test.
            Dim My_Array_System() As String = Short_Date_Setting.Split("-")
            ' A pattern that uses neither separator, such as "dd.MM.yyyy", still gives one part
            ' here. The index 1 read on the next line then throws and falls into the Catch, so the
            ' user sees the second message and gets False.
            If My_Array_System.Length < 3 Then My_Array_System = Short_Date_Setting.Split("/")
            ' And and Or do not short-circuit, so every part is indexed even when the first test
            ' fails. Both "m" and "M" are accepted for the month part.
            If My_Array_System(0).Contains("d") And (My_Array_System(1).Contains("m") Or My_Array_System(1).Contains("M")) And My_Array_System(2).Contains("y") And Regional_Setting = "el-GR" Then
                Return True
            Else
                ' The message lists the culture and pattern actually read. The user must correct
                ' the PC settings and reopen the application, because the caller only gets False
                ' back.
                XtraMessageBox.Show("Εντοπίστηκε λανθασμένη ρύθμιση συστήματος." &
                                    vbNewLine & "Η ρύθμιση περιοχής (Regional Settings) πρέπει να είναι [Greek / el-GR / Ελληνικά] // Ανάγνωση από σύστημα = " & Regional_Setting &
                                    vbNewLine & "Η ρύθμιση σύντομης ημερομηνίας (Short Date) πρέπει να είναι μορφής [d/m/yyyy] // Ανάγνωση από σύστημα = " & Short_Date_Setting &
                                    vbNewLine & vbNewLine &
                                    "Ρυθμίστε σωστά τον Η/Υ και ανοίξτε ξανά την εφαρμογή.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            ' This message omits the values read, because the failure may have happened before or
            ' while reading them.
            XtraMessageBox.Show("Αδύνατη ανάγνωση ρυθμίσεων συστήματος." &
                                vbNewLine & "Η ρύθμιση περιοχής (Regional Settings) πρέπει να είναι [Greek / Ελληνικά]" &
                                vbNewLine & "Η ρύθμιση σύντομης ημερομηνίας (Short Date) πρέπει να είναι μορφής [d/m/yyyy]" &
                                vbNewLine & vbNewLine &
                                "Ρυθμίστε σωστά τον Η/Υ και ανοίξτε ξανά την εφαρμογή.",
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID stored in a per-user text file in the application folder, creating the ID
    ''' when the file is absent. As a side effect it sets MainForm.AppID, Reg_Path and
    ''' MyDocs_Directory from that ID.
    ''' </summary>
    Public Function Load_AppID() As String
        Dim ID_PC As String = ""
        ' The file name is prefixed with the Windows user name. Two users on one PC therefore get
        ' separate IDs, and separate registry and document folders.
        Dim ID_File_Path As String = My.Application.Info.DirectoryPath & "\" & SystemInformation.UserName & "_App_ID.txt" ' One txt file for every User
        Try
            If My.Computer.FileSystem.FileExists(ID_File_Path) Then
                ID_PC = My.Computer.FileSystem.ReadAllText(ID_File_Path)
            Else ' Generate new ID
                ' A new ID is ten characters drawn from upper-case letters and digits. It is
                ' written with append set to False, so any existing content is replaced.
                ID_PC = GetRandomStringFromRange("ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789", 10)
                My.Computer.FileSystem.WriteAllText(ID_File_Path, ID_PC, False)
            End If
            ' An empty file yields "". In that case the MainForm paths keep their previous values
            ' and the caller gets "".
            If ID_PC <> "" Then
                ' Reposition Reg_Path
                MainForm.AppID = ID_PC
                ' Every registry read and write in this module builds on Reg_Path. A new ID
                ' therefore points all of them at a fresh, empty subkey.
                MainForm.Reg_Path = MainForm.Reg_Path_Company & "\" & MainForm.App_Name & "\" & ID_PC
                MainForm.MyDocs_Directory = Application.StartupPath & "\My_Docs\" + ID_PC
            End If
            Return ID_PC
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_AppID)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ID_PC
        End Try
    End Function
    ''' <summary>
    ''' Deletes the current user's ID file, if present, and lets Load_AppID create and store a new
    ''' ID. Both branches end in the same Load_AppID call, which also repoints Reg_Path.
    ''' </summary>
    Public Function Regenerate_AppID() As String
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & SystemInformation.UserName & "_App_ID.txt") Then
                ' Deletion is permanent, so nothing goes to the recycle bin. Any serial data saved
                ' under the old ID's registry path is no longer found after this call.
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\" & SystemInformation.UserName & "_App_ID.txt", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
                Return Load_AppID()
            Else
                Return Load_AppID()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Regenerate_AppID)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Builds the machine string used in the serial key: the ProcessorID of every processor, joined
    ''' with no separator, then " | " and the machine name.
    ''' </summary>
    Function Fr_Get_CPU_ID() As String
        Dim Header As String = ""
        Try
            Dim mc As System.Management.ManagementClass = New System.Management.ManagementClass("Win32_Processor")
            Dim moc As System.Management.ManagementObjectCollection = mc.GetInstances()
            ' On a machine with two processor entries whose IDs are "AAA" and "BBB", the result is
            ' "AAABBB | PCNAME".
            For Each mo As System.Management.ManagementObject In moc
                Header += mo("ProcessorID").ToString()
            Next
            moc.Dispose()
            mc.Dispose()
            Return Header & " | " & System.Environment.MachineName
        Catch ex As Exception
            ' Any WMI failure returns "". The serial check then compares against a key built with
            ' an empty machine part.
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Expects four values in the order EndDate, Serial_Number, Installation_Text, Key. Any error,
    ''' including a shorter array, is swallowed, so the caller gets no sign that nothing was saved.
    ''' </summary>
    Public Sub Fr_Save_To_Registry_SN_Values(ByVal Data_To_Save() As String)
        Try
            ' Data_To_Save = {EndDate, Serial_Number, Installation_Text, Key}
            Dim Path As String = MainForm.Reg_Path & "\Serial Number"
            ' CurrentUser.CreateSubKey takes a path relative to the hive, so the hive prefix is
            ' stripped here. Registry.SetValue below needs the full name, so Reg_Path is expected
            ' to start with "HKEY_CURRENT_USER\".
            My.Computer.Registry.CurrentUser.CreateSubKey(Path.Replace("HKEY_CURRENT_USER\", ""))
            My.Computer.Registry.SetValue(Path, "End Date", Data_To_Save(0))
            My.Computer.Registry.SetValue(Path, "Serial Number", Data_To_Save(1))
            My.Computer.Registry.SetValue(Path, "Installation Text", Data_To_Save(2))
            My.Computer.Registry.SetValue(Path, "Key", Data_To_Save(3))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored serial values with a status flag in front. Each value is therefore
    ''' shifted one index later than in the array given to Fr_Save_To_Registry_SN_Values.
    ''' </summary>
    Public Function Fn_Load_Registry_SN_Values() As String()
        Dim Return_Data() As String
        Try
            ' Returned_Data() = {True/False, EndDate, Serial_Number, Installation_Text, Key}
            Dim Path As String = MainForm.Reg_Path & "\Serial Number"
            ' A missing key yields {"False"} (GetValue may give the default "" for it rather than
            ' Nothing, so the key itself is looked up), and callers must check item 0 before
            ' reading others.
            If My.Computer.Registry.CurrentUser.OpenSubKey(Path.Replace("HKEY_CURRENT_USER\", "")) Is Nothing Then Return {"False"}
            ' A value that is missing under an existing key comes back as the "" default rather
            ' than failing.
            Dim Enddate As String = My.Computer.Registry.GetValue(Path, "End Date", "").ToString
            Dim Serial_Number As String = My.Computer.Registry.GetValue(Path, "Serial Number", "").ToString
            Dim Installation_Text As String = My.Computer.Registry.GetValue(Path, "Installation Text", "").ToString
            Dim Key As String = My.Computer.Registry.GetValue(Path, "Key", "").ToString
            Return_Data = {"True", Enddate, Serial_Number, Installation_Text, Key}
            Return Return_Data
        Catch ex As Exception
            ' Any other read error also gives the single-item {"False"} array.
            Return_Data = {"False"}
        End Try
        Return Return_Data
    End Function

    ''' <summary>
    ''' Returns {status, Serial_Number, end date as a short date string, AppID}. Every failure
    ''' branch still returns four items, with AppID last, so callers can show the ID needed for
    ''' reactivation.
    ''' </summary>
    Function Fr_Check_Serial_Number() As String()
        ' Return Data
        Dim Data_To_Return() As String
        Try
            ' Load saved Settings: "True" + {EndDate, Serial_Number, Installation_Text, Key}
            Dim Loaded_Data() As String = Fn_Load_Registry_SN_Values()
            ' Item 0 is checked before any other index is read, because a missing key returns a
            ' one-item array.
            If Loaded_Data(0) = "True" Then ' Data Loaded or Not
                ' Get Data Values
                ' Load fixed Parameter for checking
                Dim Enddate As String = Loaded_Data(1).ToString
                Dim Serial_Number As String = Loaded_Data(2).ToString
                Dim Key As String = Loaded_Data(4).ToString
                ' The stored Installation Text is not used here. The live CPU and machine string
                ' is compared instead, so a key copied to another PC no longer matches.
                Dim Installation_Text As String = Fr_Get_CPU_ID()
                Dim Win_User As String = SystemInformation.UserName
                Dim Document_Path As String = My.Application.Info.DirectoryPath

                ' True Value of app ID
                Dim Key_De As String = Fr_Decrypt_me(Key, 2)
                Dim Key_Check As String = Enddate & Serial_Number & MainForm.AppID & Installation_Text & Win_User & "[[Path]]" & Document_Path

                ' Check Identical Path
                Dim TrueValueB As String = "[[Path]]"
                ' Everything after the "[[Path]]" marker is taken as the folder the key was issued
                ' for. Without the marker, IndexOf gives -1 and the tail from character 7 is
                ' compared instead. A shorter text makes Substring throw, which reaches the outer
                ' Catch.
                Dim StartIndexB As Integer = Key_De.IndexOf(TrueValueB)
                Dim EndIndexB As Integer = StartIndexB + TrueValueB.Length
                Dim KeyDe_Path As String = Key_De.Substring(EndIndexB, Key_De.Length - EndIndexB)
                ' A folder mismatch is treated as a copied installation. The program folder is on
                ' the same drive path for both tests here.
                If KeyDe_Path <> Document_Path Or KeyDe_Path <> My.Application.Info.DirectoryPath Then ' Προσθήκη της Path
                    XtraMessageBox.Show("Η ενεργοποίηση της εφαρμογής απέτυχε." & vbNewLine &
                                        "[Αντίγραφο Εφαρμογής] Το ID εφαρμογής έχει αλλάξει. Το αντίγραφο μπορεί να ενεργοποιηθεί εκ νέου.",
                                        "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Regenerate_AppID runs before the array is built, so the returned ID is the
                    ' new one. MainForm.Reg_Path also now points at a subkey with no serial data.
                    Data_To_Return = {"False", "", "", Regenerate_AppID()}
                ElseIf Key_De <> Key_Check Then ' handle value change
                    ' Any other difference, such as a changed serial, date, user or machine, fails
                    ' silently with no message.
                    Data_To_Return = {"False", "", "", MainForm.AppID}
                Else ' Check Serial_Number Date
                    ' The first ten characters are taken as the end date, so the date must be
                    ' written in a ten-character form such as "31/12/2030".
                    Dim End_Date As String = Key_De.Substring(0, 10)
                    If IsDate(End_Date) = False Then
                        XtraMessageBox.Show("Η ενεργοποίηση της εφαρμογής απέτυχε.",
                                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Data_To_Return = {"False", "", "", MainForm.AppID}
                    Else
                        ' Convert.ToDateTime uses the current culture. That is why
                        ' Fn_Check_Regional insists on an el-GR day-first format; without it,
                        ' "05/06/2030" could be read as 6 May instead of 5 June.
                        Dim End_Date_Dt As Date = Convert.ToDateTime(End_Date)
                        ' The end date itself still counts as valid, because only dates before
                        ' today fail.
                        If End_Date_Dt < Date.Today Then
                            XtraMessageBox.Show("Το Serial Number έχει λήξει. Ανανεώστε την συνδρομή σας.",
                                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Data_To_Return = {"False", "", "", MainForm.AppID}
                        Else ' All good
                            ' The end date is returned in the current short date format, not the
                            ' raw ten characters stored in the key.
                            Data_To_Return = {"True", Serial_Number, End_Date_Dt.ToShortDateString, MainForm.AppID}
                        End If
                    End If
                End If
            Else ' No Registry Data Key
                ' No serial key under the current Reg_Path means the application is simply not
                ' activated. No message is shown.
                Data_To_Return = {"False", "", "", MainForm.AppID}
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Check_Serial_Number)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Data_To_Return = {"False", "", "", MainForm.AppID}
        End Try
        Return Data_To_Return
    End Function

    ''' <summary>
    ''' Expects seven values: Host, Port, User, Password, DataBase_Peg, DataBase_Dem and the cloud
    ''' flag. Errors are swallowed.
    ''' </summary>
    Public Sub SQL_Server_Settings_Save(ByVal Data_To_Save As List(Of String))
        Try
            'Data_To_Save= {"Host", "Port", "User", "Password", "DataBase_Peg", "DataBase_Dem", "Cloud"}
            Dim Path As String = MainForm.Reg_Path & "\SQL Server"
            My.Computer.Registry.CurrentUser.CreateSubKey(Path.Replace("HKEY_CURRENT_USER\", ""))
            ' Host, Port, Password and both database names are encrypted with their own argument
            ' (0, 1, 3, 4, 5). SQL_Server_Settings_Load decrypts each one with the same number.
            My.Computer.Registry.SetValue(Path, "Host", Fr_Encrypt_Me(Data_To_Save(0), 0))
            My.Computer.Registry.SetValue(Path, "Port", Fr_Encrypt_Me(Data_To_Save(1), 1))
            ' User and the cloud flag are stored as plain text.
            My.Computer.Registry.SetValue(Path, "User", Data_To_Save(2))
            My.Computer.Registry.SetValue(Path, "Password", Fr_Encrypt_Me(Data_To_Save(3), 3))
            My.Computer.Registry.SetValue(Path, "DataBase_Peg", Fr_Encrypt_Me(Data_To_Save(4), 4))
            My.Computer.Registry.SetValue(Path, "DataBase_Dem", Fr_Encrypt_Me(Data_To_Save(5), 5))
            My.Computer.Registry.SetValue(Path, "DataBase_Peg_Is_Cloud", Data_To_Save(6))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the same seven-item layout that SQL_Server_Settings_Save writes, with "False" as the
    ''' default cloud flag.
    ''' </summary>
    Function SQL_Server_Settings_Load() As List(Of String)
        'Return Data_To_Save= {"Host", "Port", "User", "Password", "DataBase_Peg", "DataBase_Dem", "Cloud"}
        Dim Return_Data As New List(Of String) From {"", "", "", "", "", "", "False"}
        ' If this key does not exist, Registry.GetValue returns Nothing and ToString throws. The
        ' Catch then leaves the remaining defaults in place.
        Dim Path As String = MainForm.Reg_Path & "\SQL Server"
        Try
            Return_Data(0) = Fr_Decrypt_me(My.Computer.Registry.GetValue(Path, "Host", "").ToString, 0)
            Return_Data(1) = Fr_Decrypt_me(My.Computer.Registry.GetValue(Path, "Port", "").ToString, 1)
            Return_Data(2) = My.Computer.Registry.GetValue(Path, "User", "").ToString
            Return_Data(3) = Fr_Decrypt_me(My.Computer.Registry.GetValue(Path, "Password", "").ToString, 3)
            Return_Data(4) = Fr_Decrypt_me(My.Computer.Registry.GetValue(Path, "DataBase_Peg", "").ToString, 4)
            Return_Data(5) = Fr_Decrypt_me(My.Computer.Registry.GetValue(Path, "DataBase_Dem", "").ToString, 5)
            Return_Data(6) = My.Computer.Registry.GetValue(Path, "DataBase_Peg_Is_Cloud", "").ToString
        Catch ex As Exception
        End Try
        Return Return_Data
    End Function
    ''' <summary>
    ''' Opens each database with the given settings and runs one query against each. It returns {DB1
    ''' connection string, DB2 connection string, "True" when both succeeded, "True" when table p07
    ''' is absent from DB1}.
    ''' </summary>
    Function Check_SQL_Server_Connection(ByVal DB_Settings As List(Of String)) As List(Of String)
        ' Connection strings are only filled in for databases that passed their test query, so an
        ' empty item marks a failed database.
        Dim Returned_Data As New List(Of String) From {"", "", "False", "False"}
        Dim Raw_MySqlDataAdapter As New MySqlDataAdapter
        Dim DB1_ERROR As String = "DB1: Connection OK"
        Dim DB2_ERROR As String = "DB2: Connection OK"
        Try
            ' The wait form is shown only if it is not already visible, so a caller's own splash
            ' is reused. DoEvents lets it repaint before the blocking connection attempts.
            If MainForm.SplashScreenManager1.IsSplashFormVisible = False Then MainForm.SplashScreenManager1.ShowWaitForm() 'splash screen
            MainForm.SplashScreenManager1.SetWaitFormDescription("Σύνδεση με MySQL Server...")
            Application.DoEvents()

            ' Test DB1
            Try
                ' DB1 uses index 4 (DataBase_Peg) of the SQL_Server_Settings_Load layout, and DB2
                ' below uses index 5. Host, port, user and password are shared by both.
                Dim MY_DB1_ConnStr = "User Id=" & DB_Settings(2).ToString & " ;Password=" & DB_Settings(3).ToString & "; Host=" & DB_Settings(0).ToString & "; Port=" & DB_Settings(1).ToString & "; Database=" & DB_Settings(4).ToString & "; Persist Security Info=True; Character Set=utf8;"
                Using MY_DB1 As New MySqlConnection(MY_DB1_ConnStr)
                    MY_DB1.Open()
                    ' The connection string is stored only after this query succeeds. An open
                    ' connection without table a00 still counts as a failure.
                    Raw_MySqlDataAdapter.SelectCommand = New MySqlCommand("SELECT nr01 FROM a00 LIMIT 1", MY_DB1)
                    Raw_MySqlDataAdapter.SelectCommand.ExecuteScalar()
                    Returned_Data(0) = MY_DB1_ConnStr.ToString
                    ' Check 'p07' Table
                    Raw_MySqlDataAdapter.SelectCommand = New MySqlCommand("SHOW TABLES LIKE 'p07'", MY_DB1)
                    Dim Result As Object = Raw_MySqlDataAdapter.SelectCommand.ExecuteScalar()
                    ' SHOW TABLES returns no row when p07 is missing. ExecuteScalar then gives
                    ' Nothing, and the flag becomes "True".
                    Returned_Data(3) = If(Result Is Nothing, "True", "False")
                End Using
            Catch ex As Exception
                DB1_ERROR = ex.Message
            End Try

            ' Test DB2
            Try
                Dim MY_DB2_ConnStr = "User Id=" & DB_Settings(2).ToString & " ;Password=" & DB_Settings(3).ToString & "; Host=" & DB_Settings(0).ToString & "; Port=" & DB_Settings(1).ToString & "; Database=" & DB_Settings(5).ToString & "; Persist Security Info=True; Character Set=utf8;"
                Using MY_DB2 As New MySqlConnection(MY_DB2_ConnStr)

                    Dim Test_CMD_Str As String = ""
                    ' The DB2 test query depends on which application is running, because each
                    ' expects a different table to exist.
                    Select Case MainForm.App_Name
                        Case "ERP Manager", "B2B Connector"
                            Test_CMD_Str = "SELECT cur_ver FROM a0_ver WHERE nr01 = 1"
                        Case "Serial Number Generator"
                            Test_CMD_Str = "SELECT nr01 FROM m0_apografh LIMIT 1"
                    End Select

                    MY_DB2.Open()
                    Raw_MySqlDataAdapter.SelectCommand = New MySqlCommand(Test_CMD_Str, MY_DB2)
                    Raw_MySqlDataAdapter.SelectCommand.ExecuteScalar()
                    Returned_Data(1) = MY_DB2_ConnStr.ToString
                End Using
            Catch ex As Exception
                DB2_ERROR = ex.Message
            End Try

            ' Success is detected by each error text still holding its initial OK text. Any caught
            ' exception replaces it with the exception message.
            Returned_Data(2) = If(DB1_ERROR = "DB1: Connection OK" And DB2_ERROR = "DB2: Connection OK", "True", "False")

            ' The wait form is closed before the error dialog so the message is not hidden behind
            ' it. The check after End Try covers the path through the outer Catch.
            If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
            If CBool(Returned_Data(2)) = False Then
                XtraMessageBox.Show("Σφάλμα σύνδεσης με την Βάση Δεδομένων" & vbNewLine &
                                    "DB1: " & DB_Settings(4).ToString & vbNewLine &
                                    "DB2: " & DB_Settings(5).ToString & vbNewLine & vbNewLine &
                                    "Ελέγξτε την σύνδεση με τον SQL Server. " & vbNewLine &
                                    "Error Message: " & DB1_ERROR & " // " & DB2_ERROR, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Αδύνατη επικοινωνία." & vbNewLine & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
        Return Returned_Data
    End Function
    ''' <summary>
    ''' Writes a single settings row keyed nr01 = '1'. It runs an UPDATE when that row exists and an
    ''' INSERT when it does not.
    ''' </summary>
    Public Sub Update_Server_Settings_Save(ByVal Data_To_Save As List(Of String))
        ' Existence is judged by the query returning the text "1"; any other result leads to the
        ' INSERT branch.
        Dim DB_Result As String = RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_settings_updateserver WHERE nr01 = '1'")
        If DB_Result = "1" Then
            ' Host and Password are encrypted with arguments 10 and 18, matching
            ' Update_Server_Settings_Load. Every value is escaped after encryption, because the
            ' result is placed inside quoted SQL literals. The audit text from
            ' GET_REM_For_ERP_Update is spliced in before WHERE.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_updateserver SET 
Host               = '" & EscapeSTR(Fr_Encrypt_Me(Data_To_Save(0), 10)) & "', 
Path_ERP_Manager   = '" & EscapeSTR(Data_To_Save(1)) & "', 
Path_B2B_Connector = '" & EscapeSTR(Data_To_Save(2)) & "', 
User               = '" & EscapeSTR(Data_To_Save(3)) & "', 
Password           = '" & EscapeSTR(Fr_Encrypt_Me(Data_To_Save(4), 18)) & "', 
Auto_Update        = '" & EscapeSTR(Data_To_Save(5)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '1'")
        Else
            ' The column list ends with six audit columns, which GET_REM_For_ERP_Insert must fill
            ' in this same order.
            DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_updateserver (
                        nr01, Host, Path_ERP_Manager, Path_B2B_Connector, User, Password, Auto_Update,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'1', 
'" & EscapeSTR(Fr_Encrypt_Me(Data_To_Save(0), 10)) & "', 
'" & EscapeSTR(Data_To_Save(1)) & "', 
'" & EscapeSTR(Data_To_Save(2)) & "', 
'" & EscapeSTR(Data_To_Save(3)) & "', 
'" & EscapeSTR(Fr_Encrypt_Me(Data_To_Save(4), 18)) & "', 
'" & EscapeSTR(Data_To_Save(5)) & "', 
" & GET_REM_For_ERP_Insert() & ");")
        End If
    End Sub
    ''' <summary>
    ''' Returns Host, the two paths, User, Password and Auto_Update. The defaults, ending in
    ''' "False", are kept unless exactly one row exists.
    ''' </summary>
    Public Function Update_Server_Settings_Load() As List(Of String)
        Dim Return_Data As New List(Of String) From {"", "", "", "", "", "False"}
        Dim My_query As String = "SELECT Host, Path_ERP_Manager, Path_B2B_Connector, User, Password, Auto_Update FROM [DEM_DB].m0_settings_updateserver WHERE nr01 = '1'"
        Dim My_DataSet As New DataSet
        My_DataSet.Tables.Add(RETURN_TABLE(My_query, "Settings_UpdateServer"))
        If My_DataSet.Tables("Settings_UpdateServer").Rows.Count = 1 Then
            Return_Data(0) = Fr_Decrypt_me(My_DataSet.Tables("Settings_UpdateServer").Rows(0).Item(0).ToString, 10)
            Return_Data(1) = My_DataSet.Tables("Settings_UpdateServer").Rows(0).Item(1).ToString
            Return_Data(2) = My_DataSet.Tables("Settings_UpdateServer").Rows(0).Item(2).ToString
            Return_Data(3) = My_DataSet.Tables("Settings_UpdateServer").Rows(0).Item(3).ToString
            ' Password is decrypted with 18, and Host above with 10, mirroring
            ' Update_Server_Settings_Save.
            Return_Data(4) = Fr_Decrypt_me(My_DataSet.Tables("Settings_UpdateServer").Rows(0).Item(4).ToString, 18)
            Return_Data(5) = My_DataSet.Tables("Settings_UpdateServer").Rows(0).Item(5).ToString
        End If
        Return Return_Data
    End Function
    ''' <summary>
    ''' Returns the eight mail fields for row ID. Only "enabled" is plain; the rest are decrypted.
    ''' </summary>
    Public Function Mail_Server_Settings_Load(ByVal ID As Integer) As List(Of String)
        ' "enabled", "sender_address", "sender_name", "username", "password", "smtp_server_address", "smtp_server_port", "smtp_server_type"
        Dim Return_Data As New List(Of String) From {"False", "", "", "", "", "", "", ""}
        Dim My_query As String = "SELECT enabled, sender_address, sender_name, username, password, smtp_server_address, smtp_server_port, smtp_server_type FROM [DEM_DB].m0_settings_mailserver WHERE nr01 = '" & ID.ToString & "'"
        Dim My_DataSet As New DataSet
        My_DataSet.Tables.Add(RETURN_TABLE(My_query, "Settings_MailServer"))
        If My_DataSet.Tables("Settings_MailServer").Rows.Count = 1 Then
            Return_Data(0) = My_DataSet.Tables("Settings_MailServer").Rows(0).Item(0).ToString
            ' Column i is decrypted with argument i. For example, sender_address is column 1 and
            ' password is column 4, matching the numbers Mail_Server_Settings_Save passes to
            ' Fr_Encrypt_Me.
            For i As Integer = 1 To My_DataSet.Tables("Settings_MailServer").Rows(0).ItemArray.Count - 1
                Return_Data(i) = Fr_Decrypt_me(My_DataSet.Tables("Settings_MailServer").Rows(0).Item(i).ToString, i)
            Next
        End If
        Return Return_Data
    End Function
    ''' <summary>
    ''' Only updates an existing row, so the row for this ID must already exist or no settings are
    ''' saved. Enabled is stored unencrypted, and the other fields use arguments 1 to 7 in column
    ''' order.
    ''' </summary>
    Public Sub Mail_Server_Settings_Save(ByVal ID As Integer, ByVal Enabled As String, ByVal Sender_Address As String, ByVal Sender_Name As String, ByVal Username As String, ByVal Password As String, ByVal SMTP_Server_Address As String, ByVal SMTP_Server_Port As String, ByVal SMTP_Server_Type As String)
        DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_mailserver SET 
Enabled                = '" & EscapeSTR(Enabled) & "', 
sender_address         = '" & EscapeSTR(Fr_Encrypt_Me(Sender_Address, 1)) & "', 
sender_name            = '" & EscapeSTR(Fr_Encrypt_Me(Sender_Name, 2)) & "', 
username               = '" & EscapeSTR(Fr_Encrypt_Me(Username, 3)) & "', 
password               = '" & EscapeSTR(Fr_Encrypt_Me(Password, 4)) & "', 
smtp_server_address    = '" & EscapeSTR(Fr_Encrypt_Me(SMTP_Server_Address, 5)) & "', 
smtp_server_port       = '" & EscapeSTR(Fr_Encrypt_Me(SMTP_Server_Port, 6)) & "', 
smtp_server_type       = '" & EscapeSTR(Fr_Encrypt_Me(SMTP_Server_Type, 7)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & ID.ToString & "'")
    End Sub
    ''' <summary>
    ''' Reads the single SMS settings row nr01 = '1'. The four defaults, ending in "False" for
    ''' enabled, are kept unless exactly one row exists.
    ''' </summary>
    Public Function SMS_Server_Settings_Load() As List(Of String)
        ' Enabled, Server_Address, Username, Authorization Key
        Dim Return_Data As New List(Of String) From {"False", "", "", ""}
        Dim My_query As String = "SELECT enabled, server_address, username, authorization_key FROM [DEM_DB].m0_settings_smsserver WHERE nr01 = '1'"
        Dim My_DataSet As New DataSet
        My_DataSet.Tables.Add(RETURN_TABLE(My_query, "Settings_SmSServer"))
        If My_DataSet.Tables("Settings_SmSServer").Rows.Count = 1 Then
            Return_Data(0) = My_DataSet.Tables("Settings_SmSServer").Rows(0).Item(0).ToString
            Return_Data(1) = My_DataSet.Tables("Settings_SmSServer").Rows(0).Item(1).ToString
            Return_Data(2) = My_DataSet.Tables("Settings_SmSServer").Rows(0).Item(2).ToString
            ' Only the authorization key is decrypted, with argument 14. Whatever writes this
            ' column must encrypt it with the same number.
            Return_Data(3) = Fr_Decrypt_me(My_DataSet.Tables("Settings_SmSServer").Rows(0).Item(3).ToString, 14)
        End If
        Return Return_Data
    End Function
    ''' <summary>
    ''' Copies the six delivery-field columns of row nr01 = '1' as plain text. The loop bound is the
    ''' row's column count, which equals the six list slots.
    ''' </summary>
    Public Function Apostoles_Euresh_Stoixeiwn_ERP() As List(Of String)
        Dim Return_Data As New List(Of String) From {"", "", "", "", "", ""}
        ' [pel_email], [pel_sms], [prom_email], [prom_sms], [cc_email], [cc_sms]
        Dim My_query As String = "SELECT pel_email, pel_sms, prom_email, prom_sms, cc_email, cc_sms FROM [DEM_DB].m0_settings_pedia_apostolwn WHERE nr01 = '1'"
        Dim My_DataSet As New DataSet
        My_DataSet.Tables.Add(RETURN_TABLE(My_query, "Settings_Pedia_ERP"))
        If My_DataSet.Tables("Settings_Pedia_ERP").Rows.Count = 1 Then
            For R_Count As Integer = 0 To My_DataSet.Tables("Settings_Pedia_ERP").Rows(0).ItemArray.Count - 1
                Return_Data(R_Count) = My_DataSet.Tables("Settings_Pedia_ERP").Rows(0).Item(R_Count).ToString
            Next
        End If
        Return Return_Data
    End Function
    ''' <summary>
    ''' Reads the email subject and SMS text from row nr01 = '2'. An empty result leaves both values
    ''' as "".
    ''' </summary>
    Public Function Apostoles_Euresh_stoixweiwn_email_sms() As List(Of String)
        Dim Return_Data As New List(Of String) From {"", ""}
        Dim My_query As String = "SELECT Email_Thema, SMS_Message FROM [DEM_DB].m0_settings_apostoles_email_sms WHERE nr01 = '2'"
        Dim My_DataSet As New DataSet
        My_DataSet.Tables.Add(RETURN_TABLE(My_query, "Settings_Pedia_Apostolwn"))
        If My_DataSet.Tables("Settings_Pedia_Apostolwn").Rows.Count = 1 Then
            For R_Count As Integer = 0 To My_DataSet.Tables("Settings_Pedia_Apostolwn").Rows(0).ItemArray.Count - 1
                Return_Data(R_Count) = My_DataSet.Tables("Settings_Pedia_Apostolwn").Rows(0).Item(R_Count).ToString
            Next
        End If
        Return Return_Data
    End Function
    ''' <summary>
    ''' Reads nine customer-statement mail and SMS options from the registry, as plain text.
    ''' </summary>
    Public Function Apostoles_Oikonomikh_Kartela_Pelath() As List(Of String)
        Dim Return_Data As New List(Of String) From {"False", "", "", "", "", "False", "", "", ""}
        Dim Path As String = MainForm.Reg_Path & "\Apostoles\Oikonomikh Kartela Pelath"
        Try
            ' The GetValue defaults match the list defaults. A missing value and a missing key,
            ' which throws at the first read, give the same result.
            Return_Data(0) = My.Computer.Registry.GetValue(Path, "Mail Enabled", "False").ToString
            Return_Data(1) = My.Computer.Registry.GetValue(Path, "Mail Subject", "").ToString
            Return_Data(2) = My.Computer.Registry.GetValue(Path, "Mail Message Attachment", "").ToString
            Return_Data(3) = My.Computer.Registry.GetValue(Path, "Mail Attachment Report Analytiko", "").ToString
            Return_Data(4) = My.Computer.Registry.GetValue(Path, "Mail Attachment Report Synoptiko", "").ToString
            Return_Data(5) = My.Computer.Registry.GetValue(Path, "SMS Enabled", "False").ToString
            Return_Data(6) = My.Computer.Registry.GetValue(Path, "SMS Message Text", "").ToString
            Return_Data(7) = My.Computer.Registry.GetValue(Path, "Mail Message Attachment Ypervash", "").ToString
            Return_Data(8) = My.Computer.Registry.GetValue(Path, "SMS Message Text Ypervash", "").ToString
        Catch ex As Exception
        End Try
        Return Return_Data
    End Function
    ''' <summary>
    ''' Returns the WordPress and WooCommerce connection values, all read as plain text from the
    ''' registry. A missing key leaves all eight as "".
    ''' </summary>
    Public Function Settings_WordPress_Load() As List(Of String)
        Dim Return_Data As New List(Of String) From {"", "", "", "", "", "", "", ""}
        Dim Path As String = MainForm.Reg_Path & "\Settings WordPress"
        Try
            Return_Data(0) = My.Computer.Registry.GetValue(Path, "WP Domain", "").ToString
            Return_Data(1) = My.Computer.Registry.GetValue(Path, "WP Eshop", "").ToString
            Return_Data(2) = My.Computer.Registry.GetValue(Path, "WP User", "").ToString
            Return_Data(3) = My.Computer.Registry.GetValue(Path, "WP Password", "").ToString
            Return_Data(4) = My.Computer.Registry.GetValue(Path, "WC Domain", "").ToString
            Return_Data(5) = My.Computer.Registry.GetValue(Path, "WC Eshop", "").ToString
            Return_Data(6) = My.Computer.Registry.GetValue(Path, "WC Key", "").ToString
            Return_Data(7) = My.Computer.Registry.GetValue(Path, "WC Secret", "").ToString
        Catch ex As Exception
        End Try
        Return Return_Data
    End Function
    ''' <summary>
    ''' Returns 48 bridge options, indices 0 to 47, from one registry key. The list order fixes each
    ''' option's index for callers.
    ''' </summary>
    Public Function Settings_ERP_Connector_Bridge_Load() As List(Of String)
        Dim Return_Data As New List(Of String) From {
                                                        "False", "", "False", "", "False", "800",
                                                        "False", "", "False",
                                                        "False", "", "False",
                                                        "False", "", "False",
                                                        "False", "", "False",
                                                        "False", "False",
                                                        "False", "False",
                                                        "False", "False",
                                                        "False", "", "", "0", "False",
                                                        "False",
                                                        "180000", "300000", "False", "False",
                                                        "", "", "", "False", "True", "False", "False",
                                                        "", "", "", "False", "True", "False", "True"
                                                    }
        ' The GetValue defaults below repeat the list defaults, so a missing key, which throws at
        ' the first read, leaves the same values as missing individual entries.
        Dim Path As String = MainForm.Reg_Path & "\Settings ERP Connector Bridge"
        Try
            Return_Data(0) = My.Computer.Registry.GetValue(Path, "Eidh Bridge Enabled", "False").ToString
            Return_Data(1) = My.Computer.Registry.GetValue(Path, "Eidh Bridge Enabled Field", "").ToString
            Return_Data(2) = My.Computer.Registry.GetValue(Path, "Eidh Auto Sync WC", "False").ToString
            Return_Data(3) = My.Computer.Registry.GetValue(Path, "Eidh Timokatalogos Field", "").ToString
            Return_Data(4) = My.Computer.Registry.GetValue(Path, "Eidh Timokatalogos Include FPA", "False").ToString
            Return_Data(5) = My.Computer.Registry.GetValue(Path, "Eidh Eikones Max Size", "800").ToString

            Return_Data(6) = My.Computer.Registry.GetValue(Path, "Omades Bridge Enabled", "False").ToString
            Return_Data(7) = My.Computer.Registry.GetValue(Path, "Omades Bridge Enabled Field", "").ToString
            Return_Data(8) = My.Computer.Registry.GetValue(Path, "Omades Auto Sync WC", "False").ToString

            Return_Data(9) = My.Computer.Registry.GetValue(Path, "YpoOmades Bridge Enabled", "False").ToString
            Return_Data(10) = My.Computer.Registry.GetValue(Path, "YpoOmades Bridge Enabled Field", "").ToString
            Return_Data(11) = My.Computer.Registry.GetValue(Path, "YpoOmades Auto Sync WC", "False").ToString

            Return_Data(12) = My.Computer.Registry.GetValue(Path, "Oikogeneies Bridge Enabled", "False").ToString
            Return_Data(13) = My.Computer.Registry.GetValue(Path, "Oikogeneies Bridge Enabled Field", "").ToString
            Return_Data(14) = My.Computer.Registry.GetValue(Path, "Oikogeneies Auto Sync WC", "False").ToString

            Return_Data(15) = My.Computer.Registry.GetValue(Path, "YpoOikogeneies Bridge Enabled", "False").ToString
            Return_Data(16) = My.Computer.Registry.GetValue(Path, "YpoOikogeneies Bridge Enabled Field", "").ToString
            Return_Data(17) = My.Computer.Registry.GetValue(Path, "YpoOikogeneies Auto Sync WC", "False").ToString

            Return_Data(18) = My.Computer.Registry.GetValue(Path, "Kataskeyastes Bridge Enabled", "False").ToString
            Return_Data(19) = My.Computer.Registry.GetValue(Path, "Kataskeyastes Auto Sync WC", "False").ToString

            Return_Data(20) = My.Computer.Registry.GetValue(Path, "Color-Size Bridge Enabled", "False").ToString
            Return_Data(21) = My.Computer.Registry.GetValue(Path, "Color-Size Auto Sync WC", "False").ToString

            Return_Data(22) = My.Computer.Registry.GetValue(Path, "Texnika Xar Bridge Enabled", "False").ToString
            Return_Data(23) = My.Computer.Registry.GetValue(Path, "Texnika Xar Auto Sync WC", "False").ToString

            Return_Data(24) = My.Computer.Registry.GetValue(Path, "Pelates Bridge Enabled", "False").ToString
            Return_Data(25) = My.Computer.Registry.GetValue(Path, "Pelates Bridge Enabled Field", "").ToString
            Return_Data(26) = My.Computer.Registry.GetValue(Path, "Pelates Bridge Woo ID Field", "").ToString
            Return_Data(27) = My.Computer.Registry.GetValue(Path, "Pelaths Lianikhs NR01", "0").ToString
            Return_Data(28) = My.Computer.Registry.GetValue(Path, "Pelates Auto Add To ERP", "False").ToString

            Return_Data(30) = My.Computer.Registry.GetValue(Path, "Routines ERP-CON Time", "180000").ToString
            Return_Data(31) = My.Computer.Registry.GetValue(Path, "Routines CON-WOO Time", "300000").ToString
            Return_Data(32) = My.Computer.Registry.GetValue(Path, "Routines ERP-CON Enabled", "False").ToString
            Return_Data(33) = My.Computer.Registry.GetValue(Path, "Routines CON-WOO Enabled", "False").ToString

            ' Pelates Default Values:
            Return_Data(34) = My.Computer.Registry.GetValue(Path, "Pelaths With AFM Timokatalogos", "").ToString
            Return_Data(35) = My.Computer.Registry.GetValue(Path, "Pelaths With AFM Tr_Eisprakshs", "").ToString
            Return_Data(36) = My.Computer.Registry.GetValue(Path, "Pelaths With AFM Kathestws_FPA", "").ToString
            Return_Data(37) = My.Computer.Registry.GetValue(Path, "Pelaths With AFM fs", "False").ToString
            Return_Data(38) = My.Computer.Registry.GetValue(Path, "Pelaths With AFM Sygentrwtikh", "True").ToString
            Return_Data(39) = My.Computer.Registry.GetValue(Path, "Pelaths With AFM Ypoxreos", "False").ToString
            Return_Data(40) = My.Computer.Registry.GetValue(Path, "Pelaths With AFM Elegxos_AFM", "False").ToString

            Return_Data(41) = My.Computer.Registry.GetValue(Path, "Pelaths No AFM Timokatalogos", "").ToString
            Return_Data(42) = My.Computer.Registry.GetValue(Path, "Pelaths No AFM Tr_Eisprakshs", "").ToString
            Return_Data(43) = My.Computer.Registry.GetValue(Path, "Pelaths No AFM Kathestws_FPA", "").ToString
            Return_Data(44) = My.Computer.Registry.GetValue(Path, "Pelaths No AFM fs", "False").ToString
            Return_Data(45) = My.Computer.Registry.GetValue(Path, "Pelaths No AFM Sygentrwtikh", "True").ToString
            Return_Data(46) = My.Computer.Registry.GetValue(Path, "Pelaths No AFM Ypoxreos", "False").ToString
            Return_Data(47) = My.Computer.Registry.GetValue(Path, "Pelaths No AFM Elegxos_AFM", "True").ToString
        Catch ex As Exception
        End Try
        ' The list always has 48 items, whether the registry reads succeeded or not.
        Return Return_Data
    End Function
End Module
