' Runs a MySQL script file statement by statement against a database and shows each statement and
' any errors in two memo boxes. The caller sets the file path and connection string before the
' form is shown. On Shown the form runs the script itself by clicking OK. It closes with a success
' message only when no error text was collected. A DevExpress wait form shows progress, sized from
' a first pass that counts the file's lines.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraSplashScreen

Public Class Settings_DataBase_Structure

    ''' <summary>
    ''' Both fields must be set before the form is shown, because Shown starts the run at once.
    ''' </summary>
    Public MySQL_File As String
    Public MySQL_ConnectionString As String

    Private Sub Settings_DataBase_Structure_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        BTN_OK.PerformClick()

        ' An empty error memo is the only test of success, so failures from ignored messages still
        ' count as success.
        If Memo_Errors.Text = "" Then
            XtraMessageBox.Show(Me, "Η Εργασία ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If

    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        Dim objReader As IO.StreamReader = Nothing

        Try

            Me.Memo_Code.Text = ""
            Me.Memo_Errors.Text = ""

            Dim Code As String = ""

            objReader = My.Computer.FileSystem.OpenTextFileReader(Me.MySQL_File)
            Dim LineCount As Integer = 0

            ' This first pass only counts lines so the progress form's maximum can be set before
            ' any statement runs.
            While objReader.EndOfStream = False 'Υπολογισμός Σειρών Κώδικα (Απαραίτητος για το loading bar)
                objReader.ReadLine()
                LineCount += 1
            End While

            ' The reader's buffer is discarded before rewinding; otherwise the next ReadLine would
            ' return buffered text from the end of the file instead of the first line.
            objReader.DiscardBufferedData()
            objReader.BaseStream.Seek(0, IO.SeekOrigin.Begin)

            Using SQLConnection As New MySqlConnection(Me.MySQL_ConnectionString)

                Using SQLadapter As New MySqlDataAdapter

                    SQLConnection.Open()

                    SplashScreenManager.CloseForm(False)
                    SplashScreenManager.ShowForm(Me, GetType(SplashScreen_ProcessCommand.WaitForm_Progress), True, True, False)
                    SplashScreenManager.Default.SendCommand(SplashScreen_ProcessCommand.WaitForm_Progress.SplashScreenCommand.SetMaximum, LineCount)

                    SplashScreenManager.Default.SendCommand(SplashScreen_ProcessCommand.WaitForm_Progress.SplashScreenCommand.SetDescription, "Εκτέλεση Restructure σε εξέλιξη...")
                    System.Threading.Thread.Sleep(25)

                    While objReader.EndOfStream = False

                        ' Lines are joined with newlines until the text ends in ";". For example,
                        ' "ALTER TABLE t" followed by "ADD c INT;" runs as one two-line statement.
                        Code &= If(Code = "", "", vbNewLine) & objReader.ReadLine()

                        ' Text that is only ";", or whose ";" is followed by trailing spaces, is
                        ' not run and keeps accumulating into the next statement.
                        If Code.Length > 1 AndAlso Code.Substring(Code.Length - 1, 1) = ";" Then

                            Try

                                Code = Code.Replace(vbTab, " ") 'Αφαίρεση tab απο κώδικα
                                Me.Memo_Code.Text = Code
                                Application.DoEvents()

                                SQLadapter.SelectCommand = New MySqlCommand(Code, SQLConnection)
                                Dim MySQLResult = SQLadapter.SelectCommand.ExecuteScalar

                            Catch ex As Exception
                                ' These messages are skipped so that running the script again on a
                                ' database that already has the changes does not report them.
                                If ex.Message.ToString.Contains("Duplicate column name") = False AndAlso ex.Message.ToString.Contains("Can't DROP") = False AndAlso ex.Message.ToString.Contains("Duplicate key name") = False Then 'Exceptions Αγνόησης
                                    Me.Memo_Errors.Text &= "Code: " & Code & vbNewLine & "Error: " & ex.Message.ToString & vbNewLine & vbNewLine
                                    Application.DoEvents()
                                End If
                            End Try

                            ' The buffer is cleared after every attempt, whether it succeeded or
                            ' failed.
                            Code = ""

                        End If

                        SplashScreenManager.Default.SendCommand(SplashScreen_ProcessCommand.WaitForm_Progress.SplashScreenCommand.SetProgress, 0)

                    End While

                    objReader.Close()
                    SQLConnection.Close()

                End Using

            End Using

            SplashScreenManager.CloseForm(False)

        Catch ex As Exception
            SplashScreenManager.CloseForm(False)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Writing to the error memo keeps the form open after Shown.
            Me.Memo_Errors.Text &= "Error: " & ex.Message & vbNewLine & vbNewLine
        Finally
            ' This also closes the reader when an exception skipped the close inside the Using
            ' block.
            If objReader IsNot Nothing Then objReader.Close()
        End Try

    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Settings_DataBase_Structure_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
