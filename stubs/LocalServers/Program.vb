' Stand-in for the outside servers the program talks to: the SMTP mail server, the SMS HTTP gateway, the
' tax-number (Taxis) SOAP service and the update server (FTP listing + HTTP download). One local process,
' bound to 127.0.0.1 only. Options: --name value, or the environment variable LOCALSERVERS_NAME.
'   --smtp-port 25   --http-port 80   --ftp-port 21   (0 turns a service off)
'   --out /tmp/LocalServers          (mail/*.eml and sms/*.txt are kept here)
'   --update-root <this folder>/update-root   --registry <this folder>/taxis-registry.xml
'   --ftp-user updates --ftp-pass updates-local   --sms-key local-sms-key
'   --taxis-user taxis-local --taxis-pass taxis-local-pass
' The FTP port also answers HTTP requests (a client that speaks first), so an update Host of
' "127.0.0.1:<ftp-port>" serves both the listing and the download without port 80.
Module Program

    Private ReadOnly Args As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Public OutDir, UpdateRoot, RegistryFile As String

    Public Function Opt(name As String, def As String) As String
        If Args.ContainsKey(name) Then Return Args(name)
        Dim env = Environment.GetEnvironmentVariable("LOCALSERVERS_" & name.ToUpperInvariant.Replace("-", "_"))
        Return If(String.IsNullOrEmpty(env), def, env)
    End Function

    Public Sub Log(text As String)
        SyncLock Args
            Console.WriteLine(Date.Now.ToString("HH:mm:ss") & " " & text)
        End SyncLock
    End Sub

    Sub Main(argv As String())
        For i = 0 To argv.Length - 2 Step 2
            Args(argv(i).TrimStart("-"c)) = argv(i + 1)
        Next
        ' The data files sit beside the project file; the exe is built into bin/<config>/net48 below it.
        Dim home = AppDomain.CurrentDomain.BaseDirectory
        For up = 0 To 4
            If File.Exists(Path.Combine(home, "taxis-registry.xml")) Then Exit For
            home = Path.GetFullPath(Path.Combine(home, ".."))
        Next
        OutDir = Path.GetFullPath(Opt("out", Path.Combine(Path.GetTempPath(), "LocalServers")))
        UpdateRoot = Path.GetFullPath(Opt("update-root", Path.Combine(home, "update-root")))
        RegistryFile = Path.GetFullPath(Opt("registry", Path.Combine(home, "taxis-registry.xml")))
        Directory.CreateDirectory(Path.Combine(OutDir, "mail"))
        Directory.CreateDirectory(Path.Combine(OutDir, "sms"))

        Listen("SMTP", CInt(Opt("smtp-port", "25")), AddressOf SmtpServer.Handle)
        Listen("HTTP (SMS, Taxis, update files)", CInt(Opt("http-port", "80")), AddressOf HttpServer.Handle)
        Listen("FTP (update server)", CInt(Opt("ftp-port", "21")), AddressOf FtpOrHttp)
        Log("out=" & OutDir & " update-root=" & UpdateRoot & " registry=" & RegistryFile)
        Log("ready")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub Listen(name As String, port As Integer, handler As Action(Of Conn))
        If port = 0 Then Return
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Log(name & " on 127.0.0.1:" & port)
        Dim t As New Thread(Sub()
                                Do
                                    Dim client = listener.AcceptTcpClient()
                                    ThreadPool.QueueUserWorkItem(Sub(state)
                                                                     Try
                                                                         handler(New Conn(client))
                                                                     Catch ex As Exception
                                                                         Log(name & ": " & ex.Message)
                                                                     Finally
                                                                         client.Close()
                                                                     End Try
                                                                 End Sub)
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    ' An HTTP client speaks first; an FTP client waits for the greeting.
    Private Sub FtpOrHttp(c As Conn)
        If c.Client.Client.Poll(300000, SelectMode.SelectRead) AndAlso c.Client.Available > 0 Then
            HttpServer.Handle(c)
        Else
            FtpServer.Handle(c)
        End If
    End Sub

    ' Maps a client path ("\" or "/" separated, absolute or relative to cwd) to "/a/b", never above the root.
    Public Function Resolve(cwd As String, arg As String) As String
        Dim parts As New List(Of String)
        Dim p = arg.Replace("\"c, "/"c)
        If Not p.StartsWith("/") Then parts.AddRange(cwd.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries))
        For Each s In p.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            If s = ".." Then
                If parts.Count > 0 Then parts.RemoveAt(parts.Count - 1)
            ElseIf s <> "." Then
                parts.Add(s)
            End If
        Next
        Return "/" & String.Join("/", parts)
    End Function

    Public Function OnDisk(virtualPath As String) As String
        Return Path.Combine(UpdateRoot, virtualPath.TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
    End Function

End Module

' One client connection: line and byte reads over the socket, and replies.
Public Class Conn
    Public ReadOnly Client As TcpClient
    Public ReadOnly Stream As NetworkStream
    Private ReadOnly Buf(8191) As Byte
    Private Pos, Len As Integer

    Public Sub New(client As TcpClient)
        Me.Client = client
        Stream = client.GetStream()
        Stream.ReadTimeout = 120000
    End Sub

    Private Function NextByte() As Integer
        If Pos >= Len Then
            Len = Stream.Read(Buf, 0, Buf.Length)
            Pos = 0
            If Len <= 0 Then Return -1
        End If
        Pos += 1
        Return Buf(Pos - 1)
    End Function

    ' A line without its CR/LF, or Nothing when the client has closed.
    Public Function ReadLine(enc As Encoding) As String
        Dim ms As New MemoryStream
        Do
            Dim b = NextByte()
            If b < 0 AndAlso ms.Length = 0 Then Return Nothing
            If b < 0 OrElse b = 10 Then Exit Do
            ms.WriteByte(CByte(b))
        Loop
        Return enc.GetString(ms.ToArray()).TrimEnd(ChrW(13))
    End Function

    Public Function ReadBytes(count As Integer) As Byte()
        Dim ms As New MemoryStream
        While ms.Length < count
            Dim b = NextByte()
            If b < 0 Then Exit While
            ms.WriteByte(CByte(b))
        End While
        Return ms.ToArray()
    End Function

    Public Sub Send(line As String, Optional enc As Encoding = Nothing)
        Dim data = If(enc, Encoding.UTF8).GetBytes(line & vbCrLf)
        Stream.Write(data, 0, data.Length)
    End Sub
End Class
