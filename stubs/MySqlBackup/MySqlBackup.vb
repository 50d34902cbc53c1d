' Stand-in for MySqlBackup.NET (the MySql.Data flavour), written from this program's calls.
' The dump itself is made by the mariadb-dump (or mysqldump) program, using the server, port, user,
' password and database of the MySqlCommand's connection; the ExportInfo options are handed on as
' its flags where they map to one.
Imports System.Diagnostics
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace MySql.Data.MySqlClient

    Public Enum RowsDataExportMode
        Insert = 1
        ''' <summary>
        ''' This mode is handed on as --replace, so rows come out as REPLACE statements.
        ''' MySqlBackup.NET writes INSERT ... ON DUPLICATE KEY UPDATE for it instead.
        ''' </summary>
        OnDuplicateKeyUpdate = 4
    End Enum

    Public Class ExportProgressArgs
        Inherits EventArgs

        Public ReadOnly Property CurrentTableName As String
        Public ReadOnly Property TotalTables As Integer
        Public ReadOnly Property CurrentTableIndex As Integer

        Public Sub New(currentTableName As String, totalTables As Integer, currentTableIndex As Integer)
            Me.CurrentTableName = currentTableName
            Me.TotalTables = totalTables
            Me.CurrentTableIndex = currentTableIndex
        End Sub
    End Class

    Public Class ExportCompleteArgs
        Inherits EventArgs
    End Class

    Public Class ExportInformations
        Friend DocumentHeaders As New List(Of String)

        ''' <summary>
        ''' MySqlBackup.NET runs each value as the SELECT for that table's rows. This stub accepts
        ''' only SELECT * FROM with an optional WHERE, and passes that WHERE to the dump program as
        ''' --where.
        ''' </summary>
        Public Property TablesToBeExportedDic As Dictionary(Of String, String)
        Public Property TextEncoding As Encoding = New UTF8Encoding(False)
        Public Property AddDropDatabase As Boolean = False
        Public Property AddDropTable As Boolean = True
        Public Property AddCreateDatabase As Boolean = False
        Public Property ExportTableStructure As Boolean = True
        Public Property ExportRows As Boolean = True
        Public Property RecordDumpTime As Boolean = True
        Public Property ResetAutoIncrement As Boolean = False
        ''' <summary>
        ''' Functions and procedures are not told apart here: either flag adds --routines, which
        ''' dumps both. MySqlBackup.NET exports only the kinds that are switched on.
        ''' </summary>
        Public Property ExportFunctions As Boolean = True
        Public Property ExportProcedures As Boolean = True
        Public Property ExportTriggers As Boolean = True
        Public Property ExportEvents As Boolean = True
        ''' <summary>
        ''' This stub never reads it. MySqlBackup.NET leaves views out when it is False.
        ''' </summary>
        Public Property ExportViews As Boolean = True
        Public Property ExportRoutinesWithoutDefiner As Boolean = True
        Public Property RowsExportMode As RowsDataExportMode = RowsDataExportMode.Insert
        Public Property WrapWithinTransaction As Boolean = False
        ''' <summary>
        ''' This stub never reads it: progress is raised once per table, as the dump output names
        ''' each one. MySqlBackup.NET raises ExportProgressChanged at this interval in milliseconds.
        ''' </summary>
        Public Property IntervalForProgressReport As Integer = 100

        Public Sub SetDocumentHeaders(lsDocumentHeaders As List(Of String))
            DocumentHeaders = New List(Of String)(lsDocumentHeaders)
        End Sub
    End Class

    Public Class MySqlBackup
        Implements IDisposable

        Public Event ExportProgressChanged(sender As Object, e As ExportProgressArgs)
        Public Event ExportCompleted(sender As Object, e As ExportCompleteArgs)

        Public Property Command As MySqlCommand
        Public ReadOnly Property ExportInfo As New ExportInformations

        Public Sub New(cmd As MySqlCommand)
            Command = cmd
        End Sub

        ' Writes the dump of the connection's database to the file; throws with the dump program's
        ' message when it fails.
        Public Sub ExportToFile(filePath As String)
            Dim cs As New MySqlConnectionStringBuilder(Command.Connection.ConnectionString)
            Dim db As String = cs.Database
            If db = "" Then Throw New InvalidOperationException("No database is selected in the connection.")

            ' The tables in the order given, grouped by the WHERE condition of their SELECT.
            Dim tables = If(ExportInfo.TablesToBeExportedDic, New Dictionary(Of String, String))
            Dim groups As New List(Of KeyValuePair(Of String, List(Of String)))
            Dim selectShape As New Regex("^\s*SELECT\s+\*\s+FROM\s+\S+?(\s+WHERE\s+(?<w>.*?))?\s*;?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            For Each kv In tables
                Dim m = selectShape.Match(kv.Value)
                If Not m.Success Then Throw New NotSupportedException("The export query of table " & kv.Key & " is not a plain SELECT * FROM ... [WHERE ...]: " & kv.Value)
                Dim cond = m.Groups("w").Value
                If groups.Count = 0 OrElse groups(groups.Count - 1).Key <> cond Then groups.Add(New KeyValuePair(Of String, List(Of String))(cond, New List(Of String)))
                groups(groups.Count - 1).Value.Add(kv.Key)
            Next
            Dim withRoutines = ExportInfo.ExportFunctions OrElse ExportInfo.ExportProcedures OrElse ExportInfo.ExportEvents
            If groups.Count = 0 AndAlso withRoutines Then groups.Add(New KeyValuePair(Of String, List(Of String))(Nothing, New List(Of String)))

            Dim enc = ExportInfo.TextEncoding
            If TypeOf enc Is UTF8Encoding Then enc = New UTF8Encoding(False)
            Dim seen As New HashSet(Of String)
            Dim tableComment As New Regex("^-- (Table structure for table|Dumping data for table|Temporary table structure for view|Final view structure for view) `(?<t>.*)`$")

            Using w As New StreamWriter(filePath, False, enc)
                For Each line In ExportInfo.DocumentHeaders
                    w.WriteLine(line)
                Next
                If ExportInfo.AddDropDatabase Then w.WriteLine("DROP DATABASE IF EXISTS " & QuoteName(db) & ";")
                If ExportInfo.AddCreateDatabase Then
                    w.WriteLine("CREATE DATABASE IF NOT EXISTS " & QuoteName(db) & ";")
                    w.WriteLine("USE " & QuoteName(db) & ";")
                End If
                If ExportInfo.WrapWithinTransaction Then w.WriteLine("START TRANSACTION;")

                For g As Integer = 0 To groups.Count - 1
                    Dim args As New List(Of String) From {
                        "--protocol=TCP", "--host=" & Quote(cs.Server), "--port=" & cs.Port, "--user=" & Quote(cs.UserID),
                        "--default-character-set=utf8mb4", "--hex-blob",
                        If(ExportInfo.AddDropTable, "--add-drop-table", "--skip-add-drop-table"),
                        If(ExportInfo.RecordDumpTime, "--dump-date", "--skip-dump-date"),
                        If(ExportInfo.ExportTriggers, "--triggers", "--skip-triggers")}
                    If Not ExportInfo.ExportTableStructure Then args.Add("--no-create-info")
                    If Not ExportInfo.ExportRows Then args.Add("--no-data")
                    If ExportInfo.RowsExportMode = RowsDataExportMode.OnDuplicateKeyUpdate Then args.Add("--replace")
                    ' Routines and events belong to the database: written once, by the last run.
                    If g = groups.Count - 1 Then
                        If ExportInfo.ExportFunctions OrElse ExportInfo.ExportProcedures Then args.Add("--routines")
                        If ExportInfo.ExportEvents Then args.Add("--events")
                    End If
                    If groups(g).Key Is Nothing Then
                        args.Add("--no-create-info")
                        args.Add("--no-data")
                    ElseIf groups(g).Key <> "" Then
                        args.Add("--where=" & Quote(groups(g).Key))
                    End If
                    args.Add(Quote(db))
                    For Each t In groups(g).Value
                        args.Add(Quote(t))
                    Next

                    RunDump(args, cs.Password, w,
                        Sub(line)
                            Dim m = tableComment.Match(line)
                            If m.Success AndAlso seen.Add(m.Groups("t").Value) Then
                                RaiseEvent ExportProgressChanged(Me, New ExportProgressArgs(m.Groups("t").Value, tables.Count, seen.Count))
                            End If
                        End Sub)
                Next

                If ExportInfo.WrapWithinTransaction Then w.WriteLine("COMMIT;")
            End Using

            RaiseEvent ExportCompleted(Me, New ExportCompleteArgs)
        End Sub

        Private Sub RunDump(args As List(Of String), password As String, w As StreamWriter, onLine As Action(Of String))
            Dim p As Process = Nothing
            For Each program In {"mariadb-dump", "mysqldump"}
                Dim psi As New ProcessStartInfo(program, String.Join(" ", args)) With {
                    .UseShellExecute = False, .CreateNoWindow = True,
                    .RedirectStandardOutput = True, .RedirectStandardError = True,
                    .StandardOutputEncoding = New UTF8Encoding(False)}
                ' The password goes through the environment, not the command line.
                psi.EnvironmentVariables("MYSQL_PWD") = password
                Try
                    p = Process.Start(psi)
                    Exit For
                Catch ex As ComponentModel.Win32Exception
                    If program = "mysqldump" Then Throw New InvalidOperationException("Neither mariadb-dump nor mysqldump could be started: " & ex.Message, ex)
                End Try
            Next

            Using p
                Dim errText = p.StandardError.ReadToEndAsync()
                Dim definer As New Regex("DEFINER=`[^`]*`@`[^`]*`\s*")
                Dim autoInc As New Regex(" AUTO_INCREMENT=\d+")
                Do
                    Dim line = p.StandardOutput.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim isRow = line.StartsWith("INSERT ") OrElse line.StartsWith("REPLACE ")
                    If ExportInfo.ExportRoutinesWithoutDefiner AndAlso Not isRow Then line = definer.Replace(line, "")
                    If ExportInfo.ResetAutoIncrement AndAlso line.StartsWith(") ENGINE=") Then line = autoInc.Replace(line, "")
                    w.WriteLine(line)
                    onLine(line)
                Loop
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New Exception("Backup failed: " & errText.Result.Trim())
            End Using
        End Sub

        Private Shared Function Quote(value As String) As String
            Return """" & value.Replace("""", "\""") & """"
        End Function

        Private Shared Function QuoteName(name As String) As String
            Return "`" & name.Replace("`", "``") & "`"
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
