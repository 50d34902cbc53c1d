Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

''' <summary>
''' Dialog that edits the Taxis connection settings. Saving is gated by Success_Connection, which a
''' successful test sets and any edit to the four fields clears, so OK stores only values that
''' passed a test after their last edit.
''' </summary>
Public Class Settings_Taxis

    Dim Taxis_Settings As New List(Of String)
    ''' <summary>
    ''' Starts False, so OK is refused until BTN_Check_Connection succeeds with the current field
    ''' values.
    ''' </summary>
    Dim Success_Connection As Boolean = False


    Private Sub Settings_Taxis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The list is read by position: index 0 is the address, 2 the VAT number, 3 the
            ' username and 4 the password, and index 1 is not used here. A shorter list throws and
            ' ends in the error message below, leaving the remaining fields unfilled.
            Taxis_Settings = Taxis_Settings_Load()


            TXT_Address.Text = Taxis_Settings(0).ToString
            TXT_AFM.Text = Taxis_Settings(2).ToString
            TXT_Username.Text = Taxis_Settings(3).ToString
            TXT_Password.Text = Taxis_Settings(4).ToString

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Settings_Taxis_Load)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Check_Connection_Click(sender As Object, e As EventArgs) Handles BTN_Check_Connection.Click
        Try

            Dim Test_Result As New List(Of String)

            ' The values typed in the form are tested, not the stored ones, so a test can run
            ' before anything is saved.
            Test_Result = Taxis_Execute(TXT_AFM.Text, True, TXT_Address.Text, "", TXT_AFM.Text, TXT_Username.Text, TXT_Password.Text)

            ' An empty first entry means success; otherwise entries 0 and 1 are shown together as
            ' the error text.
            If Test_Result(0).ToString = "" Then
                Success_Connection = True
                XtraMessageBox.Show(Me, "Επιτυχής Σύνδεση με Taxis.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                Success_Connection = False
                XtraMessageBox.Show(Me, Test_Result(0).ToString & vbNewLine & Test_Result(1).ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Check_Connection_Click)." & vbCrLf &
                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' An exception during the test also counts as a failed test, so OK stays blocked.
            Success_Connection = False
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        If Success_Connection = False Then
            XtraMessageBox.Show("Δεν επιτρέπεται η αποθήκευση. Εκτελέστε έλεγχο ρυθμίσεων.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try

            ' Each typed value is escaped with MySqlHelper.EscapeString before it is placed inside
            ' single quotes. GET_REM_For_ERP_Update supplies more SET text that the WHERE clause
            ' directly follows, and only the row whose Type is 'Request' is changed.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_taxis SET 
VAT            = '" & MySqlHelper.EscapeString(TXT_AFM.Text) & "', 
Username       = '" & MySqlHelper.EscapeString(TXT_Username.Text) & "', 
Password       = '" & MySqlHelper.EscapeString(TXT_Password.Text) & "', 
Taxis_Address  = '" & MySqlHelper.EscapeString(TXT_Address.Text) & "', 
" + GET_REM_For_ERP_Update() +
"WHERE Type = 'Request'")

            ' Setting DialogResult closes the modal dialog with OK; if the update throws, this
            ' line is skipped and the dialog stays open.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub BTN_Show_Pass_MouseDown(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseDown
        ' Chr(0) as the password character turns masking off, so the password is readable only
        ' while the button is held; MouseUp restores the asterisk.
        TXT_Password.Properties.PasswordChar = Chr(0)
    End Sub

    Private Sub BTN_Show_Pass_MouseUp(sender As Object, e As MouseEventArgs) Handles BTN_Show_Pass.MouseUp
        TXT_Password.Properties.PasswordChar = "*".ToCharArray()(0)
    End Sub


    Private Sub BTN_AutoAdd_Address_Click(sender As Object, e As EventArgs) Handles BTN_AutoAdd_Address.Click
        ' Filling the address this way also raises EditValueChanged, which clears
        ' Success_Connection, so a new test is needed before saving.
        TXT_Address.Text = "https://www1.gsis.gr/wsaade/RgWsPublic2/RgWsPublic2"
    End Sub

    ' As with BTN_Show_Pass, the pressed state shows only while the button is held down.
    Private Sub BTN_AutoAdd_Address_MouseDown(sender As Object, e As MouseEventArgs) Handles BTN_AutoAdd_Address.MouseDown
        BTN_AutoAdd_Address.Appearance.BackColor = SystemColors.ControlDark
    End Sub

    Private Sub BTN_AutoAdd_Address_MouseUp(sender As Object, e As MouseEventArgs) Handles BTN_AutoAdd_Address.MouseUp
        BTN_AutoAdd_Address.Appearance.BackColor = SystemColors.Control
    End Sub

    ''' <summary>
    ''' One handler serves all four fields, and it also fires when Load fills them.
    ''' </summary>
    Private Sub TXT_Address_EditValueChanged(sender As Object, e As EventArgs) Handles TXT_Address.EditValueChanged, TXT_Username.EditValueChanged, TXT_Password.EditValueChanged, TXT_AFM.EditValueChanged
        'Ολα αυτά σημαίνουν ότι κάτι άλλαξε, οπότε για να πράξει πρέπει να αποθηκευτούν αυτά πρώτα ως δεδομένα που είναι δοκιμασμένα να τρέχουν.
        Success_Connection = False
    End Sub

    Private Sub Settings_Taxis_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposing on close frees the form, so this instance cannot be shown again once closed.
        Me.Dispose()
    End Sub
End Class
