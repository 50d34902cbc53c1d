Imports DevExpress.XtraEditors
Imports System.Linq

''' <summary>
''' Each update step reports failure either as a non-empty message string or as an empty result.
''' Callers compare against "" rather than catching exceptions.
''' </summary>
Module Mod_Update_Functions

    ''' <summary>
    ''' Returns True only when a newer version folder exists, the user accepts the upgrade, and
    ''' every file downloads without error. Upd_Set is indexed as 0 = host, 1 = host path, 3 = user
    ''' and 4 = password, which matches the parameter order of Get_New_Ver; index 2 is not read
    ''' here.
    ''' </summary>
    Public Function Check_For_New_Version(Show_Messages As Boolean) As Boolean

        Dim Upd_Set = Update_Server_Settings_Load()

        Dim Cur_Assembly = Reflection.Assembly.GetEntryAssembly
        Dim Cur_Ver As String = Cur_Assembly.GetName.Version.ToString

        Dim New_Ver As String = Get_New_Ver(Upd_Set(0).ToString, Upd_Set(1).ToString, Upd_Set(3).ToString, Upd_Set(4).ToString)
        ' An empty result means the server had no folder whose name is made only of digits and
        ' dots.
        If New_Ver = "" Then
            If Show_Messages Then XtraMessageBox.Show("Δεν βρέθηκε νεότερη έκδοση.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Check_For_New_Version = False
            Exit Function
        End If

        If Compare_Versions(New_Ver, Cur_Ver) > 0 Then
            ' The main form is shown and restored before the question, so the prompt is not left
            ' behind a hidden or minimized window.
            With MainForm
                .Visible = True
                .WindowState = FormWindowState.Normal
                If XtraMessageBox.Show("Βρέθηκε νεότερη έκδοση..." & vbCrLf &
                                       "Εγκατεστημένη έκδοση : " & Cur_Ver & vbCrLf &
                                       "Νέα Έκδοση: " & New_Ver & vbCrLf & vbCrLf &
                                       "Θέλετε να γίνει αναβάθμιση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                    ' Files are fetched from the version's own folder, Upd_Set(1) & "\" & New_Ver,
                    ' while the installed version is passed along to name the backups.
                    Dim Update_Message As String = Download_New_Ver_Files(Cur_Ver, New_Ver, Upd_Set(0).ToString(), Upd_Set(1).ToString() & "\" & New_Ver, Upd_Set(3).ToString(), Upd_Set(4).ToString())
                    ' An empty message means every file was replaced. True tells the caller an
                    ' upgrade happened.
                    If Update_Message = "" Then
                        Check_For_New_Version = True
                        Exit Function
                    Else
                        XtraMessageBox.Show("Αποτυχία αναβάθμισης" & vbCrLf & vbCrLf & "Σφάλμα: " & Update_Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End With
        End If
        ' Reached when the server version is not newer, when the user answers No, or after the
        ' failure message has been shown.
        Check_For_New_Version = False
    End Function

    Public Function Get_New_Ver(Host As String, Host_Path As String, User As String, Pass As String) As String

        'Get Cur Version 
        Dim Cur_Assembly = Reflection.Assembly.GetEntryAssembly
        Dim Cur_Ver As String = Reflection.Assembly.GetEntryAssembly.GetName.Version.ToString
        'Get Versions List From Ftp Folders
        Dim folders_list As List(Of String) = FTP_Get_Folders_List(Host, Host_Path, User, Pass)
        'If List is Empty then Return empty string
        If folders_list.Count = 0 Then
            Get_New_Ver = ""
            Exit Function
        End If
        ' Eliminate all folders that not contain as names only numbers or .
        For i As Integer = folders_list.Count - 1 To 0 Step -1
            Dim folder_name As String = folders_list(i)
            ' Each dot-separated segment must be only ASCII digits. "1.2.3-beta" is dropped
            ' because "3-beta" fails the test.
            For Each c As String In folder_name.Split(New String() {"."}, StringSplitOptions.RemoveEmptyEntries)
                If Not c.All(Function(ch) ch >= "0"c AndAlso ch <= "9"c) Then
                    ' Exit For stops after one removal, so the same index is never removed twice.
                    folders_list.RemoveAt(i)
                    Exit For
                End If
            Next
        Next

        'If List is Empty then Return empty string
        If folders_list.Count = 0 Then
            Get_New_Ver = ""
            Exit Function
        End If
        ' Sort folders list (with version numbers)
        folders_list.Sort(AddressOf Compare_Versions)
        'Get Newest Version
        Get_New_Ver = folders_list(folders_list.Count - 1)

    End Function

    ''' <summary>
    ''' Compares segment by segment, with leading zeros trimmed and a missing segment treated as
    ''' empty. A shorter digit string is smaller; equal lengths are compared ordinally, which
    ''' matches numeric order for digits. The result is only -1, 0 or 1. Nothing is parsed to a
    ''' number, so long segments cannot overflow. For "1.2.10" against "1.2.9", the third segments
    ''' "10" and "9" differ in length, so the result is 1. "1.2" equals "1.2.0" because "0" trims to
    ''' "".
    ''' </summary>
    Public Function Compare_Versions(a As String, b As String) As Integer
        Dim pa() As String = a.Split("."c)
        Dim pb() As String = b.Split("."c)
        For i As Integer = 0 To Math.Max(pa.Length, pb.Length) - 1
            Dim x As String = If(i < pa.Length, pa(i).TrimStart("0"c), "")
            Dim y As String = If(i < pb.Length, pb(i).TrimStart("0"c), "")
            If x.Length <> y.Length Then Return x.Length.CompareTo(y.Length)
            Dim r As Integer = String.CompareOrdinal(x, y)
            If r <> 0 Then Return Math.Sign(r)
        Next
        Return 0
    End Function

    Function DB_Next_Ver(DB_Old_Ver As String) As String

        Try
            Dim Parts() As String = DB_Old_Ver.Split(".")
            Dim v1 As Integer = CInt(Parts(0))
            Dim v2 As Integer = CInt(Parts(1))
            Dim v3 As Integer = CInt(Parts(2))
            Dim v4 As Integer = CInt(Parts(3))

            If v4 + 1 < 10 Then
                Return v1.ToString & "." & v2.ToString & "." & v3.ToString & "." & (v4 + 1).ToString

            ElseIf v3 + 1 < 10 Then
                Return v1.ToString & "." & v2.ToString & "." & (v3 + 1).ToString & ".0"
            Else
                Return v1.ToString & "." & (v2 + 1).ToString & ".0.0"
            End If

        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns the full local path of the downloaded script, or "" after showing a message on any
    ''' failure. Change_Ver chooses the script name: the version after the current database version,
    ''' or the application's own version.
    ''' </summary>
    Function Get_SQL_Script_File_From_FTP(Show_Ok_Messages As Boolean, Change_Ver As Boolean) As String

        Try

            Dim Upd_Set = Update_Server_Settings_Load()

            Dim Answer As String = "Yes"
            ' The settings dialog is offered repeatedly until a host path is saved or the user
            ' answers No. The settings are reloaded after each dialog.
            Do While Upd_Set(1) = "" And Not Answer = "No"
                If XtraMessageBox.Show("Δεν έχετε ρυθμίσει την σύνδεση με τον Update Server." & vbCrLf &
                                           "Θέλετε να κάνετε τώρα την ρύθμιση σύνδεσης με τον Update Server ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Settings_Update_Server.ShowDialog()
                    Upd_Set = Update_Server_Settings_Load()
                Else
                    Answer = "No"
                End If
            Loop

            ' Still empty here means the user declined, so there is nothing to download from.
            If Upd_Set(1) = "" Then
                XtraMessageBox.Show("Δεν έχετε ρυθμίσει την σύνδεση με τον Update Server." & vbCrLf &
                        "Ρυθμίστε την σύνδεση με τον Update Server για να ενεργοποιηθεί η δυνατότητα αναζήτησης και λήψης των πιο πρόσφατων SQL Update Scripts.", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return ""
            End If

            ' The wait form is opened only if not already visible. DoEvents lets it paint before
            ' the blocking server calls, and every exit path below closes it.
            If Not MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.ShowWaitForm()
            MainForm.SplashScreenManager1.SetWaitFormDescription("Λήψη SQL Script File σε εξέλιξη...")
            Application.DoEvents()

            Dim Cur_Assembly = Reflection.Assembly.GetEntryAssembly
            Dim Cur_Ver As String
            If Change_Ver Then
                Cur_Ver = DB_Next_Ver(Get_DataBase_Version)
            Else
                Cur_Ver = Cur_Assembly.GetName.Version.ToString
            End If
            Dim db_script_filename As String = Cur_Ver & ".sql"
            ' Existence is checked with the stored user and password, but the download below goes
            ' over plain HTTP with neither.
            Dim Is_File_Exists As Boolean = If_FTP_File_Exists(Upd_Set(0).ToString, Upd_Set(3).ToString, Upd_Set(4).ToString, Upd_Set(1).ToString & "\DB Files", db_script_filename)
            If Not Is_File_Exists Then
                If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
                XtraMessageBox.Show("Δεν βρέθηκε αρχείο κατασκευής, διαμόρφωσης ή αναβάθμισης βάσης δεδομένων [v" & Cur_Ver & "]", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ""
            End If

            ' The script is saved to a "DB Files" folder beside the running executable.
            Dim Download_Folder_To As String = System.IO.Path.GetDirectoryName(Cur_Assembly.Location) & "\DB Files"
            Dim Download_Message As String = Download_File_To_Directory(Upd_Set(0).ToString, Upd_Set(1).ToString & "\DB Files", Download_Folder_To, db_script_filename)
            If Not Download_Message = "" Then
                If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
                XtraMessageBox.Show("Άδύνατη λήψη αρχείου. Βεβαιωθείτε ότι εκτελείτε την εφαρμογή ως διαχειριστής (Run As Administrator)." & vbCrLf & vbCrLf & "Σφάλμα: " & Download_Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return ""
            End If

            If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
            If Show_Ok_Messages Then XtraMessageBox.Show("Η λήψη αρχείου ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The result has the form "<exe folder>\DB Files\1.2.3.5.sql".
            Return (Download_Folder_To & "\" & db_script_filename).ToString

        Catch ex As Exception
            ' The wait form is closed here too, so an exception never leaves it open.
            If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns "" on success, or the permission or exception message. The folder-permission step
    ''' runs first and stops the download if it fails.
    ''' </summary>
    Public Function Download_File_To_Directory(Host As String, Server_Subpath As String, Local_Path_Save_To As String, Filename As String) As String

        Dim Set_Folder_Permissions_Msg As String = Set_Folder_Permissions()
        If Set_Folder_Permissions_Msg <> "" Then
            Download_File_To_Directory = Set_Folder_Permissions_Msg
            Exit Function
        End If

        Try
            ' Get the directory where the current assembly (EXE) is running from
            Dim Cur_Path As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location)
            ' Combine the base path with the filename to get the full file path
            Dim File_Path As String = System.IO.Path.Combine(Local_Path_Save_To, Filename)
            ' Any earlier copy is deleted first, so the download always writes a fresh file.
            If Check_File_Exists(File_Path) Then My.Computer.FileSystem.DeleteFile(File_Path)
            If Not IO.Directory.Exists(File_Path) Then
                My.Computer.FileSystem.CreateDirectory(Local_Path_Save_To)
            End If
            Dim ServerFilePath = "http://" & Host & "/" & Server_Subpath.Replace("\", "/") & "/" & Filename
            My.Computer.Network.DownloadFile(ServerFilePath, File_Path)

            Download_File_To_Directory = ""
        Catch ex As Exception
            Download_File_To_Directory = ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Grants Modify on the executable's folder to the current user name, inherited by subfolders
    ''' and files. Any exception becomes a fixed message that callers treat as failure.
    ''' </summary>
    Public Function Set_Folder_Permissions() As String
        Try
            ' Mono on Unix has no Windows ACLs (the user name maps to no SID): the folder's own permissions apply.
            If Environment.OSVersion.Platform = PlatformID.Unix Then Return ""
            Dim folderPath As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location)
            Dim userName As String = Environment.UserName
            ' Give modify permissions to the current user on the folder 
            Dim folderInfo As New IO.DirectoryInfo(folderPath)
            Dim directorySecurity As New Security.AccessControl.DirectorySecurity()
            ' ContainerInherit with ObjectInherit carries the rule down to every subfolder and
            ' file, which covers the "DB Files" and "OLD Files" folders written later.
            directorySecurity.AddAccessRule(New Security.AccessControl.FileSystemAccessRule(userName,
                                                                                        Security.AccessControl.FileSystemRights.Modify,
                                                                                        Security.AccessControl.InheritanceFlags.ContainerInherit Or Security.AccessControl.InheritanceFlags.ObjectInherit,
                                                                                        Security.AccessControl.PropagationFlags.None,
                                                                                            Security.AccessControl.AccessControlType.Allow))
            folderInfo.SetAccessControl(directorySecurity)
            Return ""
        Catch ex As Exception
            Return "Cannot Set Folder Permissions (Εκτελέσετε την εφαρμογή ως διαχειριστής και κάντε τουλάχιστον ένα Update για να διορθωθούν τα δικαιώματα του φακέλου.)"
        End Try
    End Function

    ''' <summary>
    ''' For the root and each server subfolder, every listed file that already exists locally is
    ''' moved into a mirrored "OLD Files" tree with a version suffix. The new file is then
    ''' downloaded into its place. Returns "" or the first exception message.
    ''' </summary>
    Function Download_New_Ver_Files(Cur_Ver As String, New_Ver As String, Host As String, Host_Path As String, user As String, pass As String) As String

        'Check Folder Permissions And Set Modify Rights To User
        Dim Set_Folder_Permissions_Msg As String = Set_Folder_Permissions()
        If Set_Folder_Permissions_Msg <> "" Then
            Download_New_Ver_Files = Set_Folder_Permissions_Msg
            Exit Function
        End If

        Try
            ' Get the directory where the current assembly (EXE) is running from
            Dim Cur_Path As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location)
            ' Combine the base path with the filename to get the full file path
            Dim Old_Files_Path As String = Cur_Path & "\OLD Files\"

            Dim folders_list As List(Of String) = FTP_Get_Folders_List(Host, Host_Path, user, pass)
            ' An empty folder name stands for the version folder's root. Sorting places "" before
            ' any non-empty name, so root files come first.
            folders_list.Add("") ' Add Root Files also to download
            folders_list.Sort() ' Be sure that Root Files are Downloaded First

            For Each folder In folders_list
                ' For subfolder "sub", backups go to "<exe folder>\OLD Files\sub\"; for the root,
                ' to "<exe folder>\OLD Files\".
                Dim Local_Path As String = Old_Files_Path & If(folder.ToString = "", "", folder.ToString & "\")
                Dim Server_Path As String = Host_Path.Replace("\", "/") & "/" & If(folder.ToString = "", "", folder.ToString & "/")

                If Not My.Computer.FileSystem.DirectoryExists(Local_Path) Then IO.Directory.CreateDirectory(Local_Path)

                Dim New_File_List As List(Of String) = FTP_Get_Files_List(Host, Host_Path & If(folder.ToString = "", "", "\") & folder.ToString, user, pass)
                For Each File As String In New_File_List
                    Dim New_File_Path As String = Cur_Path & "\" & If(folder.ToString = "", "", folder.ToString & "\") & File
                    Dim Old_File_Path As String = Local_Path & System.IO.Path.GetFileNameWithoutExtension(New_File_Path) & "_v" & Cur_Ver & System.IO.Path.GetExtension(New_File_Path)

                    ' A backup left from an earlier run of the same version is removed first,
                    ' because File.Move throws when the target exists.
                    If Check_File_Exists(Old_File_Path) Then IO.File.Delete(Old_File_Path)
                    If Check_File_Exists(New_File_Path) Then IO.File.Move(New_File_Path, Old_File_Path)
                    Dim ServerFilePath = "http://" & Host & "/" & Server_Path & File
                    My.Computer.Network.DownloadFile(ServerFilePath, New_File_Path)
                Next
            Next
            Download_New_Ver_Files = ""
        Catch ex As Exception
            ' The first exception ends both loops. Files already replaced before it stay replaced,
            ' with their backups in "OLD Files".
            Download_New_Ver_Files = ex.Message.ToString
        End Try

    End Function

End Module
