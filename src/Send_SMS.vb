''' <summary>
''' A dialog that shows a recipient number and message, lets each be unlocked for editing, and
''' counts the message's characters. On OK it hides, sends through Mod_SMS_Functions.Send_SMS using
''' the caller-set Synallassomenos_ID and Synallassomenos_Type, then closes. Send failures are
''' reported in a message box.
''' </summary>
Public Class Send_SMS

    ''' <summary>
    ''' Set by the caller before showing the dialog; only the value "Ypoloipa_Pelatwn" causes the
    ''' send result to be passed back.
    ''' </summary>
    Public Call_From As String
    Public Synallassomenos_ID As String = ""
    Public Synallassomenos_Type As String = ""

    Private Sub Send_SMS_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub BTN_Edit_SMS_Number_Click(sender As Object, e As EventArgs) Handles BTN_Edit_SMS_Number.Click
        TXT_SMS_To.ReadOnly = False
    End Sub

    Private Sub BTN_Edit_SMS_Message_Click(sender As Object, e As EventArgs) Handles BTN_Edit_SMS_Message.Click
        TXT_SMS_Message.ReadOnly = False
    End Sub

    Private Sub TXT_SMS_Message_TextChanged(sender As Object, e As EventArgs) Handles TXT_SMS_Message.TextChanged
        ' Counts every character, so a 160-character message shows "160".
        TXT_SMS_Chars.Text = TXT_SMS_Message.Text.Length.ToString
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Me.Hide()

        Try
            Dim result As String = Mod_SMS_Functions.Send_SMS(Synallassomenos_ID, Synallassomenos_Type, TXT_SMS_To.Text, TXT_SMS_Message.Text)
            ' Any other value, including Nothing, leaves the result unused.
            If Call_From = "Ypoloipa_Pelatwn" Then
                Ypoloipa_Pelatwn.Send_Result = result
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & Chr(13) & Chr(10) &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Closed as Send_Email is after sending: hiding alone ends the dialog but leaves it undisposed
        ' (and under Mono leaves the calling window disabled).
        Me.Close()

    End Sub

    Private Sub Send_SMS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, so the form cannot be shown again afterwards.
        Me.Dispose()
    End Sub
End Class
