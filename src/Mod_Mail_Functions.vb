Imports System.Net.Mail
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors
Imports System.Net
Module Mod_Mail_Functions

    ''' <summary>
    ''' Sends one HTML message and returns a status text: the success text only when the send
    ''' completes, otherwise the failure text plus a reason. Every path, early exits included,
    ''' reaches the my_exit block, which may log the attempt and shows an alert for any result other
    ''' than success.
    ''' </summary>
    Public Function Send_Email(ID As Integer, Synallassomenos_ID As String, Synallassomenos_Type As String, To_Address As String, To_Address_CC As String, Subject As String, Body_Filename As String, Attachment_FileName As String) As String
        'Δημιουργία αντικειμένου Mail Settings
        Dim mySETTINGS As List(Of String) = Mail_Server_Settings_Load(ID)

        ' The failure text is the default. Early exits append ". " and a reason, and only a
        ' completed send replaces it with the success text.
        Send_Email = "Αποτυχημένη Αποστολή"
        Dim RTB_BODY As New RichEditControl
        Dim mymail As Net.Mail.MailMessage = Nothing
        Dim smtp As SmtpClient = Nothing

        Try
            'Εάν η διεύθυνση αποστολής είναι κενή τότε
            If To_Address = "" Then
                Send_Email &= ". Η διεύθυνση αποστολής είναι κενή."
                ' A GoTo out of the Try still runs the Finally, so the editor control is disposed
                ' on every exit. A Nothing address also takes this branch, since the VB string =
                ' treats Nothing as empty.
                GoTo my_exit
            End If

            'Create an array from ";" separated string with trimming any leading or trailing spaces
            Dim To_addresss() As String = To_Address.Trim.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)

            'Έλεγξε αν τα mail που έχουν οριστεί είναι σωστά "Format"
            For Each t_adds In To_addresss
                ' Constructing MailAddress throws FormatException for a malformed entry, and the
                ' general Catch turns that into the failure text with the error message. The
                ' object itself is discarded.
                Dim ValidateEmailInstance As New System.Net.Mail.MailAddress(t_adds)
            Next
            ' Unlike the To list, the CC list has no empty check, so an empty string simply adds
            ' no CC, while Nothing throws in Trim and reaches the general Catch.
            Dim CC_adresses() As String = To_Address_CC.Trim.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            For Each cc_adds In CC_adresses
                Dim ValidateEmailInstance As New System.Net.Mail.MailAddress(cc_adds)
            Next

            'Εάν δεν υπάρχει filename για το text του body τότε
            If Body_Filename = "" Then
                Send_Email &= ". Το μήνυμα είναι κενό. Δεν έχετε ορίσει αρχείο για το κείμενο του μηνύματος."
                GoTo my_exit
            End If

            'Εάν υπάρχει το αρχείο για το κείμενο του μηνύματος τότε
            If Check_File_Exists(Body_Filename) = True Then
                RTB_BODY.LoadDocument(Body_Filename)
            Else
                Send_Email &= ". Δεν βρέθηκε το αρχείο για το κείμενο του μηνύματος [" & Body_Filename & "]"
                GoTo my_exit
            End If

            'Δημιουργία Mail Object
            mymail = New Net.Mail.MailMessage() With {.IsBodyHtml = True, .From = New Net.Mail.MailAddress(mySETTINGS(1).ToString, mySETTINGS(2).ToString), .Subject = Subject, .Body = RTB_BODY.HtmlText}
            ' Settings index 1 and 2 give the sender address and display name. The Using disposes
            ' the attachment collection, releasing any attached file, even when the GoTo below
            ' leaves early.
            Using mymail.Attachments

            'Εάν το Attachment_Filename δεν είναι κενό τότε
            If Attachment_FileName <> "" Then
                'Εάν υπάρχει το αρχείο επισύναψης τότε
                If Check_File_Exists(Attachment_FileName) = True Then
                    'Πρόσθεσε το attachment
                    mymail.Attachments.Add(New Attachment(Attachment_FileName))
                Else
                    Send_Email &= ". Δεν βρέθηκε το αρχείο επισύναψης [" & Attachment_FileName & "]"
                    GoTo my_exit
                End If
            End If

            'Πρόσθεσε όλα τα mail στην MailMessage
            For i As Integer = 0 To To_addresss.Count - 1
                mymail.To.Add(To_addresss(i).Trim)
            Next

            For i As Integer = 0 To CC_adresses.Count - 1
                mymail.CC.Add(CC_adresses(i).Trim)
            Next

            'Δημιουργία αντικειμένου SMTP Client
            smtp = New SmtpClient() With {.Host = mySETTINGS(5).ToString, .Port = CType(mySETTINGS(6), Integer), .Credentials = New NetworkCredential(mySETTINGS(3).ToString, mySETTINGS(4).ToString)}

            'Check if enabled encryption
            If mySETTINGS(7).ToString = "SSL/TLS" Or mySETTINGS(7).ToString = "START TLS" Then
                ' Settings 5 to 7 give the host, port and encryption label, and index 3 and 4 are
                ' the user name and password used by both clients. Any label other than the two
                ' matched here sends without encryption.
                smtp.EnableSsl = True
            End If
            'Αποστολή μηνύματος (SSL/TLS: κρυπτογράφηση από τη σύνδεση, που ο SmtpClient δεν κάνει)
            If mySETTINGS(7).ToString = "SSL/TLS" Then
                Using ssl_smtp As New MailKit.Net.Smtp.SmtpClient()
                    ' SslOnConnect starts TLS before the SMTP exchange. Converting the MailMessage
                    ' keeps its recipients, HTML body and attachments.
                    ssl_smtp.Connect(smtp.Host, smtp.Port, MailKit.Security.SecureSocketOptions.SslOnConnect)
                    ssl_smtp.Authenticate(mySETTINGS(3).ToString, mySETTINGS(4).ToString)
                    ssl_smtp.Send(MimeKit.MimeMessage.CreateFromMailMessage(mymail))
                    ssl_smtp.Disconnect(True)
                End Using
            Else
                smtp.Send(mymail)
            End If
            End Using

            Send_Email = "Επιτυχημένη Αποστολή"

        Catch ex As System.Net.Mail.SmtpException
            ' Only System.Net.Mail failures land here with their status code; errors from the
            ' MailKit path are other types and fall to the general Catch.
            Send_Email = "Αποτυχημένη Αποστολή. (SMTP Exception)." & vbCrLf & "Σφάλμα: " & CType(ex.StatusCode, Integer) & " " & ex.Message
        Catch ex As Exception
            Send_Email = "Αποτυχημένη Αποστολή." & vbCrLf & "Σφάλμα: " & ex.Message
        Finally
            If mymail IsNot Nothing Then mymail.Dispose()
            If smtp IsNot Nothing Then smtp.Dispose()
            RTB_BODY.Dispose()
        End Try

        'Check if its to saved at the send_to_logs_TBL
my_exit:    Try


            If Synallassomenos_Type <> "" Then
                ' A log row is written only when a type is given. For the body and the attachment,
                ' only the name after the last backslash is kept, so "C:\mail\offer.rtf" is stored
                ' as "offer.rtf". The failure prefix followed by ". " is stripped, so an early
                ' exit logs just its reason. A caught error, whose prefix ends in "." and a line
                ' break, is stored whole. The columns from remdate onward take their values from
                ' GET_REM_For_ERP_Insert.
                Dim SQL_Str As String = "INSERT INTO [DEM_DB].Send_To_Logs
                    (type, ID_Synallasomenou, Synallassomenos_Type, email_to, email_cc, email_subject, email_body, email_attachment, email_result, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'1', 
'" & EscapeSTR(Synallassomenos_ID) & "', 
'" & EscapeSTR(Synallassomenos_Type) & "', 
'" & EscapeSTR(To_Address) & "', 
'" & EscapeSTR(To_Address_CC) & "', 
'" & EscapeSTR(Subject) & "', 
'" & EscapeSTR(If(Body_Filename <> "", Body_Filename.Split({"\"c}, StringSplitOptions.RemoveEmptyEntries).Last, "")) & "', 
'" & EscapeSTR(If(Attachment_FileName <> "", Attachment_FileName.Split({"\"c}, StringSplitOptions.RemoveEmptyEntries).Last, "")) & "', 
'" & EscapeSTR(Send_Email.Replace("Αποτυχημένη Αποστολή. ", "")) & "', 
" & GET_REM_For_ERP_Insert() & ")"

                DATABASE_UPDATE(SQL_Str)
            End If

            ' The alert appears for every outcome except success, whether or not a log row was
            ' written.
            If Send_Email.Contains("Επιτυχημένη Αποστολή") = False Then
                ' An AutoFormDelay of 100000 ms keeps the alert for 100 seconds, and plain-text
                ' mode shows the addresses and error message literally.
                Dim myAlert As New AlertControl With {.AllowHotTrack = False, .AllowHtmlText = False, .AutoFormDelay = 100000, .AutoHeight = True}
                RemoveHandler myAlert.FormLoad, AddressOf Mail_Alert_FormLoad
                AddHandler myAlert.FormLoad, AddressOf Mail_Alert_FormLoad
                myAlert.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                myAlert.AppearanceCaption.ForeColor = Color.DeepSkyBlue
                myAlert.AppearanceCaption.Font = New Font("Tahoma", 12, FontStyle.Bold)
                myAlert.AppearanceText.Font = New Font("Tahoma", 9, FontStyle.Regular)
                myAlert.AppearanceText.ForeColor = Color.Yellow
                myAlert.Show(MainForm, "Αναφορά Email (" & Date.Now.ToString("HH:mm:ss") & ")", "Προς: " & To_Address & vbNewLine & "Κοινοποίηση: " & To_Address_CC & vbNewLine & Send_Email, My.Resources.cancel_16x16)
            End If

        Catch ex As Exception
            ' An error while logging or showing the alert only raises this box. The function still
            ' returns the status already held in Send_Email, so a completed send is still reported
            ' as a success.
            XtraMessageBox.Show("Σφάλμα κατά την προσπάθεια αποστολής E-mail." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function


    Private Sub Mail_Alert_FormLoad(sender As Object, e As AlertFormLoadEventArgs)
        ' Each alert form is enlarged to 640 by 480 so that long recipient lists and error
        ' messages fit.
        e.AlertForm.Size = New Size(640, 480)
    End Sub

End Module
