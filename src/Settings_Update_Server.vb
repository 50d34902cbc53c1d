''' <summary>
''' A settings dialog for the update server, with fields for address, two product paths, user,
''' password and auto-update. It loads values from Update_Server_Settings_Load, can fill in
''' defaults, tests both paths through Get_New_Ver and saves through Update_Server_Settings_Save.
''' The Success_Connection flag links these steps: editing any connection field clears it, a
''' successful check sets it, and OK saves only while it is set.
''' </summary>
Public Class Settings_Update_Server

    Dim Success_Connection As Boolean = False

    Private Sub Settings_Update_Server_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Dim Update_Config As List(Of String) = Update_Server_Settings_Load()

            ' Indexes 0 to 5 follow the order written by BTN_OK_Click. A list shorter than six
            ' entries throws, which the Catch reports, and fields already filled keep their
            ' values.
            TXT_Srv_Address.Text = Update_Config(0).ToString
            TXT_Srv_Path_ERP_Manager.Text = Update_Config(1).ToString
            TXT_Srv_Path_B2B_Connector.Text = Update_Config(2).ToString
            TXT_Srv_User.Text = Update_Config(3).ToString
            TXT_Srv_Pass.Text = Update_Config(4).ToString
            ' The stored string, such as "True" from Boolean.ToString, is converted implicitly to
            ' Boolean. Text that cannot convert throws and is reported by the Catch.
            CHK_Auto_Update.Checked = Update_Config(5).ToString

        Catch ex As Exception

            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Άγνωστο σφάλμα κατά την ανάγνωση δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub BTN_AutoComplete_Click(sender As Object, e As EventArgs) Handles BTN_AutoComplete.Click

        Dim ProgramVersion() As String = My.Application.Info.Version.ToString.Split(".")

        TXT_Srv_Address.Text = "updates.example"
        TXT_Srv_Path_ERP_Manager.Text = "ERP Manager" & If(ProgramVersion(0) = "", "", "\v" & ProgramVersion(0).ToString)
        TXT_Srv_Path_B2B_Connector.Text = "B2B Connector\v1"
        TXT_Srv_User.Text = "updates"
        TXT_Srv_Pass.Text = "<UPDATE_SERVER_PASSWORD>"

    End Sub

    ''' <summary>
    ''' Any change to the connection values makes the last check stale. The auto-update checkbox is
    ''' not in this list, so toggling it needs no new check.
    ''' </summary>
    Private Sub TXT_Srv_Address_EditValueChanged(sender As Object, e As EventArgs) Handles TXT_Srv_Address.EditValueChanged, TXT_Srv_Path_ERP_Manager.EditValueChanged, TXT_Srv_Path_B2B_Connector.EditValueChanged, TXT_Srv_User.EditValueChanged, TXT_Srv_Pass.EditValueChanged

        Success_Connection = False

    End Sub

    Private Sub BTN_Check_Connection_Click(sender As Object, e As EventArgs) Handles BTN_Check_Connection.Click

        Dim ErrorMessage As String = ""
        ' The flag starts as True and either failure clears it. Both checks always run, so the
        ' error text can hold both messages, one per line.
        Success_Connection = True

        Try

            Get_New_Ver(TXT_Srv_Address.Text, TXT_Srv_Path_ERP_Manager.Text, TXT_Srv_User.Text, TXT_Srv_Pass.Text)

        Catch ex As Exception

            Success_Connection = False
            ErrorMessage = ex.Message

        End Try

        Try

            Get_New_Ver(TXT_Srv_Address.Text, TXT_Srv_Path_B2B_Connector.Text, TXT_Srv_User.Text, TXT_Srv_Pass.Text)

        Catch ex As Exception

            Success_Connection = False
            ErrorMessage = ErrorMessage & vbNewLine & ex.Message

        End Try

        If Success_Connection Then

            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Επιτυχής Σύνδεση με Update Server.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Αποτυχία Σύνδεσης με Update Server." & vbNewLine & vbNewLine & "Σφάλμα: " & ErrorMessage, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        ' Saving is blocked until a check succeeds with the values as they are now.
        If Success_Connection = False Then

            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν επιτρέπεται η αποθήκευση. Εκτελέστε έλεγχο ρυθμίσεων.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            Try

                Update_Server_Settings_Save(New List(Of String) From {TXT_Srv_Address.Text, TXT_Srv_Path_ERP_Manager.Text, TXT_Srv_Path_B2B_Connector.Text, TXT_Srv_User.Text, TXT_Srv_Pass.Text, CHK_Auto_Update.Checked.ToString})

                Me.DialogResult = DialogResult.OK
                Me.Close()

            Catch ex As Exception

                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Άγνωστο σφάλμα κατά την αποθήκευση δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    Private Sub Settings_Update_Server_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form is disposed once it closes, so each time the dialog is shown it needs a new
        ' instance.
        Me.Dispose()
    End Sub

    Private Sub BTN_Show_Pass_MouseDown(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseDown
        ' The password shows only while the button is held down, and MouseUp masks it again.
        TXT_Srv_Pass.Properties.PasswordChar = ""
    End Sub

    Private Sub BTN_Show_Pass_MouseUp(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseUp
        TXT_Srv_Pass.Properties.PasswordChar = "*"
    End Sub

End Class
