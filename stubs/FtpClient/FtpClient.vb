' Stand-in for System.Net.FtpClient, written from this program's calls.
' The listing really comes from the FTP server, through FtpWebRequest (LIST, else NLST).
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

Namespace System.Net.FtpClient

    Public Enum FtpFileSystemObjectType
        File
        Directory
        Link
    End Enum

    Public Class FtpListItem
        Public Property Type As FtpFileSystemObjectType
        Public Property Name As String
    End Class

    Public Class FtpClient
        Implements IDisposable

        Public Property Host As String
        Public Property Credentials As NetworkCredential

        Private _workingDirectory As String = "/"

        ' The path is kept and used by the next listing; a missing folder makes that listing fail.
        Public Sub SetWorkingDirectory(path As String)
            ' No CWD goes to the server here, whereas System.Net.FtpClient sends CWD at once and
            ' throws an FtpCommandException for a missing folder.
            _workingDirectory = Normalize(path)
        End Sub

        Public Function GetWorkingDirectory() As String
            Return _workingDirectory
        End Function

        Public Function GetListing(path As String) As FtpListItem()
            ' A relative path is resolved from the root, whereas System.Net.FtpClient leaves it to
            ' the server to resolve against the working directory.
            Dim dir = Normalize(path)
            Dim items As New List(Of FtpListItem)
            ' Unix style: "drwxr-xr-x 2 user group 4096 Jan 01 12:00 name"
            Dim unixLine As New Regex("^(?<k>[-dlbcps])[-rwxsStTl@+.]{9,}\S*\s+\d+\s+\S+\s+\S+\s+\d+\s+\S+\s+\S+\s+\S+\s(?<n>.+)$")
            ' DOS/IIS style: "01-01-24  12:00PM  <DIR>  name" or "... 1234 name"
            Dim dosLine As New Regex("^\d{2}-\d{2}-\d{2,4}\s+\d{1,2}:\d{2}\s*([AaPp][Mm])?\s+(?<s><DIR>|\d+)\s+(?<n>.+)$")
            Dim lines = Request(dir, WebRequestMethods.Ftp.ListDirectoryDetails)
            For Each line In lines
                Dim item As FtpListItem = Nothing
                Dim m = unixLine.Match(line)
                If m.Success Then
                    Dim name = m.Groups("n").Value
                    Select Case m.Groups("k").Value
                        Case "d" : item = New FtpListItem With {.Type = FtpFileSystemObjectType.Directory, .Name = name}
                        Case "l" : item = New FtpListItem With {.Type = FtpFileSystemObjectType.Link, .Name = If(name.Contains(" -> "), name.Substring(0, name.IndexOf(" -> ")), name)}
                        Case Else : item = New FtpListItem With {.Type = FtpFileSystemObjectType.File, .Name = name}
                    End Select
                Else
                    m = dosLine.Match(line)
                    If m.Success Then item = New FtpListItem With {.Type = If(m.Groups("s").Value = "<DIR>", FtpFileSystemObjectType.Directory, FtpFileSystemObjectType.File), .Name = m.Groups("n").Value}
                End If
                If item IsNot Nothing AndAlso item.Name <> "." AndAlso item.Name <> ".." Then items.Add(item)
            Next
            ' A server whose LIST format is not known: the names alone, each taken as a file.
            If items.Count = 0 AndAlso lines.Count > 0 Then
                For Each name In Request(dir, WebRequestMethods.Ftp.ListDirectory)
                    Dim n = name.Substring(name.LastIndexOf("/"c) + 1)
                    If n <> "." AndAlso n <> ".." AndAlso n <> "" Then items.Add(New FtpListItem With {.Type = FtpFileSystemObjectType.File, .Name = n})
                Next
            End If
            Return items.ToArray()
        End Function

        Private Function Request(dir As String, method As String) As List(Of String)
            Dim address = "ftp://" & Host & String.Join("/", dir.Split("/"c).Select(Function(s) Uri.EscapeDataString(s)))
            If Not address.EndsWith("/") Then address &= "/"
            Dim req = CType(WebRequest.Create(address), FtpWebRequest)
            req.Method = method
            If Credentials IsNot Nothing Then req.Credentials = Credentials
            Dim lines As New List(Of String)
            Using resp = CType(req.GetResponse(), FtpWebResponse)
                Using reader As New StreamReader(resp.GetResponseStream())
                    Do
                        Dim line = reader.ReadLine()
                        If line Is Nothing Then Exit Do
                        If line.Trim() <> "" Then lines.Add(line.TrimEnd())
                    Loop
                End Using
            End Using
            Return lines
        End Function

        ' Backslashes as the program writes them become FTP's slashes; the path starts at the root.
        Private Shared Function Normalize(path As String) As String
            Dim p = If(path, "").Replace("\", "/")
            Do While p.Contains("//")
                p = p.Replace("//", "/")
            Loop
            If Not p.StartsWith("/") Then p = "/" & p
            Return p
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
