' Stand-in for the update server's FTP side (Mod_FTP_Functions / Mod_Update_Functions, settings row
' m0_settings_updateserver): lists and serves the folder update-root read-only, passive mode only, after a
' login with the configured user and password. Paths may use "\" as the program builds them.
Module FtpServer

    Public Sub Handle(c As Conn)
        Dim cwd = "/", user = ""
        Dim loggedIn = False
        Dim pasv As TcpListener = Nothing
        c.Send("220 LocalServers FTP ready")
        Try
            Do
                Dim line = c.ReadLine(Encoding.UTF8)
                If line Is Nothing Then Exit Do
                Dim sp = line.IndexOf(" "c)
                Dim cmd = If(sp < 0, line, line.Substring(0, sp)).ToUpperInvariant()
                Dim arg = If(sp < 0, "", line.Substring(sp + 1))
                Log("FTP: " & If(cmd = "PASS", "PASS ***", line))
                If Not loggedIn AndAlso Not {"USER", "PASS", "QUIT", "SYST", "FEAT", "OPTS", "NOOP"}.Contains(cmd) Then
                    c.Send("530 Please login with USER and PASS")
                    Continue Do
                End If
                Select Case cmd
                    Case "USER"
                        user = arg
                        c.Send("331 Password required")
                    Case "PASS"
                        loggedIn = user = Opt("ftp-user", "updates") AndAlso arg = Opt("ftp-pass", "updates-local")
                        c.Send(If(loggedIn, "230 Logged in", "530 Login incorrect"))
                    Case "SYST"
                        c.Send("215 UNIX Type: L8")
                    Case "FEAT"
                        c.Send("211-Features:" & vbCrLf & " EPSV" & vbCrLf & " PASV" & vbCrLf & " SIZE" & vbCrLf & " MDTM" & vbCrLf & " UTF8" & vbCrLf & "211 End")
                    ' TYPE, MODE and STRU get 200 but change nothing, so RETR always sends the
                    ' file's bytes unchanged, whereas a standard FTP server converts line ends in
                    ' ASCII type.
                    Case "OPTS", "TYPE", "MODE", "STRU", "NOOP", "ALLO"
                        c.Send("200 OK")
                    Case "PWD", "XPWD"
                        c.Send("257 """ & cwd & """ is the current directory")
                    Case "CWD", "XCWD", "CDUP"
                        Dim target = Resolve(cwd, If(cmd = "CDUP", "..", arg))
                        If Directory.Exists(OnDisk(target)) Then
                            cwd = target
                            c.Send("250 Directory changed to " & cwd)
                        Else
                            c.Send("550 No such directory: " & target)
                        End If
                    Case "PASV", "EPSV"
                        If pasv IsNot Nothing Then pasv.Stop()
                        pasv = New TcpListener(IPAddress.Loopback, 0)
                        pasv.Start()
                        Dim port = CType(pasv.LocalEndpoint, IPEndPoint).Port
                        c.Send(If(cmd = "PASV", "227 Entering Passive Mode (127,0,0,1," & (port \ 256) & "," & (port Mod 256) & ")",
                                                "229 Entering Extended Passive Mode (|||" & port & "|)"))
                    Case "LIST", "NLST", "RETR"
                        ' LIST may carry options such as "-a" or "-l" before the path.
                        Dim pathArg = String.Join(" ", arg.Split(" "c).SkipWhile(Function(a) a.StartsWith("-")))
                        Dim data = Payload(cmd, OnDisk(Resolve(cwd, pathArg)))
                        If data Is Nothing Then
                            c.Send("550 No such file or directory")
                        ElseIf pasv Is Nothing Then
                            c.Send("425 Use PASV or EPSV first")
                        Else
                            c.Send("150 Opening data connection")
                            If pasv.Server.Poll(10000000, SelectMode.SelectRead) Then
                                Using d = pasv.AcceptTcpClient()
                                    d.GetStream().Write(data, 0, data.Length)
                                End Using
                                c.Send("226 Transfer complete")
                            Else
                                c.Send("425 No data connection")
                            End If
                            pasv.Stop()
                            pasv = Nothing
                        End If
                    Case "SIZE", "MDTM"
                        Dim file = OnDisk(Resolve(cwd, arg))
                        If IO.File.Exists(file) Then
                            c.Send("213 " & If(cmd = "SIZE", New FileInfo(file).Length.ToString(), IO.File.GetLastWriteTimeUtc(file).ToString("yyyyMMddHHmmss")))
                        Else
                            c.Send("550 No such file")
                        End If
                    Case "QUIT"
                        c.Send("221 Bye")
                        Exit Do
                    ' Every command not listed above gets 502, among them REST, STOR and DELE, so
                    ' downloads cannot resume and the folder cannot be changed, unlike a full FTP
                    ' server.
                    Case Else
                        c.Send("502 Command not implemented")
                End Select
            Loop
        Finally
            If pasv IsNot Nothing Then pasv.Stop()
        End Try
    End Sub

    ' The bytes to send on the data connection, or Nothing when the path does not exist.
    Private Function Payload(cmd As String, target As String) As Byte()
        If cmd = "RETR" Then Return If(File.Exists(target), File.ReadAllBytes(target), Nothing)
        Dim entries As IEnumerable(Of FileSystemInfo)
        If Directory.Exists(target) Then
            entries = New DirectoryInfo(target).GetFileSystemInfos().OrderBy(Function(f) f.Name, StringComparer.Ordinal)
        ElseIf File.Exists(target) Then
            entries = {New FileInfo(target)}
        Else
            Return Nothing
        End If
        Dim text As New StringBuilder
        For Each f In entries
            If cmd = "NLST" Then
                text.Append(f.Name & vbCrLf)
            Else
                Dim isDir = TypeOf f Is DirectoryInfo
                text.Append(If(isDir, "drwxr-xr-x", "-rw-r--r--") & " 1 ftp ftp " & If(isDir, 0L, CType(f, FileInfo).Length).ToString().PadLeft(12) & " " &
                            f.LastWriteTime.ToString("MMM dd HH:mm", Globalization.CultureInfo.InvariantCulture) & " " & f.Name & vbCrLf)
            End If
        Next
        Return Encoding.UTF8.GetBytes(text.ToString())
    End Function

End Module
