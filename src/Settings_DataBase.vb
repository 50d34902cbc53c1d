' Lets the user enter MySQL server credentials, test them, pick two databases from the server and
' save all of it as the program's database settings. BTN_Check_Connection fills the two lists
' LB_PEG and LB_DEM, and its success sets Connected_To_Server, which gates the create, update,
' drop and backup actions. BTN_Check_Base validates the chosen pair through
' Check_SQL_Server_Connection and sets Ready_To_Save, which BTN_OK requires. Any later edit to the
' credentials or either list selection clears Ready_To_Save again. So saving always needs the
' order: connect, select, check, save.
Imports DevExpress.XtraEditors

Public Class Settings_DataBase
    ''' <summary>
    ''' Set to True only after a successful schema check in BTN_Check_Base_Click. Cleared by every
    ''' credential edit, list selection change, reconnect and failed check, so BTN_OK saves only the
    ''' exact values that were last verified.
    ''' </summary>
    Dim Ready_To_Save As Boolean = False
    ''' <summary>
    ''' True only after BTN_Check_Connection has listed the server's databases without an exception.
    ''' The create, update, drop and backup handlers refuse to run while it is False.
    ''' </summary>
    Dim Connected_To_Server As Boolean = False

    ''' <summary>
    ''' Fills the form from stored settings. Items 0 to 3 are host, port, user and password, item 4
    ''' is the PEG name, item 5 the DEM name and item 6 the cloud flag. This is the same order
    ''' BTN_OK_Click writes them in, so the loaded list needs at least four items, and seven once
    ''' the lists get filled.
    ''' </summary>
    Private Sub Settings_DataBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Server_Settings As List(Of String)
        Server_Settings = SQL_Server_Settings_Load()
        TXT_DB_Host.Text = Server_Settings.Item(0).ToString
        TXT_DB_Port.Text = Server_Settings.Item(1).ToString
        TXT_DB_User.Text = Server_Settings.Item(2).ToString
        TXT_DB_Pass.Text = Server_Settings.Item(3).ToString

        ' The stored settings are only acted on when all four credential fields are non-empty;
        ' otherwise the form just shows whatever text was loaded.
        If TXT_DB_Host.Text <> "" Then

            If TXT_DB_Port.Text <> "" Then

                If TXT_DB_User.Text <> "" Then

                    If TXT_DB_Pass.Text <> "" Then

                        ' The lists are filled only by BTN_Check_Connection, so when the main
                        ' form's PEG connection string is empty, no connect happens, both lists
                        ' stay empty and the selection restore below is skipped.
                        If MainForm.PEG_Conn.ConnectionString <> "" Then
                            BTN_Check_Connection.PerformClick()
                        End If

                        If LB_PEG.Items.Count > 0 Then
                            ' FindString matches the first item that starts with the stored text,
                            ' ignoring case. For example, a stored name "erp" would select the
                            ' first listed name beginning with "erp", such as "ERP_Manager".
                            Dim Item_Index As Integer = LB_PEG.FindString(Server_Settings.Item(4).ToString)
                            If Item_Index > -1 Then
                                LB_PEG.SelectedIndex = Item_Index
                            End If

                            Dim Cloud_Status As String = Server_Settings.Item(6).ToString
                            If Cloud_Status <> "" Then
                                ' The string is converted to Boolean here. BTN_OK stores it as
                                ' CHK_Cloud_DB.Checked.ToString, so it normally reads "True" or
                                ' "False".
                                If Cloud_Status Then
                                    CHK_Cloud_DB.Checked = True
                                Else
                                    CHK_Cloud_DB.Checked = False
                                End If
                            Else
                                CHK_Cloud_DB.Checked = False
                            End If

                        End If
                        ' The DEM selection is restored independently of the PEG block, using
                        ' stored item 5 and the same prefix matching.
                        If LB_DEM.Items.Count > 0 Then
                            Dim Item_Index As Integer = LB_DEM.FindString(Server_Settings.Item(5).ToString)
                            If Item_Index > -1 Then
                                LB_DEM.SelectedIndex = Item_Index
                            End If
                        End If

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Any change to host, port, user or password invalidates an earlier successful schema check.
    ''' </summary>
    Private Sub TXT_DB_Host_EditValueChanged(sender As Object, e As EventArgs) Handles TXT_DB_Pass.EditValueChanged, TXT_DB_User.EditValueChanged, TXT_DB_Port.EditValueChanged, TXT_DB_Host.EditValueChanged
        Ready_To_Save = False
    End Sub

    ''' <summary>
    ''' Picking a different database in either list also invalidates the schema check. This fires
    ''' too when BTN_Check_Connection clears and refills the lists.
    ''' </summary>
    Private Sub LB_PEG_SelectedValueChanged(sender As Object, e As EventArgs) Handles LB_PEG.SelectedValueChanged, LB_DEM.SelectedValueChanged
        Ready_To_Save = False
    End Sub

    ''' <summary>
    ''' Connects to the server with no database in the connection string and lists every database
    ''' into both LB_PEG and LB_DEM. On success it sets Connected_To_Server; on failure it clears
    ''' that flag and shows the exception message.
    ''' </summary>
    Private Sub BTN_Check_Connection_Click(sender As Object, e As EventArgs) Handles BTN_Check_Connection.Click
        Ready_To_Save = False

        Dim With_Port_Str As String = "User Id=" & TXT_DB_User.Text & ";Password=" & TXT_DB_Pass.Text & ";Host=" & TXT_DB_Host.Text & ";Port=" & TXT_DB_Port.Text

        Try
            ' The wait form is shown before the blocking Open. DoEvents lets it paint first, so
            ' the UI does not look frozen while the server is contacted.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Σύνδεση με MySQL Server...")
            Application.DoEvents()

            ' Both lists are emptied before connecting, so after a failed attempt they stay empty
            ' and no earlier server's names remain selectable.
            LB_PEG.Items.Clear()
            LB_DEM.Items.Clear()


            Using Connection As New MySql.Data.MySqlClient.MySqlConnection(With_Port_Str)
            Dim CMD As MySql.Data.MySqlClient.MySqlCommand
            Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader

            Connection.Open()

            CMD = New MySql.Data.MySqlClient.MySqlCommand("SHOW DATABASES;", Connection)
            MyReader = CMD.ExecuteReader

            Do While MyReader.Read
                ' The two system schemas are left out. Every other name is added to both lists in
                ' the same order, so LB_PEG and LB_DEM always hold identical items.
                If MyReader.Item(0).ToString <> "information_schema" And MyReader.Item(0).ToString <> "performance_schema" Then
                    LB_PEG.Items.Add(MyReader.Item(0).ToString)
                    LB_DEM.Items.Add(MyReader.Item(0).ToString)
                End If
            Loop
            End Using

            ' Reached only if Open, the query and the whole read loop finished without throwing.
            Connected_To_Server = True
        Catch ex As Exception
            ' The wait form is closed before the error box so the message is not hidden behind it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            Connected_To_Server = False
            DevExpress.XtraEditors.XtraMessageBox.Show("Αδύνατη επικοινωνία." & vbCrLf & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Closes the wait form on the success path; in the failure path the catch has already
        ' closed it, so the visibility check makes this a no-op.
        If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Validates the selected PEG and DEM databases against the entered credentials. On success it
    ''' is the only place that enables saving, and it also copies the server's cloud flag into the
    ''' checkbox.
    ''' </summary>
    Private Sub BTN_Check_Base_Click(sender As Object, e As EventArgs) Handles BTN_Check_Base.Click
        Ready_To_Save = False
        ' Both lists must have a selection, since their names are passed as items 4 and 5 below.
        If IsNothing(LB_PEG.SelectedItem) OrElse IsNothing(LB_DEM.SelectedItem) Then
            MsgBox("Δεν έχετε επιλέξει βάσεις δεδομένων.", MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
            Exit Sub
        End If

        Try
            Dim DB_Params As New List(Of String)
            DB_Params.AddRange(New String() {TXT_DB_Host.Text,
                                             TXT_DB_Port.Text,
                                             TXT_DB_User.Text,
                                             TXT_DB_Pass.Text,
                                             LB_PEG.SelectedItem.ToString,
                                             LB_DEM.SelectedItem.ToString
                              })

            ' The returned list is read by position: item 2 is parsed as the success flag and item
            ' 3 as the cloud flag. If item 2 is False, no message appears and Ready_To_Save stays
            ' False.
            Dim Server_Check As List(Of String) = Check_SQL_Server_Connection(DB_Params)

            If CBool(Server_Check.Item(2)) = True Then
                Ready_To_Save = True
                ' Setting the checkbox does not clear Ready_To_Save, because only the text boxes
                ' and lists are wired to the reset handlers.
                CHK_Cloud_DB.Checked = CBool(Server_Check.Item(3).ToString)
                DevExpress.XtraEditors.XtraMessageBox.Show("Επιτυχής αναγνώριση DataBase.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Αδύνατη διασταύρωση DataBase Schema." & vbCrLf & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the verified settings and closes the form with DialogResult.OK. Every refusal or
    ''' failure leaves the form open for correction.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        If Not Ready_To_Save Then
            MsgBox("Αποθήκευση μη επιτρεπτή." & vbCrLf & "Για να αποθηκεύσετε την ρύθμιση, εκτέλεστε πρώτα τον έλεγχο DataBase Schema.", MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
            Exit Sub
        End If

        ' Each tested value needs at least four characters; a length of exactly four passes. For
        ' example, port "3306" is accepted and "80" is rejected, as is a host like "db".
        If TXT_DB_Host.Text.Length < 4 Or TXT_DB_Port.Text.Length < 4 Or TXT_DB_Pass.Text.Length < 4 Or LB_PEG.SelectedItem.ToString.Length < 4 Or LB_DEM.SelectedItem.ToString.Length < 4 Then
            MsgBox("Αποθήκευση μη επιτρεπτή." & vbCrLf & "Τα πεδία απαιτούν τιμές άνω των 4ων χαρακτήρων.", MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
            Exit Sub
        End If

        Try
            Dim Save_Params As New List(Of String)
            ' Seven values in the order Settings_DataBase_Load reads them back: host, port, user,
            ' password, PEG, DEM, then the checkbox state as "True" or "False".
            Save_Params.AddRange(New String() {TXT_DB_Host.Text,
                                               TXT_DB_Port.Text,
                                               TXT_DB_User.Text,
                                               TXT_DB_Pass.Text,
                                               LB_PEG.SelectedItem.ToString,
                                               LB_DEM.SelectedItem.ToString,
                                               CHK_Cloud_DB.Checked.ToString
                                  })
            SQL_Server_Settings_Save(Save_Params)
            ' Setting DialogResult tells a caller using ShowDialog that new settings were stored;
            ' any exception above skips this and keeps the form open.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Σφάλμα κατά την κρυπτογράφηση δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Asks for a name, checks it does not already exist, creates the database and confirms it,
    ''' then refreshes both lists. The new database is selected in LB_DEM, while the earlier PEG
    ''' selection is kept.
    ''' </summary>
    Private Sub BTN_Create_Database_Click(sender As Object, e As EventArgs) Handles BTN_Create_Database.Click

        Try
            If Connected_To_Server Then

                ' The input box edits through this TextEdit and returns Nothing when the user
                ' cancels, which leads to the error message in the Else branch.
                Dim Edit_Txt As New TextEdit
                Dim Args As XtraInputBoxArgs = New XtraInputBoxArgs()
                Args.Caption = "Κάτασκευή νέας Data Base"
                Args.Prompt = "Ονομασία Data Base:"
                Args.Editor = Edit_Txt
                Args.DefaultResponse = "ERP_Manager"
                Args.DefaultButtonIndex = 0
                Dim result As Object = XtraInputBox.Show(Args)
                If result IsNot Nothing Then
                    ' From here on, result holds String_Limit's output for 20, and that text is
                    ' used for the check, the CREATE and the confirmation.
                    result = String_Limit(result.ToString, 20)
                    If DevExpress.XtraEditors.XtraMessageBox.Show("Να κατασκευαστεί νέα Data Base με όνομα [" & result.ToString & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
                        SplashScreenManager1.SetWaitFormDescription("Κατασκευή νέας Data Base σε εξέλιξη...")
                        Application.DoEvents()

                        Dim With_Port_Str As String = "User Id=" & TXT_DB_User.Text & ";Password=" & TXT_DB_Pass.Text & ";Host=" & TXT_DB_Host.Text & ";Port=" & TXT_DB_Port.Text
                        Using Connection As New MySql.Data.MySqlClient.MySqlConnection(With_Port_Str)
                        Dim CMD As MySql.Data.MySqlClient.MySqlCommand
                        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader

                        Connection.Open()

                        ' SHOW DATABASES LIKE treats _ and % in the name as wildcards. A name like
                        ' "ERP_Manager" could therefore also return "ERPxManager", so each
                        ' returned row is compared to the name, ignoring case.
                        CMD = New MySql.Data.MySqlClient.MySqlCommand("SHOW DATABASES LIKE @DB_Name", Connection)
                        CMD.Parameters.AddWithValue("@DB_Name", result.ToString)
                        MyReader = CMD.ExecuteReader
                        Do While MyReader.Read
                            If result.ToString.ToLower = MyReader.Item(0).ToString.ToLower Then
                                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                                DevExpress.XtraEditors.XtraMessageBox.Show("Υπάρχει ήδη Data Base με την ονομασία [" & result.ToString & "].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ' Exit Sub leaves through the Using block, which disposes the
                                ' connection, and through Finally, which closes the wait form if
                                ' it is still up.
                                Exit Sub
                            End If
                        Loop
                        ' Closing the connection also closes the open reader. The next command on
                        ' this connection could not run while that reader was still open.
                        Connection.Close()
                        Connection.Open()

                        ' The name is wrapped in backticks as a quoted identifier, with each
                        ' backtick doubled. For example, a`b becomes `a``b`, because a database
                        ' name cannot be sent as a command parameter.
                        CMD = New MySql.Data.MySqlClient.MySqlCommand("CREATE DATABASE `" & result.ToString.Replace("`", "``") & "`;", Connection)
                        MyReader = CMD.ExecuteReader
                        Connection.Close()

                        ' The same LIKE lookup is repeated after CREATE, and strres is set only
                        ' when a returned row equals the name, ignoring case.
                        Connection.Open()
                        CMD = New MySql.Data.MySqlClient.MySqlCommand("SHOW DATABASES LIKE @DB_Name", Connection)
                        CMD.Parameters.AddWithValue("@DB_Name", result.ToString)
                        MyReader = CMD.ExecuteReader
                        Dim strres As String = ""

                        Do While MyReader.Read
                            If result.ToString.ToLower = MyReader.Item(0).ToString.ToLower Then strres = result.ToString
                        Loop
                        Connection.Close()
                        ' The success message appears only when one of the LIKE rows equals the
                        ' name, ignoring case. If none does, the method ends
                        ' without any message.
                        If result.ToString = strres Then
                            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                            DevExpress.XtraEditors.XtraMessageBox.Show("Η νέα Data Base [" & result.ToString & "] κατασκευάστηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' The PEG name is taken before the refresh, because the refresh
                            ' clears both lists. The DEM list is then reselected by name so it
                            ' points at the new database.
                            Dim PEG_Name As String = If(LB_PEG.SelectedItem Is Nothing, "", LB_PEG.SelectedItem.ToString)
                            ' The reconnect clears and refills both lists, and it resets
                            ' Ready_To_Save, so the new selection must be checked again before it
                            ' can be saved.
                            BTN_Check_Connection.PerformClick()
                            ' The exact match restores the PEG selection that was captured before
                            ' the refresh.
                            Dim PEG_Index As Integer = LB_PEG.FindStringExact(PEG_Name)
                            If PEG_Index > -1 Then
                                LB_PEG.SetSelected(PEG_Index, True)
                            End If
                            ' FindString is a prefix match, ignoring case, so it selects the first
                            ' listed name that starts with the new name.
                            Dim DEM_Index As Integer = LB_DEM.FindString(result.ToString)
                            If DEM_Index > -1 Then
                                LB_DEM.SetSelected(DEM_Index, True)
                            End If
                        End If
                        End Using

                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Δεν ορίσατε ονομασία για την νέα Data Base.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε κάνει σύνδεση με τον MySQL Server. ", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Create_Database_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' Runs on every exit path, including the early Exit Sub calls, so the wait form never
            ' stays open.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick one of the listed databases and a source for an SQL script. The chosen
    ''' file and a connection string for that database are then handed to
    ''' Settings_DataBase_Structure, which is shown as a modal dialog.
    ''' </summary>
    Private Sub BTN_DataBase_Update_Click(sender As Object, e As EventArgs) Handles BTN_DataBase_Update.Click
        Try

            If Connected_To_Server Then

                Dim Edit_Database_List As New ComboBoxEdit
                ' DisableTextEditor limits the combo to its list entries, so the returned value is
                ' one of the LB_DEM names.
                Edit_Database_List.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor

                For Each Database In LB_DEM.Items
                    Edit_Database_List.Properties.Items.Add(Database)
                Next
                Dim Args1 As XtraInputBoxArgs = New XtraInputBoxArgs()
                Args1.Caption = "Data Base Restructure"
                Args1.Prompt = "Επιλογή Data Base:"
                Args1.Editor = Edit_Database_List
                Args1.DefaultButtonIndex = 0
                Dim result1 As Object = XtraInputBox.Show(Args1)

                If result1 IsNot Nothing Then

                    Dim Edit_Type_List As New ComboBoxEdit
                    Edit_Type_List.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                    Edit_Type_List.Properties.Items.Add("Λήψη από Update Server")
                    Edit_Type_List.Properties.Items.Add("Αναζήτηση σε αποθηκευτικό μέσο")

                    Dim Args2 As XtraInputBoxArgs = New XtraInputBoxArgs()
                    Args2.Caption = "Data Base Restructure [Επιλεγμένη Βάση: " & result1.ToString & "]"
                    Args2.Prompt = "Επιλογή Τύπου Προέλευσης SQL Script:"
                    Args2.Editor = Edit_Type_List
                    Args2.DefaultResponse = "Λήψη από Update Server"
                    Args2.DefaultButtonIndex = 0
                    Dim result2 As Object = XtraInputBox.Show(Args2)
                    If result2 IsNot Nothing Then


                        Dim SQL_script_File As String = ""
                        ' Selecting by the exact item text: each Case string must stay identical
                        ' to the text added to Edit_Type_List above, or neither branch runs.
                        Select Case result2.ToString
                            Case "Λήψη από Update Server"
                                ' Whatever Get_SQL_Script_File_From_FTP returns is used as the
                                ' file. An empty result falls through to the "script not found"
                                ' message below.
                                SQL_script_File = Get_SQL_Script_File_From_FTP(True, False)
                            Case "Αναζήτηση σε αποθηκευτικό μέσο"
                                Dim openFile As DevExpress.XtraEditors.XtraOpenFileDialog = New DevExpress.XtraEditors.XtraOpenFileDialog
                                openFile.Filter = "SQL Script Files (.sql)|*.sql"
                                openFile.Title = "Αναζήτηση Αρχείου"
                                openFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                                If openFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                                    ' If the open dialog is cancelled, SQL_script_File stays empty
                                    ' and the same "script not found" message is shown.
                                    SQL_script_File = System.IO.Path.GetFileName(openFile.FileName)
                                End If
                        End Select


                        If SQL_script_File <> "" Then
                            ' Unlike the other connection strings in this form, this one names the
                            ' chosen database and sets utf8. The structure form therefore works
                            ' inside that database.
                            Dim MySQL_ConnectionString As String = "User Id=" & TXT_DB_User.Text & ";Password=" & TXT_DB_Pass.Text & ";Host=" & TXT_DB_Host.Text & ";Port=" & TXT_DB_Port.Text & ";Database=" & result1.ToString & ";Persist Security Info=True;Character Set=utf8;"
                            ' The file and connection string are set on
                            ' Settings_DataBase_Structure before ShowDialog, so they are in place
                            ' when that form opens.
                            Settings_DataBase_Structure.MySQL_File = SQL_script_File
                            Settings_DataBase_Structure.MySQL_ConnectionString = MySQL_ConnectionString
                            Settings_DataBase_Structure.Text = Settings_DataBase_Structure.Text & " [Επιλεγμένη Βάση: " & result1.ToString & "]"
                            Settings_DataBase_Structure.ShowDialog()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Δεν βρέθηκε Αρχείο Προέλευσης SQL Script." & vbCrLf & "Ελέγξτε η ρύθμιση και τα στοιχεία πρόσβασης για τον Update Server είναι ρυθμισμένα σωστά.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Δεν επιλέξατε Τύπο Προέλευσης SQL Script.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Δεν επιλέξατε Data Base.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε κάνει σύνδεση με τον MySQL Server. ", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_DataBase_Update_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Drops a chosen database after two confirmations. It refuses the databases that MainForm's
    ''' PEG and DEM connections currently point at, then reconnects to refresh the lists.
    ''' </summary>
    Private Sub BTN_Drop_Database_Click(sender As Object, e As EventArgs) Handles BTN_Drop_Database.Click
        Try

            If Connected_To_Server Then

                Dim DataBaseCombo As New ComboBoxEdit
                DataBaseCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                For Each Database In LB_DEM.Items
                    DataBaseCombo.Properties.Items.Add(Database)
                Next
                Dim Args As XtraInputBoxArgs = New XtraInputBoxArgs()
                Args.Caption = "Διαγραφή Data Base"
                Args.Prompt = "Επιλογή Data Base:"
                Args.Editor = DataBaseCombo
                Args.DefaultButtonIndex = 0
                Dim result As Object = XtraInputBox.Show(Args)
                If result IsNot Nothing Then
                    ' These are the databases the running program is connected to, taken from
                    ' MainForm's open connection objects rather than from this form's list
                    ' selections.
                    Dim Peg_Name As String = MainForm.PEG_Conn.Database.ToString
                    Dim Dem_Name As String = MainForm.DEM_Conn.Database.ToString
                    If result.ToString = Peg_Name Or result.ToString = Dem_Name Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Η βάση που επιλέξατε προς διαγραφή, χρησιμοποιείται. Δεν μπορείτε να την διαγράψετε.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    If DevExpress.XtraEditors.XtraMessageBox.Show("Θέλετε να διαγράψετε την Data Base με όνομα [" & result.ToString & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        ' A second, stronger confirmation is required before the irreversible
                        ' DROP; answering No to either box ends the method with no change.
                        If DevExpress.XtraEditors.XtraMessageBox.Show("ΠΡΟΣΟΧΗ. Η κίνηση είναι αμετάκλητη." & vbCrLf & "Θέλετε να διαγράψετε την Data Base με όνομα [" & result.ToString & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
                            SplashScreenManager1.SetWaitFormDescription("Διαγραφή Data Base σε εξέλιξη...")
                            Application.DoEvents()

                            Dim With_Port_Str As String = "User Id=" & TXT_DB_User.Text & ";Password=" & TXT_DB_Pass.Text & ";Host=" & TXT_DB_Host.Text & ";Port=" & TXT_DB_Port.Text
                            Using Connection As New MySql.Data.MySqlClient.MySqlConnection(With_Port_Str)
                            Dim CMD As MySql.Data.MySqlClient.MySqlCommand
                            Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader

                            Connection.Open()

                            ' The name is quoted as an identifier with backticks doubled, the same
                            ' way as the CREATE in BTN_Create_Database_Click.
                            CMD = New MySql.Data.MySqlClient.MySqlCommand("DROP DATABASE `" & result.ToString.Replace("`", "``") & "`;", Connection)
                            MyReader = CMD.ExecuteReader

                            Dim strres As String = ""

                            Do While MyReader.Read
                                strres = strres & MyReader.Item(0).ToString
                            Loop
                            Connection.Close()
                            End Using
                            ' The wait form is closed before the success box so the message is
                            ' visible; the Finally block then finds nothing left to close.
                            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                            DevExpress.XtraEditors.XtraMessageBox.Show("Η διαγραφή της Data Base [" & result.ToString & "] ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' The reconnect refreshes both lists so the dropped name is no longer
                            ' offered, and it also clears Ready_To_Save.
                            BTN_Check_Connection.PerformClick()
                        End If
                    End If

                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Δεν επιλέξατε Data Base προς διαγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε κάνει σύνδεση με τον MySQL Server. ", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Create_Database_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' Exports one chosen database to an .sql file through Fr_DB_Export. An empty return string
    ''' counts as success, and any other text is shown as the error.
    ''' </summary>
    Private Sub BTN_Backup_One_Click(sender As Object, e As EventArgs) Handles BTN_Backup.Click
        Try
            If Connected_To_Server Then

                Dim DataBaseCombo As New ComboBoxEdit
                DataBaseCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                For Each Database In LB_DEM.Items
                    DataBaseCombo.Properties.Items.Add(Database)
                Next
                Dim Args As XtraInputBoxArgs = New XtraInputBoxArgs()
                Args.Caption = "Data Base Backup"
                Args.Prompt = "Επιλογή Data Base:"
                Args.Editor = DataBaseCombo
                Args.DefaultButtonIndex = 0
                Dim result As Object = XtraInputBox.Show(Args)

                If result IsNot Nothing Then
                    Dim saveBackup As DevExpress.XtraEditors.XtraSaveFileDialog = New DevExpress.XtraEditors.XtraSaveFileDialog
                    saveBackup.Filter = "SQL Script Files (.sql)|*.sql"
                    saveBackup.Title = "Αποθήκευση Αρχείου"
                    saveBackup.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                    ' With AddExtension and the .sql filter, a file name typed without an
                    ' extension gets .sql added. The suggested name is the database name followed
                    ' by "_Backup".
                    saveBackup.AddExtension = True
                    saveBackup.FileName = result.ToString & "_Backup"
                    If saveBackup.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                        ' The server connection string carries no database. The database name and
                        ' the full target path are passed to Fr_DB_Export as separate arguments.
                        Dim Export_Result As String = Fr_DB_Export("User Id=" & TXT_DB_User.Text & ";Password=" & TXT_DB_Pass.Text & ";Host=" & TXT_DB_Host.Text & ";Port=" & TXT_DB_Port.Text, result.ToString, saveBackup.FileName)
                        If Export_Result = "" Then
                            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Το Backup της DataBase [" & result.ToString & "] Ολοκληρώθηκε επιτυχώς", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Το Backup της DataBase [" & result.ToString & "] δεν ολοκληρώθηκε." & vbCrLf & vbCrLf & "Σφάλμα: " & Export_Result, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If

                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Δεν επιλέξατε Data Base.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε κάνει σύνδεση με τον MySQL Server. ", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Create_Database_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult, so a caller using ShowDialog gets Cancel and nothing is
    ''' saved.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form disposes itself once closed, so its controls and the values in them are not kept
    ''' after it has been shown.
    ''' </summary>
    Private Sub Settings_DataBase_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub
End Class
