' Sends one SMS text to each number in a semicolon-separated list, using a web request whose URL
' is built from the stored SMS server settings. After each attempt it records and reports the
' outcome. For every number a result text is set, optionally written as a row of
' DEM_DB.send_to_logs, and shown in a DevExpress alert when it is not a success.
' Mail_Alert_FormLoad is attached to each alert to size its window, and the caller receives only
' the last number's result.
Imports SelteVel_ERP_Manager.Mod_Check_Settings
Imports SelteVel_ERP_Manager.Mod_Functions

Module Mod_SMS_Functions
    Public Function Send_SMS(Synallassomenos_ID As String, Synallassomenos_Type As String, SMS_Number As String, SMS_Message As String) As String
        Dim SMS_Server_Settings As List(Of String) = SMS_Server_Settings_Load()
        Dim Send_Result As String = "Αποτυχημένη Αποστολή."
        Dim TransID As String = ""
        ' Empty pieces are dropped, so "6912345678;;6987654321" yields two numbers. A piece made
        ' only of spaces is kept and later trimmed to empty.
        Dim Arithmoi() As String = SMS_Number.Split(New String() {";"}, StringSplitOptions.RemoveEmptyEntries)
        ' With no numbers at all the loop still runs once, so the empty-number result is produced,
        ' logged and alerted.
        If Arithmoi.Length = 0 Then Arithmoi = {" "}

        For i As Integer = 0 To Arithmoi.Length - 1
            ' Both values are reset for each number, so a previous number's outcome never leaks
            ' into this one's log row or alert.
            Send_Result = "Αποτυχημένη Αποστολή."
            TransID = ""
            Try
                SMS_Number = Arithmoi(i).ToString.Trim
                If SMS_Number = "" Then
                    Send_Result = "Αποτυχημένη Αποστολή. Ο αριθμός αποστολής SMS είναι κενός."
                ElseIf SMS_Message = "" Then
                    Send_Result = "Αποτυχημένη Αποστολή. Το μήνυμα αποστολής SMS είναι κενό."
                Else
                    ' Only ten-character numeric numbers that begin with 69 are sent. For example,
                    ' 2101234567 passes the length check but is reported as a wrong number.
                    If SMS_Number.Length = 10 And IsNumeric(SMS_Number) Then
                        If SMS_Number.Substring(0, 2) = "69" Then

                            ' The id is twelve date-time digits followed by the unpadded
                            ' millisecond, so it is 13 to 15 characters long.
                            TransID = Date.Now.ToString("yyMMddHHmmss") & Date.Now.Millisecond
                            '=== Executing SMS.
                            Dim postData As String = SMS_Server_Settings(1).ToString &
                                                     "auth_key=" & SMS_Server_Settings(3).ToString &
                                                     "&id=" & TransID &
                                                     "&from=" & SMS_Server_Settings(2).ToString &
                                                     "&to=" & SMS_Number &
                                                     "&text=" & System.Uri.EscapeDataString(SMS_Message)
                            ' Settings element 1 starts the URL, with auth_key taken from element
                            ' 3 and the sender from element 2. Only the message text is
                            ' URL-escaped.
                            Dim webReq As System.Net.WebRequest = System.Net.WebRequest.Create(postData)
                            Dim response As String
                            Using webResp As System.Net.WebResponse = webReq.GetResponse()
                                Using objStream As System.IO.StreamReader = New System.IO.StreamReader(webResp.GetResponseStream())
                                    response = objStream.ReadToEnd()
                                End Using
                            End Using

                            ' The length guards keep Substring from throwing on short replies. A
                            ' reply that starts with "OK;" marks success.
                            If response.Length > 2 Then
                                If response.Substring(0, 3) = "OK;" Then
                                    Send_Result = "Επιτυχημένη Αποστολή"
                                End If
                            End If

                            If response.Length > 6 Then
                                If response.Substring(0, 7) = "Σφάλμα:" Then
                                    ' Substring(8, Length - 10) drops the first eight characters
                                    ' and the last two, so a 20-character reply contributes its
                                    ' characters 8 to 17.
                                    Send_Result = "Αποτυχημένη Αποστολή. (" & response.Substring(8, response.Length - 10) & ")" & vbNewLine
                                End If
                            End If
                        Else
                            Send_Result = "Αποτυχημένη Αποστολή. Ο αριθμός [" & SMS_Number & "] είναι λανθασμένος."
                        End If
                    Else
                        Send_Result = "Αποτυχημένη Αποστολή. Ο αριθμός [" & SMS_Number & "] έχει λάνθασμένο αριθμό ψηφίων."
                    End If
                End If
            Catch ex As Exception
                ' Any exception while sending, such as a failed web request, becomes the failure
                ' text with the exception message, and the loop goes on.
                Send_Result = "Αποτυχημένη Αποστολή." & vbNewLine & " Σφάλμα: " & ex.Message
            End Try
            Try

                ' A log row is written only when Synallassomenos_Type is non-empty. The row stores
                ' type '2', the message with the euro sign stripped, and the result without its
                ' leading failure prefix.
                If Synallassomenos_Type <> "" Then
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].send_to_logs
                    (type, ID_Synallasomenou, Synallassomenos_Type, " &
                                    "sms_to, sms_message, sms_transmit_id, sms_result, " &
                                    "remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'2', 
'" & EscapeSTR(Synallassomenos_ID) & "', 
'" & EscapeSTR(Synallassomenos_Type) & "', 
'" & EscapeSTR(SMS_Number) & "', 
'" & EscapeSTR(SMS_Message).Replace("€", "") & "', 
'" & EscapeSTR(TransID) & "', 
'" & EscapeSTR(Send_Result.Replace("Αποτυχημένη Αποστολή. ", "")) & "', 
" & GET_REM_For_ERP_Insert() & ")")
                End If

                ' Every number whose result lacks the success text gets its own alert, including
                ' empty or malformed numbers.
                If Not Send_Result.Contains("Επιτυχημένη Αποστολή") Then
                    ' Create an instance of AlertControl.
                    Dim alertControl As New DevExpress.XtraBars.Alerter.AlertControl()

                    alertControl.AllowHotTrack = False
                    alertControl.AllowHtmlText = False
                    ' AutoFormDelay is in milliseconds, so the alert stays up for 100 seconds.
                    alertControl.AutoFormDelay = 100000
                    alertControl.AutoHeight = True

                    ' Removing the handler before adding it keeps exactly one FormLoad
                    ' subscription on the control.
                    RemoveHandler alertControl.FormLoad, AddressOf Mail_Alert_FormLoad
                    AddHandler alertControl.FormLoad, AddressOf Mail_Alert_FormLoad

                    System.Windows.Forms.Application.DoEvents()

                    ' Specify text attributes.
                    alertControl.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    alertControl.AppearanceCaption.ForeColor = Color.DeepSkyBlue
                    alertControl.AppearanceCaption.Font = New Font("Tahoma", 12, FontStyle.Bold)
                    alertControl.AppearanceText.Font = New Font("Tahoma", 9, FontStyle.Regular)
                    alertControl.AppearanceText.ForeColor = Color.Yellow

                    ' Display alert window.
                    alertControl.Show(MainForm, "Αναφορά SMS (" & Date.Now.ToString("HH:mm:ss") & ")", "Προς: " & SMS_Number & vbNewLine & Send_Result, My.Resources.cancel_16x16)
                End If
            Catch ex As Exception
                ' A failure while logging or showing the alert is shown in a message box, and the
                ' loop continues with the next number.
                DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα κατά την προσπάθεια αποστολής SMS." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
        ' Only the last number's result is returned; the earlier results survive only in the log
        ' rows and alerts.
        Return Send_Result
    End Function

    ''' <summary>
    ''' Runs as each alert form raised by Send_SMS loads and sets its window to 640 by 480 pixels.
    ''' </summary>
    Private Sub Mail_Alert_FormLoad(sender As Object, e As DevExpress.XtraBars.Alerter.AlertFormLoadEventArgs)
        CType(e.AlertForm, System.Windows.Forms.Form).Size = New Size(640, 480)
    End Sub

End Module
