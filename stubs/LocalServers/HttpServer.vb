' Stand-in for three HTTP servers the program calls, told apart by the request:
'  - the SMS gateway (Mod_SMS_Functions.Send_SMS): a GET whose query holds auth_key=…&id=…&from=…&to=…&text=…;
'    answers "OK;<id>" or "Σφάλμα: <text>" and keeps each message as <out>/sms/<id>.txt;
'  - the tax-number SOAP service (Mod_Taxis_Functions.Taxis_Execute): any POST; answers from the registry
'    file (taxis-registry.xml) in the reply elements the program reads, or with error_descr;
'  - the update server's file downloads (Mod_Update_Functions): any other GET serves a file of update-root.
Module HttpServer

    Private Counter As Integer

    Public Sub Handle(c As Conn)
        Dim request = c.ReadLine(Latin1)
        If request Is Nothing Then Return
        Dim parts = request.Split(" "c)
        If parts.Length < 2 Then Return
        Dim method = parts(0).ToUpperInvariant(), target = parts(1)
        Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Do
            Dim h = c.ReadLine(Latin1)
            If String.IsNullOrEmpty(h) Then Exit Do
            Dim i = h.IndexOf(":"c)
            If i > 0 Then headers(h.Substring(0, i).Trim()) = h.Substring(i + 1).Trim()
        Loop
        If headers.ContainsKey("Expect") Then c.Send("HTTP/1.1 100 Continue" & vbCrLf, Latin1)
        Dim body As Byte() = {}
        If headers.ContainsKey("Content-Length") Then body = c.ReadBytes(CInt(headers("Content-Length")))

        Dim q = target.IndexOf("?"c)
        Dim urlPath = Uri.UnescapeDataString(If(q < 0, target, target.Substring(0, q)))
        Dim query = If(q < 0, "", target.Substring(q + 1))
        Dim status = "200 OK", contentType = "text/plain; charset=utf-8"
        Dim reply As Byte()
        If method = "POST" Then
            contentType = "application/soap+xml; charset=utf-8"
            reply = Encoding.UTF8.GetBytes(Taxis(Encoding.UTF8.GetString(body)))
        ElseIf query.Contains("auth_key=") Then
            reply = Encoding.UTF8.GetBytes(Sms(query) & vbCrLf)
        Else
            Dim file = OnDisk(Resolve("/", urlPath))
            If IO.File.Exists(file) Then
                contentType = "application/octet-stream"
                reply = IO.File.ReadAllBytes(file)
            Else
                status = "404 Not Found"
                reply = Encoding.UTF8.GetBytes("Not found: " & urlPath)
            End If
        End If
        Log("HTTP: " & method & " " & target & " -> " & status)
        ' HTTP/1.0, body ended by closing: Mono then frees the connection even when the caller never closes the
        ' response (Send_SMS), so later requests to the same host are not held up by its two-connection limit.
        c.Send("HTTP/1.0 " & status & vbCrLf & "Content-Type: " & contentType & vbCrLf & "Connection: close" & vbCrLf, Latin1)
        If method <> "HEAD" Then c.Stream.Write(reply, 0, reply.Length)
    End Sub

    ' The program's text is not URL-encoded; a value runs to the next "&".
    Private Function Sms(query As String) As String
        Dim p As New Dictionary(Of String, String)
        For Each pair In query.Split("&"c)
            Dim i = pair.IndexOf("="c)
            If i > 0 Then p(pair.Substring(0, i)) = Uri.UnescapeDataString(pair.Substring(i + 1))
        Next
        Dim value = Function(k As String) If(p.ContainsKey(k), p(k), "")
        If value("auth_key") <> Opt("sms-key", "local-sms-key") Then Return "Σφάλμα: Μη έγκυρο κλειδί πρόσβασης (auth_key)."
        If value("to") = "" OrElse Not value("to").All(AddressOf Char.IsDigit) Then Return "Σφάλμα: Μη έγκυρος αριθμός παραλήπτη."
        If value("text") = "" Then Return "Σφάλμα: Κενό μήνυμα."
        Dim id = Date.Now.ToString("yyyyMMddHHmmssfff") & Interlocked.Increment(Counter)
        File.WriteAllText(Path.Combine(OutDir, "sms", id & ".txt"),
                          "id=" & value("id") & vbLf & "from=" & value("from") & vbLf & "to=" & value("to") & vbLf & "text=" & value("text") & vbLf, New UTF8Encoding(False))
        Log("SMS: kept " & id & " to " & value("to"))
        Return "OK;" & id
    End Function

    ' Every element is written with an end tag: the program reads the node after each start tag as its value.
    Private Function Taxis(body As String) As String
        Dim result As String
        Try
            Dim req As New XmlDocument
            req.LoadXml(body)
            Dim value = Function(name As String)
                            Dim n = req.SelectSingleNode("//*[local-name()='" & name & "']")
                            Return If(n Is Nothing, "", n.InnerText.Trim())
                        End Function
            Dim afm = value("afm_called_for")
            Dim entry As XmlNode = Nothing
            If afm.Length = 9 AndAlso afm.All(AddressOf Char.IsDigit) Then
                Dim reg As New XmlDocument
                reg.Load(RegistryFile)
                entry = reg.SelectSingleNode("/registry/entry[basic_rec/afm='" & afm & "']")
            End If
            If value("Username") <> Opt("taxis-user", "taxis-local") OrElse value("Password") <> Opt("taxis-pass", "taxis-local-pass") Then
                result = ErrorRec("AUTH_FAILED", "Αποτυχία πιστοποίησης: λάθος όνομα χρήστη ή κωδικός.")
            ElseIf entry Is Nothing Then
                result = ErrorRec("AFM_NOT_FOUND", "Ο Α.Φ.Μ. " & afm & " δεν βρέθηκε στο μητρώο.")
            Else
                result = String.Concat(entry.ChildNodes.OfType(Of XmlElement)().Select(AddressOf Element))
            End If
        Catch ex As XmlException
            result = ErrorRec("BAD_REQUEST", "Μη έγκυρο αίτημα: " & ex.Message)
        End Try
        Log("Taxis: " & If(result.Contains("<error_descr>"), "error", "found"))
        Return "<?xml version=""1.0"" encoding=""UTF-8""?><env:Envelope xmlns:env=""http://www.w3.org/2003/05/soap-envelope""><env:Header></env:Header><env:Body>" &
               "<srvc:rgWsPublic2AfmMethodResponse xmlns:srvc=""http://rgwspublic2/RgWsPublic2Service"" xmlns=""http://rgwspublic2/RgWsPublic2""><srvc:result><rg_ws_public2_result_rtType>" &
               "<call_seq_id>" & Interlocked.Increment(Counter) & "</call_seq_id>" & result &
               "</rg_ws_public2_result_rtType></srvc:result></srvc:rgWsPublic2AfmMethodResponse></env:Body></env:Envelope>"
    End Function

    Private Function ErrorRec(code As String, descr As String) As String
        Return "<error_rec><error_code>" & code & "</error_code><error_descr>" & Security.SecurityElement.Escape(descr) & "</error_descr></error_rec>"
    End Function

    Private Function Element(e As XmlElement) As String
        Dim children = e.ChildNodes.OfType(Of XmlElement)().ToList()
        Dim inner = If(children.Count = 0, Security.SecurityElement.Escape(e.InnerText.Trim()), String.Concat(children.Select(AddressOf Element)))
        Return "<" & e.LocalName & ">" & inner & "</" & e.LocalName & ">"
    End Function

End Module
