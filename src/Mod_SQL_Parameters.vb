Imports MySql.Data.MySqlClient

''' <summary>
''' Parameterized counterparts of RETURN_TABLE and DATABASE_UPDATE. The values are bound in the
''' order given as @p0, @p1 ..., and [DEM_DB] / [PEG_DB] are replaced as in Mod_SQL_Functions.
''' </summary>
Module Mod_SQL_Parameters

    Private Function New_Command(Query As String, Cnn As MySqlConnection, Values() As Object) As MySqlCommand
        Query = Replace(Query, "[DEM_DB]", "`" & MainForm.DEM_Conn.Database & "`")
        Query = Replace(Query, "[PEG_DB]", "`" & MainForm.PEG_Conn.Database & "`")
        Dim Cmd As New MySqlCommand(Query, Cnn)
        For i As Integer = 0 To Values.Length - 1
            Cmd.Parameters.AddWithValue("@p" & i, If(Values(i), DBNull.Value))
        Next
        Return Cmd
    End Function

    Public Function RETURN_TABLE_PARAMS(Query As String, Return_Table_Name As String, ParamArray Values() As Object) As DataTable
        Dim dt As New DataTable With {.TableName = Return_Table_Name}
        Using Cnn As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
            Using Adapter As New MySqlDataAdapter(New_Command(Query, Cnn, Values))
                Adapter.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    ' After an INSERT it returns the id of the new row.
    Public Function DATABASE_UPDATE_PARAMS(Query As String, ParamArray Values() As Object) As Integer
        Using Cnn As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
            Cnn.Open()
            Dim Cmd As MySqlCommand = New_Command(Query, Cnn, Values)
            Cmd.ExecuteNonQuery()
            Return CInt(Cmd.LastInsertedId)
        End Using
    End Function

End Module
