Imports MySql.Data.MySqlClient
Imports DevExpress.Charts.Designer.Native
Imports Microsoft.Win32.TaskScheduler
Imports DevExpress.XtraEditors
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports DevExpress.XtraBars

Partial Public Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Define Cultures
    Private ReadOnly GR_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ' Original Display Resolution
    Public X_Ratio As Double = 1.0
    Public Y_Ratio As Double = 1.0

    ' Vars for Closing, Serial and Modules
    Dim Exit_The_App As Boolean = False '|Εάν αλλάξει σε True η εφαρμογή θα σταματήσει να φορτωνει και θα κλείσει

    ' Basic Vars
    Public App_Company As String = "SelteVel" '| Επωνυμία Εφαρμογής
    Public AppID As String = "" '| Ιδιαίτερο ID εκαστης εγκατάστασης της εφαρμογής
    Public App_Name As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name '| Όνομα αποθήκευσης στον πίνακα Registry
    Public Reg_Path_Company As String = "HKEY_CURRENT_USER\Software\" & App_Company '| PATH αποθήκευσης στον πίνακα Registry
    Public Reg_Path As String = Reg_Path_Company & "\" & App_Name '| PATH αποθήκευσης στον πίνακα Registry
    Public MyDocs_Directory As String = Application.StartupPath & "\My_Docs" '| Το path του φακέλου εγγράφων της εφαρμογής

    Public Serial_Number_Modules As New List(Of String)

    ' User Variables | Passed Across All App
    Public Username As String = ""
    Public Userpassword As String = ""
    Public Fullname As String = ""
    Public DEM_UserID As String = ""

    ' SQL Connection Variables & Strings
    Public PEG_Conn As New MySqlConnection("") 'Αρχικό SQL Connection String για κάθε.
    Public DEM_Conn As New MySqlConnection("") 'Αρχικό SQL Connection String για κάθε.
    Public SN_Conn As New MySqlConnection("user id=sn_user;password=YOUR_PASSWORD;server=sn.vendor.example;port=3306;database=sn_db;persistsecurityinfo=True;characterset=utf8;AllowUserVariables=True;") 'Αρχικό SQL Connection String για το SN

    Public Cloud_DB As Boolean = False 'Αληθές αν ο Host είναι Cloud

    Private Timer_Bridge_ERP_CON_Running As Boolean = False
    Private Timer_Bridge_CON_WOO_Running As Boolean = False

    'Required by the Windows Form Designer

#Region "Form | Startup-Load-Closing-Shown"
    ''' <summary>
    ''' Culture is set before InitializeComponent so controls created by the designer already format
    ''' with el-GR. The thread defaults also cover threads started later. Any failure is swallowed
    ''' so the form still builds.
    ''' </summary>
    Public Sub New()
        Try
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            Dim Culture = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
            Threading.Thread.CurrentThread.CurrentUICulture = Culture
            Threading.Thread.CurrentThread.CurrentCulture = Culture
            System.Globalization.CultureInfo.DefaultThreadCurrentCulture = Culture
            System.Globalization.CultureInfo.DefaultThreadCurrentUICulture = Culture
        Catch ex As Exception

        End Try

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fires before Load. Failures only set Exit_The_App here, and Load shows the message and
    ''' closes the form.
    ''' </summary>
    Private Sub MainForm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated

        If Fn_Check_Regional() = False Then
            Exit_The_App = True
            Exit Sub
        End If

        'Load APP ID
        If Load_AppID() = "" Then
            XtraMessageBox.Show("Αδύνατη ανάγνωση ID Εφαρμογής. Δοκιμάστε να εκτελέσετε την εφαρμογή με δικαιώματα [Administrator].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit_The_App = True
            Exit Sub
        End If

    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Set by HandleCreated when the regional check or the application ID load failed.
        If Exit_The_App Then
            XtraMessageBox.Show("Εντοπίστηκαν Σφάλματα. Η λειτουργία της εφαρμογής θα τερματιστεί.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If

        'SERIAL NUMBERS CHECK
        Dim Check_Serial As String() = Fr_Check_Serial_Number()

        'Έλεγχος αν η άδεια είναι σε ισχύ
        If CBool(Check_Serial(0)) Then
            BarTXT_Lhksh_Adeias.Caption = "Λήξη Άδειας: " & Check_Serial(2).ToString
            ' Check_Serial(2) is parsed with the current el-GR culture, so it must be in a Greek
            ' date format. An expiry 10 days ahead gives 10 and the warning shows. A past date
            ' gives a negative count, which also warns.
            Dim Days As Long = DateDiff(DateInterval.Day, Date.Today, Convert.ToDateTime(Check_Serial(2).ToString))
            If Days < 15 Then
                MessageBox.Show("Προσοχή: Η άδεια χρήσης της εφαρμογής εφαρμογή λήγει σε #" & Days & "# ημέρες.", "Μήνυμα Ενεργοποίησης.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                BarTXT_Lhksh_Adeias.Caption = "Λήξη Άδειας: #" & Days & "# Hμέρες"
            End If

            'Modules Check
            Modules(Check_Serial(1))

        Else
            XtraMessageBox.Show("Η εφαρμογή δεν είναι ενεργή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            'Show Serial Number Activation Form
            BAR_BTN_Settings_Serial_Number.PerformClick()

        End If

        'Έλεγχος μεταβλητής Exit_The_App για να ξαναελέγξει αν υπάρχει σε ισχύ η άδεια (Any_Error), μετά την ενεργοποίηση της
        If Exit_The_App Then
            XtraMessageBox.Show("Η λειτουργία της εφαρμογής θα τερματιστεί.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Mono raises Shown even when Load has closed the form (Windows does not): the start stops there.
        If Exit_The_App Then Exit Sub

        'Παίρνει την έκδοση από τις ρυθμίσεις (My Project)
        Me.Text += " v" + System.Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString()

        'Disable Form
        Me.Enabled = False

        'Check SQL Server connection and Exit Application if Connection Failed (Please Read Comment below)
        Dim SQL_Con_Str As List(Of String) = Check_SQL_Server_Connection(SQL_Server_Settings_Load())

        ' Index 2 is the connection success flag, 0 and 1 are the two connection strings and 3 is
        ' the cloud flag, which may be empty.
        If CBool(SQL_Con_Str(2)) Then
            ' An empty cloud flag is treated as a local server.
            Cloud_DB = If(SQL_Con_Str(3).ToString = "", False, CBool(SQL_Con_Str(3)))
            ' The option is appended straight onto the stored string, so the stored connection
            ' strings must end with ";".
            PEG_Conn.ConnectionString = SQL_Con_Str(0).ToString & "AllowUserVariables=True;"
            DEM_Conn.ConnectionString = SQL_Con_Str(1).ToString & "AllowUserVariables=True;"
            BarTXT_Database.Caption = "MySQL Server: " & PEG_Conn.DataSource & If(Cloud_DB, " (Cloud Server)", "") & " // [" & PEG_Conn.Database & "] [" & DEM_Conn.Database & "]"
        Else
            'Όταν δεν επιτευχθεί η σύνδεση με τον SQL Server τότε να ανοίγει η φόρμα επιλογή του SQL Server με τα Ρυθμισμένα ονόματαlocalhost,
            ' "SelteVel", "MediStock" στα αντίστοιχα πεδία. Όταν πατηθεί το κουμπί "Σύνδεση" και επιτευχθεί σύνδεση, τότε τα ονόματα θα αφαιρείται από τα 
            ' αντίστοιχα πεδία. Αυτό θα βοηθήσει τον χρήστη να εντοπίσει το αν τα στοιχεία του SQL Server που χρησιμοποιεί δεν είναι τα ορθά. 
            Me.Enabled = True
            ' On a failed connection the form is re-enabled and the SQL settings form opens.
            ' Login, version checks and updates are all skipped for this run.
            BAR_BTN_Settings_SQL_Server_Connection.PerformClick()
            Exit Sub
        End If
        Me.Enabled = True

        Dim UPDATE_FILE_SETTIGNGS As List(Of String) = Update_Server_Settings_Load()

        'Check if settings file has valid path
        Try
            ' An empty index 1 means no update path is set. The user is offered the update
            ' settings form once and may decline.
            If UPDATE_FILE_SETTIGNGS(1) = "" Then
                If XtraMessageBox.Show("Δεν έχετε κάνει ρύθμιση για τα Updates της εφαρμογής" & vbNewLine & "Θέλετε να πραγματοποιήσετε τώρα την ρύθμιση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Settings_Update_Server.ShowDialog()
                End If
            End If
        Catch ex As Exception

        End Try

        'Check if Auto Update is ON and ask for update
        Try
            ' Index 5 is the auto-update flag. An empty or non-boolean value makes CBool throw,
            ' and the outer catch skips the auto-update.
            If CBool(UPDATE_FILE_SETTIGNGS(5)) Then
                Try
                    ' Check_For_New_Version(False) returning True means a new version was
                    ' installed, not just found.
                    Dim Update_Result As Boolean = Check_For_New_Version(False)
                    If Update_Result Then
                        If XtraMessageBox.Show("Η αναβάθμιση ολοκληρώθηκε επιτυχώς." & vbNewLine & "Θέλετε να γίνει επανεκκίνηση για να φορτωθεί η νέα έκδοση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' Process.Start still runs after Close because closing the main form
                            ' only ends the message loop once this handler returns.
                            Me.Close()
                            Process.Start(Application.ExecutablePath())
                            Exit Sub
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try

        'Επαλήθευση αν η έκδοση της Βάσης Δεδομένων συμφωνεί με την έκδοση της εφαρμογής.  Current_Version
        'Εάν είναι νεώτερη της τρέχουσας έκδοσης (λόγω βελτιώσεων, αναβαθμίσεων της εφαρμογής), θα εμφανιστεί μήνυμα και 
        'θα προσφερθεί η δυνατότητα να αναβαθμιστεί (Update Existing DB) αυτόματα η βάση δεδομένων, εκτελώντας τα σχετικά script
        'και αρχεία που αποτελούν το πακέτο αναβάθμισης 
        Dim DB_Version As String = Get_DataBase_Version()
        Dim App_Version As String = System.Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString()

        ' Versions are compared part by part as numbers. An empty DB_Version sorts below
        ' any app version, so a database without a stored version always gets the upgrade prompt.
        If Compare_Versions(DB_Version, App_Version) < 0 Then

            If XtraMessageBox.Show("Ασυμβατότητα Βάσης Δεδομένων." & vbNewLine & vbNewLine &
                                   "Η έκδοση της Βάσης Δεδομένων [v" + If(DB_Version = "", "0", DB_Version) + "], διαφέρει από την έκδοση της Εφαρμογής [v" + App_Version + "]." & vbNewLine &
                                   "Θέλετε να γίνει αναβάθμιση της βάσης ? ΠΡΟΣΟΧΗ, κανείς άλλος χρήστης δεν πρέπει να χρησιμοποιεί την εφαρμογή.", "Μήνυμα Επιβεβαίωσης",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim Make_Backup As Boolean = False
                Dim Backup_Successed As Boolean = False
                Dim Skip_Backup As Boolean = False

                If XtraMessageBox.Show("Θέλετε να γίνει Backup της Βάσης Δεδομένων πριν την αναβάθμιση ?", "Μήνυμα Επιβεβαίωσης",
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    Make_Backup = True

                    Dim sfd As XtraSaveFileDialog = New XtraSaveFileDialog
                    sfd.Filter = "SQL Script Files (.sql)|*.sql"
                    sfd.Title = "Αποθήκευση Αρχείου Backup Βάσης Δεδομένων [" + DEM_Conn.Database.ToString + "]"
                    sfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                    sfd.AddExtension = True
                    sfd.FileName = DEM_Conn.Database.ToString + "_Backup"
                    If sfd.ShowDialog() = DialogResult.OK Then
                        ' An empty return from Fr_DB_Export means the export succeeded.
                        If Fr_DB_Export(DEM_Conn.ConnectionString.ToString, DEM_Conn.Database.ToString, sfd.FileName) = "" Then
                            Backup_Successed = True
                        End If
                    End If
                Else
                    Skip_Backup = True
                End If
                ' A cancelled save dialog also counts as a failed backup, since Backup_Successed
                ' is only set when Fr_DB_Export returns an empty string.
                If Make_Backup And Backup_Successed = False Then
                    If XtraMessageBox.Show("Το Backup δεν ολοκληρώθηκε επιτυχώς. Θέλετε να προχωρήσεε με την αναβάθμιση της Βάσης Δεδομένων ?", "Μήνυμα Επιβεβαίωσης",
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                        Skip_Backup = True
                    End If
                End If

                ' Proceeds when no backup was wanted, the backup succeeded, or the user accepted a
                ' failed backup. If a backup was wanted, failed and the user answered No, no
                ' script runs and the check after the loop closes the app.
                If Skip_Backup Or ((Make_Backup And Backup_Successed) Or Make_Backup = False) Then

                    'TRY TO get [SCRIPT UPDATE SQL FILES]
                    Dim Updates_Counter As Integer = 0
                    Dim Step_Version As String = DB_Version
                    Do While Compare_Versions(Step_Version, App_Version) < 0
                        Dim Next_Version As String = DB_Next_Ver(Step_Version)
                        If Compare_Versions(Step_Version, Next_Version) >= 0 Then Exit Do
                        Updates_Counter += 1
                        Step_Version = Next_Version
                    Loop
                    ' A single pending step runs without this warning.
                    If Updates_Counter > 1 Then
                        XtraMessageBox.Show("Θα εκτελεστούν [" + Updates_Counter.ToString + "] αναβαθμίσεις στην Βάση Δεδομένων. Μην διακόψετε τις διαδικασίες μέχρι η βάση δεδομένων να έρθει στην ίδια έκδοση με την εφαρμογή.", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                    ' Applies one script per pass and re-reads the database version each time.
                    ' Cancel leaves the loop, while No or a cancelled file dialog just asks again.
                    ' Any gap left here is caught by the check after the loop.
                    Dim Server_Script_Failed As Boolean = False
                    Do While App_Version <> DB_Version
                        Dim Previous_Version As String = DB_Version
                        ' An empty name means the update server had no script for the next
                        ' version, or its script did not raise the version on the last pass.
                        Dim FileName As String = If(Server_Script_Failed, "", Get_SQL_Script_File_From_FTP(False, True))
                        Dim From_Server As Boolean = FileName <> ""
                        If FileName = "" Then
                            Dim DB_Update_Dialog As DialogResult = XtraMessageBox.Show("Δεν βρέθηκε αρχείο αναβάθμισης στον Update Server." & vbNewLine & "Θέλετε να επιλέξετε αρχείο SQL Script από τον δίσκο ?" & vbNewLine & vbNewLine &
                                                "ΠΡΟΣΟΧΗ: Το αρχείο που θα χρησιμοποιήσετε πρέπει να κάνει Update στην [v" + DB_Next_Ver(DB_Version) + "].", "Μήνυμα Επιβεβαίωσης",
                                                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            Select Case DB_Update_Dialog
                                Case System.Windows.Forms.DialogResult.Cancel
                                    Exit Do
                                Case System.Windows.Forms.DialogResult.Yes
                                    'User Select name from Local
                                    Dim ofd As XtraOpenFileDialog = New XtraOpenFileDialog
                                    ofd.Filter = "SQL Script Files (.sql)|*.sql"
                                    ofd.Title = "Αναζήτηση Αρχείου"
                                    ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                                    If ofd.ShowDialog() = DialogResult.OK Then
                                        ' Only the file name part of the selection is passed on.
                                        FileName = Path.GetFileName(ofd.FileName)
                                    End If
                                Case System.Windows.Forms.DialogResult.No
                            End Select
                        End If
                        ' An empty name here means the user answered No or cancelled the file
                        ' dialog, so this pass runs no script.
                        If FileName <> "" Then
                            Settings_DataBase_Structure.MySQL_File = FileName
                            Settings_DataBase_Structure.MySQL_ConnectionString = DEM_Conn.ConnectionString.ToString
                            Settings_DataBase_Structure.Text += " [Επιλεγμένη Βάση: " & DEM_Conn.Database & "]"
                            Settings_DataBase_Structure.ShowDialog()
                        End If
                        ' Re-read after every attempt. When the update server's script did not
                        ' raise the version, the next pass offers a file from the disk or Cancel.
                        DB_Version = Get_DataBase_Version()
                        Server_Script_Failed = From_Server AndAlso DB_Version = Previous_Version
                    Loop
                End If
            End If
        End If

        'Έλεγχος αν η έκδοση της Βάσης Δεδομένων με την Διαθέσιμη Έκδοση της Εφαρμογής, εμφανίζεται επείγόντως μήνυμα.
        DB_Version = Get_DataBase_Version()
        ' Final gate. Whatever happened in the upgrade loop, the app refuses to run against a
        ' database older than itself.
        If Compare_Versions(DB_Version, App_Version) < 0 Then
            XtraMessageBox.Show("Ασυμβατότητα Βάσης Δεδομένων. Η λειτουργία της εφαρμογής θα διακοπεί.", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Close()
            Exit Sub
        End If
        'Έλεγχος Arguments εκκίνησης
        Dim Startup_Arguments() As String = Environment.GetCommandLineArgs()
        If Not Startup_Arguments Is Nothing Then
            ' Index 0 is the executable path, so a length of 3 means exactly the user and password
            ' arguments.
            If Startup_Arguments.Length = 3 Then
                Try
                    User_Login.User_From_Argument = Startup_Arguments(1).ToString.Replace("%", "")
                    User_Login.Pass_From_Argument = Startup_Arguments(2).ToString.Replace("%", "")
                Catch ex As Exception
                    'Invalid Arguments
                End Try
            End If
        End If

        'Εάν το Version ID  είναι το ίδιο τότε να φορτώσει η φόρμα σύνδεσης χειριστή.
        If User_Login.ShowDialog = DialogResult.OK Then
            ' Fullname is read only after the login dialog returns OK.
            Bar_TXT_Fullname.Caption = "Χρήστης: " + Fullname
        Else
            'Αν ο Χειριστής δεν συνδεθεί τότε να τερματιστεί η εφαρμογή.
            Me.Close()
            ' Closing the main form without a login ends the application.
            Exit Sub
        End If
        Try
            ' Clears record locks this user may have left from an earlier session. EscapeString
            ' keeps a quote in the username from breaking the SQL literal. Failures are ignored so
            ' login still completes.
            DATABASE_UPDATE("DELETE FROM [DEM_DB].m0_locked_recs WHERE User = '" & MySqlHelper.EscapeString(Username) & "'")
        Catch ex As Exception

        End Try

        Try
            Dim Update_Data = Settings_ERP_Connector_Bridge_Load()
            ' Indexes 30 and 31 hold the timer intervals in milliseconds. A zero, negative or
            ' non-numeric value throws, and the catch leaves the designer intervals in place. The
            ' timers are not started here.
            Timer_Bridge_ERP_CON.Interval = CInt(Update_Data(30))
            Timer_Bridge_CON_WOO.Interval = CInt(Update_Data(31))
        Catch ex As Exception
            'Bug on Scheduler
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' The licence is checked again after the activation form closes. If it is still invalid,
    ''' Exit_The_App is set and Load closes the app after the click returns.
    ''' </summary>
    Private Sub BAR_BTN_Settings_Serial_Number_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_Serial_Number.ItemClick
        Activate_Software.ShowDialog()

        'Serial Control | After Every Change on Activate Software Form
        Dim Check_Serial As String() = Fr_Check_Serial_Number()

        'SERIAL NUMBER IS INVALID (BAD CODE OR FILE)
        If CBool(Check_Serial(0)) = False Then
            Exit_The_App = True
            Exit Sub
        End If

        '| Modules Check
        Modules(Check_Serial(1))

    End Sub

#Region "Toolbar | Appointments-EOPYY-Parastatika-Egkrisis"

    Private Sub BAR_BTN_Paraggelies_B2B_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Paraggelies_B2B.ItemClick
        B2B_Incomming.Show()
    End Sub

    Private Sub BAR_BTN_Paraggelies_Pelatwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Paraggelies_Pelatwn.ItemClick
        Paraggelies.Show()
    End Sub

#End Region

#Region "Toolbar | EOPYY"
    Private Sub BAR_BTN_Timologhsh_EOPYY_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Timologhsh_EOPYY.ItemClick
        Timologhsh_EOPYY.Show()
    End Sub
    Private Sub BAR_BTN_EOPYY_Barcode_Import_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_EOPYY_Barcode_Import.ItemClick
        Barcode_EOPYY_Import.Show()
    End Sub

#End Region

#Region "Toolbar | Parastatiko_Xls_Import"

    Private Sub BAR_BTN_Parastatiko_Apo_Xls_Unitron_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Parastatiko_Apo_Xls_Unitron.ItemClick
        Parastatiko_Apo_Excel_Unitron.Show()
    End Sub

#End Region

#Region "Toolbar | Pelates-Doctors-Astheneis"
    Private Sub BAR_BTN_Doctors_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Doctors.ItemClick
        Doctors_List.Show()
    End Sub

    Private Sub BAR_BTN_Astheneis_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Astheneis.ItemClick
        Astheneis.Show()
    End Sub

    Private Sub BAR_BTN_Akoustika_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Akoustika.ItemClick

    End Sub

    Private Sub BAR_BTN_Adeies_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Adeies.ItemClick

    End Sub
#End Region

#Region "Toolbar | TaxisNet | Taxinet"
    Private Sub BAR_BTN_Taxis_AFM_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Taxis_AFM.ItemClick
        Taxis_Request_Form.Show()
    End Sub
#End Region

#Region "Toolbar | Image Gallery"
    Private Sub BAR_BTN_Image_Gallery_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Image_Gallery.ItemClick
        Image_Gallery.Show()
    End Sub
#End Region

#Region "Toolbar | Pelates"
    Private Sub BAR_BTN_Pelates_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Pelates.ItemClick
        Pelates.Show()
    End Sub

#End Region

#Region "Toolbar | Eidh | Apothikes"

    Private Sub BAR_BTN_Apothikh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Apothikh.ItemClick
        Eidh_Apothikhs.Show()
    End Sub

    Private Sub BAR_BTN_Eidh_Markup_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Eidh_Markup.ItemClick
        Eidh_markup.Show()
    End Sub

    Private Sub BAR_BTN_Apothikh_Me_Texn_Xar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Apothikh_Me_Texn_Xar.ItemClick
        Eidh_Texn_Xar.Show()
    End Sub

    Private Sub BAR_BTN_Epipleon_Kwdikoi_Eidwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Epipleon_Kwdikoi_Eidwn.ItemClick
        Eidikoi_Kwdikoi_Eidwn.Show()
    End Sub

    Private Sub BAR_BTN_Sysxetizomena_Eidh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Sysxetizomena_Eidh.ItemClick
        Eidh_Sysxetizomena_Eidh.Show()
    End Sub

    Private Sub BAR_BTN_Apografh_Apothikhs_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Apografh_Apothikhs.ItemClick
        Apografh_Apothikhs.Show()
    End Sub


    Private Sub BAR_BTN_Eisagwgh_Eidwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Eisagwgh_Eidwn.ItemClick
        Apothikh_Eidh_Import.Show()
    End Sub

#End Region

#Region "Toolbar | Eidh | Reports"
    Private Sub BAR_BTN_Reports_Telos_Etoimothtas_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Reports_Telos_Etoimothtas.ItemClick
        Telos_Etoimothtas.Show()
    End Sub

    Private Sub BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos.ItemClick
        Pwlhseis_Akoustikwn_Group_Eidos.Show()
    End Sub

    Private Sub BAR_BTN_Sales_Data_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Sales_Data.ItemClick
        Statistiko_Pelatwn_Akoustikwn_ana_etos.Show()
    End Sub

#End Region

#Region "Toolbar | Reports | Θέματα Διαχείρισης"
    Private Sub BAR_BTN_Reports_Pwlhseis_Akoustikwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Reports_Pwlhseis_Akoustikwn.ItemClick
        Pwlhseis_Akoustikwn.Show()
    End Sub

    Private Sub BAR_BTN_Tziros_Pelatwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Tziros_Pelatwn.ItemClick
        Tziros_Pelatwn.Show()
    End Sub

    Private Sub BAR_BTN_Tziros_Promhtheytwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Tziros_Promhtheytwn.ItemClick
        Tziros_Promhtheytwn.Show()
    End Sub

    Private Sub BAR_BTN_Esoda_Eksoda_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Esoda_Eksoda.ItemClick
        Esoda_Eksoda.Show()
    End Sub

#End Region

#Region "Toolbar | Agores - Pwlhseis"
    Private Sub BAR_ΒΤΝ_Agores_Pwlhseis_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_ΒΤΝ_Agores_Pwlhseis.ItemClick
        Agores_Pwlhseis.ShowDialog()
    End Sub

    Private Sub BAR_BTN_Kinhseis_Eidwn_Pwlhseis_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Kinhseis_Eidwn_Pwlhseis.ItemClick
        Kinhseis_Eidwn_Pwlhseis.Show()
    End Sub

    Private Sub BAR_BTN_Kinhseis_Eidwn_Agores_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Kinhseis_Eidwn_Agores.ItemClick
        Kinhseis_Eidwn_Agores.Show()
    End Sub

    Private Sub BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko.ItemClick
        Kinhseis_Eidwn_Pwlhseis_Statistiko.Show()
    End Sub

    Private Sub BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko.ItemClick
        Kinhseis_Eidwn_Agores_Statistiko.Show()
    End Sub

#End Region

#Region "Toolbar | Paraggelies Pelatwn Report"
    Private Sub BAR_BTN_Paraggelies_Pelatwn_Report_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Paraggelies_Pelatwn_Report.ItemClick
        Paraggelies_Pelatwn_List.Show()
    End Sub

    Private Sub BAR_BTN_Oikonomikh_Kartela_Pelath_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Oikonomikh_Kartela_Pelath.ItemClick
        Kartela_pelath.Show()
    End Sub

    Private Sub BAR_BTN_Ypoloipa_Pelatwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Ypoloipa_Pelatwn.ItemClick
        Ypoloipa_pelatwn.Show()
    End Sub

    Private Sub BAR_BTN_Serial_Numbers_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Serial_Numbers.ItemClick
        Serial_Numbers.Show()
    End Sub

    Private Sub BAR_BTN_Ypoloipa_Apothikwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BAR_BTN_Ypoloipa_Apothikwn.ItemClick
        Ypoloipa_Apothikhs.Show()
    End Sub

    Private Sub BAR_TOGLE_Routines_Bridge_ERP_Connector_CheckedChanged(sender As Object, e As ItemClickEventArgs)
    End Sub

    Private Sub BAR_TOGLE_Routines_Bridge_Connector_WooCommerce_CheckedChanged(sender As Object, e As ItemClickEventArgs)
    End Sub
#End Region

End Class
