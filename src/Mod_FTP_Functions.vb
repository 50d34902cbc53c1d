' Queries an FTP server for the contents of one directory and checks whether a named file is in
' it. The two listing functions each open their own FtpClient, log in, change to the given path
' and keep only the names of one entry type. If_FTP_File_Exists builds on the file listing.
' If_File_Exists does not use FtpClient; it asks the server directly through FtpWebRequest.
Imports System.IO
Imports System.Net
Imports System.Net.FtpClient
Imports SelteVel_ERP_Manager.Mod_Functions

Module Mod_FTP_Functions

    Public Function FTP_Get_Folders_List(Host As String, Host_Path As String, User As String, Pass As String) As List(Of String)
        Dim list As List(Of String) = New List(Of String)

        Using client = New FtpClient()
            client.Host = Host
            client.Credentials = New NetworkCredential(User, Pass)
            client.SetWorkingDirectory("\" & Host_Path)
            ' Only each entry's bare name goes into the result, not its full path, and entries of
            ' any other type are dropped.
            Dim folderItems = client.GetListing(client.GetWorkingDirectory)
            For Each item In folderItems
                If item.Type = FtpFileSystemObjectType.Directory Then list.Add(item.Name)
            Next
        End Using

        Return list
    End Function
    Public Function FTP_Get_Files_List(Host As String, Host_Path As String, User As String, Pass As String) As List(Of String)
        Dim list As List(Of String) = New List(Of String)

        Using client = New FtpClient()
            client.Host = Host
            client.Credentials = New NetworkCredential(User, Pass)
            client.SetWorkingDirectory("\" & Host_Path)
            Dim folderItems = client.GetListing(client.GetWorkingDirectory)
            For Each item In folderItems
                If item.Type = FtpFileSystemObjectType.File Then list.Add(item.Name)
            Next
        End Using

        Return list
    End Function
    Public Function If_FTP_File_Exists(Host As String, User As String, Pass As String, Host_Path As String, FTP_FileName As String) As Boolean
        Dim Files_List As List(Of String) = FTP_Get_Files_List(Host, Host_Path, User, Pass)

        ' The match uses plain String equality on bare names, so it is exact and case-sensitive. A
        ' connection or login failure inside the listing propagates instead of giving False.
        Return Files_List.Exists(Function(value) value = FTP_FileName)
    End Function
    Public Function If_File_Exists(Host As String, User As String, Pass As String, FTP_Path As String, FTP_FileName As String) As Boolean
        Try
            Dim request As FtpWebRequest = CType(WebRequest.Create("ftp://" & Host & If(FTP_Path <> "", "/" & FTP_Path.Replace("\", "/"), "") & "/" & FTP_FileName), FtpWebRequest)
            request.Method = WebRequestMethods.Ftp.ListDirectory
            request.Credentials = New NetworkCredential(User, Pass)
            Dim response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            Dim responseStream As Stream = response.GetResponseStream()
            Using reader = New StreamReader(responseStream)
                While (reader.Peek() <> -1)
                    ' Each line of the listing reply is compared whole with FTP_FileName, and the
                    ' first equal line ends the search with True.
                    If reader.ReadLine() = FTP_FileName Then
                        Return True
                    End If
                End While
            End Using
            response.Close()
            Return False
        Catch ex As WebException When TypeOf ex.Response Is FtpWebResponse AndAlso CType(ex.Response, FtpWebResponse).StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable
            Return False
        End Try
    End Function

End Module
