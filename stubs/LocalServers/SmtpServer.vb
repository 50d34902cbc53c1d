' Stand-in for the SMTP server of the mail settings (m0_settings_mailserver rows 1 and 2) that
' Mod_Mail_Functions.Send_Email reaches through System.Net.Mail.SmtpClient. Plain SMTP only (settings type
' "Κανένα", so EnableSsl stays off); AUTH PLAIN/LOGIN is accepted with any credentials. Each message is kept
' as <out>/mail/<time>-<n>.eml, headed by X-Envelope-From / X-Envelope-To / X-Auth-User lines.
Module SmtpServer

    Private Counter As Integer

    Public Sub Handle(c As Conn)
        Dim from = "", authUser = ""
        Dim rcpts As New List(Of String)
        c.Send("220 localhost ESMTP LocalServers")
        Do
            Dim line = c.ReadLine(Latin1)
            If line Is Nothing Then Exit Do
            Dim sp = line.IndexOf(" "c)
            Dim verb = If(sp < 0, line, line.Substring(0, sp)).ToUpperInvariant()
            Dim arg = If(sp < 0, "", line.Substring(sp + 1).Trim())
            Select Case verb
                Case "EHLO"
                    ' SIZE is advertised, but DATA never checks a message against it, whereas a
                    ' standard SMTP server refuses a message over the limit with 552.
                    c.Send("250-localhost" & vbCrLf & "250-AUTH PLAIN LOGIN" & vbCrLf & "250-8BITMIME" & vbCrLf & "250 SIZE 52428800")
                Case "HELO"
                    c.Send("250 localhost")
                Case "AUTH"
                    Dim parts = arg.Split(" "c)
                    Select Case parts(0).ToUpperInvariant()
                        Case "PLAIN"
                            Dim fields = Decode(If(parts.Length > 1, parts(1), Ask(c, "334 "))).Split(ChrW(0))
                            authUser = If(fields.Length > 1, fields(1), "")
                        Case "LOGIN"
                            authUser = Decode(If(parts.Length > 1, parts(1), Ask(c, "334 VXNlcm5hbWU6")))
                            Ask(c, "334 UGFzc3dvcmQ6")
                        Case Else
                            c.Send("504 5.5.4 Unrecognized authentication type")
                            Continue Do
                    End Select
                    c.Send("235 2.7.0 Authentication successful")
                Case "MAIL"
                    from = Angle(arg)
                    rcpts.Clear()
                    c.Send("250 2.1.0 Ok")
                ' RCPT is accepted even before any MAIL, and no address is checked, whereas a
                ' standard SMTP server answers 503 to the wrong order and can reject unknown
                ' mailboxes.
                Case "RCPT"
                    rcpts.Add(Angle(arg))
                    c.Send("250 2.1.5 Ok")
                Case "DATA"
                    If rcpts.Count = 0 Then
                        c.Send("503 5.5.1 No recipients")
                        Continue Do
                    End If
                    c.Send("354 End data with <CR><LF>.<CR><LF>")
                    Dim msg As New StringBuilder
                    msg.Append("X-Envelope-From: " & from & vbCrLf & "X-Envelope-To: " & String.Join(", ", rcpts) & vbCrLf & "X-Auth-User: " & authUser & vbCrLf)
                    Do
                        Dim l = c.ReadLine(Latin1)
                        If l Is Nothing OrElse l = "." Then Exit Do
                        msg.Append(If(l.StartsWith(".."), l.Substring(1), l) & vbCrLf)
                    Loop
                    Dim name = Date.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Interlocked.Increment(Counter) & ".eml"
                    File.WriteAllText(Path.Combine(OutDir, "mail", name), msg.ToString(), Latin1)
                    Log("SMTP: kept " & name & " from " & from & " to " & String.Join(", ", rcpts))
                    rcpts.Clear()
                    c.Send("250 2.0.0 Ok: queued as " & name)
                Case "RSET"
                    from = ""
                    rcpts.Clear()
                    c.Send("250 2.0.0 Ok")
                Case "NOOP"
                    c.Send("250 2.0.0 Ok")
                Case "QUIT"
                    c.Send("221 2.0.0 Bye")
                    Exit Do
                Case Else
                    c.Send("502 5.5.2 Command not implemented")
            End Select
        Loop
    End Sub

    Private Function Ask(c As Conn, prompt As String) As String
        c.Send(prompt)
        Return c.ReadLine(Latin1)
    End Function

    Private Function Decode(base64 As String) As String
        Try
            Return Encoding.UTF8.GetString(Convert.FromBase64String(base64.Trim()))
        Catch ex As FormatException
            Return ""
        End Try
    End Function

    ' "FROM:<a@b> SIZE=1" gives "a@b".
    Private Function Angle(arg As String) As String
        Dim i = arg.IndexOf("<"c), j = arg.IndexOf(">"c)
        If i >= 0 AndAlso j > i Then Return arg.Substring(i + 1, j - i - 1)
        Return arg.Substring(arg.IndexOf(":"c) + 1).Trim()
    End Function

End Module
