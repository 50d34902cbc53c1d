''' <summary>
''' The test databases: the MariaDB that .ci/mariadb.sh starts (port ERP_DB_PORT, default 3306) with peg_erp00 and
''' erp_manager loaded. Connect() points the program at them as its start does after the SQL settings check, and
''' logs in as User_Login would (MainForm.Username).
''' </summary>
Friend Module Db
    Public ReadOnly Port As String = If(Environment.GetEnvironmentVariable("ERP_DB_PORT"), "3306")

    Public Function ConnectionString(database As String) As String
        Return "User Id=erp;Password=erp_pass;Host=127.0.0.1;Port=" & Port & ";Database=" & database &
               ";Persist Security Info=True;Character Set=utf8;AllowUserVariables=True;"
    End Function

    ''' <summary>Points the program's connections at the test databases and logs in as the given user.</summary>
    Public Sub Connect(Optional user As String = "tester")
        Dim main = Ui.Forms.MainForm
        main.PEG_Conn.ConnectionString = ConnectionString("peg_erp00")
        main.DEM_Conn.ConnectionString = ConnectionString("erp_manager")
        main.Cloud_DB = False
        main.Username = user
    End Sub

    ''' <summary>Runs a statement with @p0, @p1 … bound to the given values; [PEG_DB]/[DEM_DB] name the databases.</summary>
    Public Function Exec(sql As String, ParamArray values() As Object) As Integer
        Using c = Command(sql, values)
            Return c.ExecuteNonQuery()
        End Using
    End Function

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using c = Command(sql, values)
            Return c.ExecuteScalar()
        End Using
    End Function

    Public Function Table(sql As String, ParamArray values() As Object) As DataTable
        Using c = Command(sql, values)
            Dim t As New DataTable
            Using r = c.ExecuteReader()
                t.Load(r)
            End Using
            Return t
        End Using
    End Function

    ''' <summary>A JPEG picture for the image gallery, of this width and 30 high.</summary>
    Public Function Jpeg(Optional width As Integer = 40) As Byte()
        Using b As New Bitmap(width, 30), ms As New MemoryStream()
            Using g = Graphics.FromImage(b)
                g.Clear(Color.SteelBlue)
            End Using
            b.Save(ms, Imaging.ImageFormat.Jpeg)
            Return ms.ToArray()
        End Using
    End Function

    Private Function Command(sql As String, values() As Object) As MySqlCommand
        Dim cn As New MySqlConnection(ConnectionString("erp_manager"))
        cn.Open()
        Dim c As New MySqlCommand(sql.Replace("[PEG_DB]", "`peg_erp00`").Replace("[DEM_DB]", "`erp_manager`"), cn)
        For i = 0 To values.Length - 1
            c.Parameters.AddWithValue("@p" & i, values(i))
        Next
        AddHandler c.Disposed, Sub() cn.Dispose()
        Return c
    End Function
End Module
