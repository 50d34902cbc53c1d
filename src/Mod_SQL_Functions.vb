' Wraps all MySQL access for the application, reached through MainForm's connections. Most helpers
' take raw SQL text and swap the [DEM_DB] and [PEG_DB] placeholders for database names. They then
' open a fresh connection and run the command through the one shared SQL_Adapter. Read helpers
' return a table, a scalar, a number or a byte array; write helpers run a non-query, some binding
' an @ImageStream or @Text parameter. Layout storage, record locking, new-code allocation and
' moving rows to _dels tables are built on these helpers. Two export routines drive MySqlBackup
' and feed a DevExpress progress form through module-level counters, a timer and event handlers
' that both exports reset.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Text
Imports System.Collections.Generic
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports DevExpress.XtraSplashScreen
Imports SelteVel_ERP_Manager.SplashScreen_ProcessCommand

''' <summary>
''' Module members exist once for the whole program, so SQL_Adapter and the export progress fields
''' below are shared by every caller.
''' </summary>
Module Mod_SQL_Functions






    ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '
    '                                       Διαδικασίες 
    '
    ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *

#Region "Συναρτήσεις Βάση Δεδομένων"


    ''' <summary>
    ''' Every helper assigns a new Select, Update or Delete command to this adapter just before
    ''' using it, so no command carries over from one call to the next.
    ''' </summary>
    Private ReadOnly SQL_Adapter As MySqlDataAdapter = New MySqlDataAdapter

    ' Ασφαλής τιμή για χρήση μέσα σε '...' στην εντολή SQL
    Private Function Escape_SQL_Value(Value As String) As String
        ' Nothing becomes an empty string, so callers can concatenate the result between quotes
        ' without a null check.
        If Value Is Nothing Then Return ""
        ' Escapes quote and backslash characters so the value cannot end its '...' literal early;
        ' for example it's becomes it\'s.
        Return MySqlHelper.EscapeString(Value)
    End Function

    ' Όνομα πίνακα/στήλης/βάσης μέσα σε `...` στην εντολή SQL
    Private Function Quote_SQL_Identifier(Name As String) As String
        ' Nothing is treated as an empty name, giving two backticks.
        If Name Is Nothing Then Name = ""
        ' Embedded backticks are doubled, so a`b becomes `a``b`, which MySQL reads back as the
        ' single name a`b.
        Return "`" & Name.Replace("`", "``") & "`"
    End Function


    ' Επανέφερε Πίνακα
    Public Function RETURN_TABLE(Query As String, Return_Table_Name As String) As DataTable


        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", "`" & MainForm.DEM_Conn.Database & "`")

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", "`" & MainForm.PEG_Conn.Database & "`")

        ' Βάλε το Πινάκα στα Δεδομένα
        Dim dt As DataTable = New DataTable With {.TableName = Return_Table_Name}

        ' Εκτέλεση Query
        Dim CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
        ' By this point [DEM_DB].x has become `demname`.x, so one query can reach both databases
        ' through the PEG connection. The connection is never opened here because DataAdapter.Fill
        ' opens a closed connection itself and closes it again afterwards.
        SQL_Adapter.SelectCommand = New MySqlCommand(Query, CnnPEG)
        ' Columns come from the result set's schema, so a query with no matching rows still gives
        ' a table with its columns and zero rows; SQL errors propagate to the caller.
        SQL_Adapter.Fill(dt)
        RETURN_TABLE = dt

    End Function
    ''' <summary>
    ''' Same pattern as RETURN_TABLE, but it uses SN_Conn's connection string and does no
    ''' placeholder substitution, so any [DEM_DB] or [PEG_DB] text reaches the server unchanged.
    ''' </summary>
    Public Function SN_RETURN_TABLE(Query As String, Return_Table_Name As String) As DataTable


        ' Βάλε το Πινάκα στα Δεδομένα
        Dim dt As DataTable = New DataTable With {.TableName = Return_Table_Name}

        ' Εκτέλεση Query
        Dim CnnPEG As New MySqlConnection(MainForm.SN_Conn.ConnectionString)
        SQL_Adapter.SelectCommand = New MySqlCommand(Query, CnnPEG)
        SQL_Adapter.Fill(dt)
        SN_RETURN_TABLE = dt

    End Function

    ' Επανέφερε Μοναδική Τιμή
    Public Function RETURN_SINGLE_VALUE(Query As String) As String

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", "`" & MainForm.DEM_Conn.Database & "`")

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", "`" & MainForm.PEG_Conn.Database & "`")

        ' Εκτέλεση Query
        Dim Returned_Value As Object
        ' Using disposes the connection even when ExecuteScalar throws; there is no Try, so the
        ' exception still reaches the caller.
        Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
            CnnPEG.Open()
            SQL_Adapter.SelectCommand = New MySqlCommand(Query, CnnPEG)
            ' ExecuteScalar gives the first column of the first row, or Nothing when there are no
            ' rows.
            Returned_Value = SQL_Adapter.SelectCommand.ExecuteScalar
            CnnPEG.Close()
        End Using
        ' No row gives Nothing and maps to "", and a SQL NULL arrives as DBNull whose ToString is
        ' also empty. Both cases therefore yield "", which is what Record_Is_Locked_By_User and
        ' Check_User_Access test for.
        If Returned_Value IsNot Nothing Then
            RETURN_SINGLE_VALUE = Returned_Value.ToString
        Else
            RETURN_SINGLE_VALUE = ""
        End If


    End Function
    ''' <summary>
    ''' Numeric form of RETURN_SINGLE_VALUE that uses -1 as the "nothing found" value. For example,
    ''' SELECT max(nr01) on an empty table returns NULL, which becomes -1; Find_New_NR01 and
    ''' Save_Grid_Layout rely on that sentinel.
    ''' </summary>
    Public Function RETURN_SINGLE_VALUE_LONG(Query As String) As Long

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", "`" & MainForm.DEM_Conn.Database & "`")

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", "`" & MainForm.PEG_Conn.Database & "`")

        ' Εκτέλεση Query
        Dim Returned_Value As Object
        Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
            CnnPEG.Open()
            SQL_Adapter.SelectCommand = New MySqlCommand(Query, CnnPEG)
            Returned_Value = SQL_Adapter.SelectCommand.ExecuteScalar
            CnnPEG.Close()
        End Using
        ' Both a missing row and a NULL column fall to -1; only a real value reaches CLng.
        If Returned_Value IsNot Nothing AndAlso Not IsDBNull(Returned_Value) Then
            ' CLng accepts numeric types and numeric text; any other text throws
            ' InvalidCastException to the caller.
            RETURN_SINGLE_VALUE_LONG = CLng(Returned_Value)
        Else
            RETURN_SINGLE_VALUE_LONG = -1
        End If


    End Function
    ''' <summary>
    ''' Works against SN_Conn with no placeholder substitution. Only a missing row maps to -1 here,
    ''' while RETURN_SINGLE_VALUE_LONG also maps NULL to -1.
    ''' </summary>
    Public Function SN_RETURN_SINGLE_VALUE_INT(Query As String) As Integer

        ' Εκτέλεση Query
        Dim CnnPEG As New MySqlConnection(MainForm.SN_Conn.ConnectionString)
        CnnPEG.Open()
        SQL_Adapter.SelectCommand = New MySqlCommand(Query, CnnPEG)
        Dim Returned_Value = SQL_Adapter.SelectCommand.ExecuteScalar
        CnnPEG.Close()
        If Returned_Value IsNot Nothing Then
            SN_RETURN_SINGLE_VALUE_INT = CInt(Returned_Value)
        Else
            SN_RETURN_SINGLE_VALUE_INT = -1
        End If


    End Function

    ' Διόρθωσε Βάση Δεδομένων
    Public Sub DATABASE_UPDATE(Query As String)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", "`" & MainForm.DEM_Conn.Database & "`")

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", "`" & MainForm.PEG_Conn.Database & "`")

        ' Εκτέλεση Query
        Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
            CnnPEG.Open()
            ' The command is only parked in UpdateCommand and executed directly; the adapter's
            ' Update method is not involved.
            SQL_Adapter.UpdateCommand = New MySqlCommand(Query, CnnPEG)
            ' Server errors propagate, so callers such as Lock_Record_For_Edit and Find_New_NR01
            ' stop at a failed statement.
            SQL_Adapter.UpdateCommand.ExecuteNonQuery()
            CnnPEG.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Runs a non-query on SN_Conn's database with no placeholder substitution, the write
    ''' counterpart of SN_RETURN_TABLE.
    ''' </summary>
    Public Sub SΝ_DATABASE_UPDATE(Query As String)

        ' Εκτέλεση Query
        Dim CnnPEG As New MySqlConnection(MainForm.SN_Conn.ConnectionString)
        CnnPEG.Open()
        SQL_Adapter.UpdateCommand = New MySqlCommand(Query, CnnPEG)
        SQL_Adapter.UpdateCommand.ExecuteNonQuery()
        CnnPEG.Close()

    End Sub

    ' Διόρθωσε Βάση Δεδομένων με επιστροφή δικαιωματος
    Public Function DATABASE_UPDATE_RETURN_LAST_ID(Query As String) As Integer

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", "`" & MainForm.DEM_Conn.Database & "`")

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", "`" & MainForm.PEG_Conn.Database & "`")

        ' Εκτέλεση Query
        Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)

            ' Εκτέλεση Query
            CnnPEG.Open()
            ' The query itself must produce a result, for example an INSERT followed by SELECT
            ' LAST_INSERT_ID(). A plain INSERT returns Nothing, which the implicit conversion
            ' turns into 0.
            Dim Last_Id As Integer = New MySqlCommand(Query, CnnPEG).ExecuteScalar
            CnnPEG.Close()

            ' Έλεγξε αν όντως επέστρεψε κάτι, αλλιώς δείξε το error μήνυμα
            If Last_Id < 1 Then
                ' A value below 1 shows this warning but is still returned below, so callers
                ' receive 0 or a negative id and must check it themselves.
                MsgBox("Σφάλμα κατά την εκτέλεση MySQL [DATABASE_UPDATE_RETURN_LAST_ID] Query." & vbCrLf & vbCrLf &
                   "Σφάλμα: Το Query δεν εκτελέστηκε !! Η μηδενική τιμή επιστροφής είναι εσφαλμένη. Ενημερώστε τον κατασκευαστή.", MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
            End If

            ' Επανέφερε τον κωδικό
            Return Last_Id

        End Using

    End Function

    ' Επέστρεψε Έκδοση Βάσης Δεδομένων
    Public Function Get_DataBase_Version() As String
        ' Any failure, such as an unreachable server or a missing a0_ver table, yields "" instead
        ' of an exception; a missing row also gives "" through RETURN_SINGLE_VALUE.
        Try
            Return RETURN_SINGLE_VALUE("SELECT cur_ver FROM [DEM_DB].a0_ver WHERE nr01 = 1")
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ' Αποθήκευσε Διάταξη
    Public Sub Save_Grid_Layout(Form_Name As String, View_Name As String, Stream_Data As Byte())

        ' Έλεγξε αν υπάρχει το Layout και διόρθωσε/φτιαξε νέο
        Dim Layout_ID As Long = RETURN_SINGLE_VALUE_LONG("SELECT nr01 FROM [DEM_DB].m0_settings_layout_filters WHERE Type = 'Layout' AND user = '" & Escape_SQL_Value(MainForm.Username) & "' AND Form_Name = '" & Escape_SQL_Value(Form_Name) & "_" & Escape_SQL_Value(View_Name) & "'")
        ' Layouts are keyed by user and by Form_Name & "_" & View_Name; form Orders with view
        ' gridView1 gives the key Orders_gridView1. A found id (> 0) is overwritten; the -1 for
        ' "no row" falls through to the insert.
        If Layout_ID > 0 Then

            ' The layout bytes travel as the @ImageStream parameter rather than in the SQL text,
            ' so binary data needs no escaping.
            DATABASE_UPDATE_WITH_IMAGE("UPDATE [DEM_DB].m0_settings_layout_filters SET Layout = @ImageStream WHERE nr01 = '" & Layout_ID & "'", Stream_Data)

        Else

            ' Type and Name are both fixed to 'Layout', matching the Type = 'Layout' filter used
            ' by the lookup above and by Load_Grid_Layout and Delete_Grid_Layout.
            DATABASE_UPDATE_WITH_IMAGE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Layout) VALUES (
'" & Escape_SQL_Value(MainForm.Username) & "', 
'" & Escape_SQL_Value(Form_Name) & "_" & Escape_SQL_Value(View_Name) & "', 
'Layout', 
'Layout', 
@ImageStream 
)", Stream_Data)

        End If

    End Sub

    ' Ανάκτησε Διάταξη
    Public Function Load_Grid_Layout(Form_Name As String, View_Name As String) As Byte()
        ' Uses DEM_Conn directly with no placeholders, so the unprefixed table name resolves in
        ' DEM_Conn's default database; any failure returns Nothing.
        Try

            ' Γέμισε τις καταχωρήσεις
            Using Cnn = New MySqlConnection(MainForm.DEM_Conn.ConnectionString)
                Cnn.Open()
                Dim Sql As String = "SELECT Layout FROM m0_settings_Layout_Filters WHERE Type = 'Layout' AND user = '" & Escape_SQL_Value(MainForm.Username) & "' AND Form_Name = '" & Escape_SQL_Value(Form_Name) & "_" & Escape_SQL_Value(View_Name) & "'"
                SQL_Adapter.SelectCommand = New MySqlCommand(Sql, Cnn)
                ' With no matching row ExecuteScalar gives Nothing and CType passes it on, so the
                ' caller gets Nothing. A NULL column makes CType throw, and the Catch also turns
                ' that into Nothing.
                Dim Layout = CType(SQL_Adapter.SelectCommand.ExecuteScalar(), Byte())
                Cnn.Close()
                Return Layout
            End Using

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ' Σβήσε Διάταξη
    Public Sub Delete_Grid_Layout(Form_Name As String, View_Name As String)
        ' Errors are caught and discarded, so a failed delete leaves the saved layout in place and
        ' gives the caller no sign.
        Try

            ' Γέμισε τις καταχωρήσεις
            Using Cnn = New MySqlConnection(MainForm.DEM_Conn.ConnectionString)
                Cnn.Open()
                Dim Sql As String = "DELETE FROM m0_settings_Layout_Filters WHERE Type = 'Layout' AND user = '" & Escape_SQL_Value(MainForm.Username) & "' AND Form_Name = '" & Escape_SQL_Value(Form_Name) & "_" & Escape_SQL_Value(View_Name) & "'"
                SQL_Adapter.DeleteCommand = New MySqlCommand(Sql, Cnn)
                ' Removes every layout row for this user and key, so any duplicates created
                ' earlier are deleted together.
                SQL_Adapter.DeleteCommand.ExecuteNonQuery()
                Cnn.Close()
            End Using

        Catch ex As Exception
        End Try
    End Sub

    ' Με το που ζητηθεί επεξεργασία, ελέγχει αν είναι κλεισμένη και επιστρέφει αν είναι
    Public Function Record_Is_Locked_By_User(Table_Name As String, ID As Long) As Boolean

        ' A lock is any m0_locked_recs row for this table and record, whoever owns it, so a record
        ' locked by the current user is also reported as locked.
        Dim User_Locked = RETURN_SINGLE_VALUE("SELECT user from [DEM_DB].m0_locked_recs WHERE Table_Name = '" & Escape_SQL_Value(Table_Name) & "' AND Rec_Num = '" & ID & "'")
        ' "" covers both a missing lock row and a NULL user column.
        If User_Locked = "" Then
            Return False
        Else

            ' Εμφάνισε το σφάλμα και επιστοέψε κλειδωμένο
            DevExpress.XtraEditors.XtraMessageBox.Show("Η εγγραφή βρίσκεται σε επεξεργασία από τον Χρήστη [" & RETURN_SINGLE_VALUE("SELECT p100 FROM [PEG_DB].us0 WHERE p01 = '" & Escape_SQL_Value(User_Locked) & "'") & "].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If

    End Function

    ' Με το που σημαδευτεί άρχισμα για επεξεργασία και εγγραφή στη βάση, δεσμέυει την εγγραφή
    Public Function Lock_Record_For_Edit(Table_Name As String, ID As Long) As Boolean

        ' Αν είναι ήδη κλεισμένη επέστρεψε σφάλμα
        If Record_Is_Locked_By_User(Table_Name, ID) Then
            ' The check above has already shown the message; False tells the caller not to open
            ' the record for editing.
            Return False
        End If

        ' Συνέχισε κλείσε την
        DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_locked_recs
                (Table_Name, User, Rec_Num, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES
                ('" & Escape_SQL_Value(Table_Name) & "', '" & Escape_SQL_Value(MainForm.Username) & "', '" & ID & "', " & GET_REM_For_ERP_Insert() & ")")
        ' Reached only after the lock row is written with the current user and the six rem values
        ' from GET_REM_For_ERP_Insert; an insert error propagates from DATABASE_UPDATE instead.
        Return True

    End Function

    ' Με το που βγούμε από την σελίδα επεξεργασίας, ανοίγει το κλίδωμα
    Public Sub Unlock_Record_After_Edit(Table_Name As String, ID As Long)

        ' διέγραψε το κλείδωμα
        DATABASE_DELETE("DELETE FROM [DEM_DB].m0_locked_recs WHERE Table_Name = '" & Escape_SQL_Value(Table_Name) & "' AND Rec_Num = '" & ID & "' AND User = '" & Escape_SQL_Value(MainForm.Username) & "'")

    End Sub

    ''' <summary>
    ''' Unlike RETURN_TABLE, placeholders here become bare names without backticks, so [PEG_DB].t
    ''' becomes pegname.t. Errors are shown in a message box and turned into Nothing.
    ''' </summary>
    Public Function RETURN_BYTES(Query As String) As Byte()


        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", MainForm.DEM_Conn.Database)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", MainForm.PEG_Conn.Database)

        Try

            ' Εκτέλεση Query
            Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
                CnnPEG.Open()
                SQL_Adapter.SelectCommand = New MySqlCommand(Query, CnnPEG)
                Dim Returned_Value = SQL_Adapter.SelectCommand.ExecuteScalar

                ' A missing row and a NULL column both return Nothing; returning inside Using
                ' still disposes the connection.
                If Returned_Value Is Nothing Or IsDBNull(Returned_Value) Then Return Nothing
                CnnPEG.Close()
                ' A non-binary column makes CType throw, and the Catch below shows the message and
                ' returns Nothing.
                Return CType(Returned_Value, Byte())
            End Using

        Catch ex As Exception
            MsgBox("Σφάλμα κατά την εκτέλεση MySQL [Data Bytes Return] Query." & vbCrLf & vbCrLf &
                   "Σφάλμα: " & ex.Message, MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
            Return Nothing
        End Try

    End Function

    ' Έλεγξε Δικαίωμα Χρήστη 
    Public Function Check_User_Access(Username As String, Kathgoria As String, Setting_ID As String) As Boolean

        ' Access needs an m0_users_access row with enabled = '1' linking the user to the setting
        ' found by kathgoria and perigrafh. If no setting matches, the subquery is NULL, no row
        ' matches, and the result is False. If more than one setting matches, the server raises an
        ' error, which propagates.
        If RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_users_access WHERE enabled = '1' AND user_id = '" & Escape_SQL_Value(Username) & "' AND setting_id = (SELECT nr01 FROM [DEM_DB].m0_users_access_settings WHERE kathgoria = '" & Escape_SQL_Value(Kathgoria) & "' AND perigrafh = '" & Escape_SQL_Value(Setting_ID) & "')") = "" Then
            Return False
        End If
        Return True

    End Function

    ' Επανέφερε Μοναδική Τιμή => Decimal
    Public Function RETURN_SINGLE_VALUE_DECIMAL(Query As String) As Decimal

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", MainForm.DEM_Conn.Database)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", MainForm.PEG_Conn.Database)

        ' Εκτέλεση Query
        Dim Returned_Value As Object
        ' Placeholders here become bare database names, as in RETURN_BYTES.
        Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
            CnnPEG.Open()
            SQL_Adapter.SelectCommand = New MySqlCommand(Query, CnnPEG)
            Returned_Value = SQL_Adapter.SelectCommand.ExecuteScalar
            CnnPEG.Close()
        End Using
        ' A missing row or NULL gives 0 rather than the -1 of the Long variant, so a SUM over no
        ' rows reads as zero.
        If Returned_Value IsNot Nothing AndAlso Not IsDBNull(Returned_Value) Then
            RETURN_SINGLE_VALUE_DECIMAL = CDec(Returned_Value)
        Else
            RETURN_SINGLE_VALUE_DECIMAL = CDec(0)
        End If

    End Function

    ' Διόρθωσε Βάση Δεδομένων => Image Stream
    Public Sub DATABASE_UPDATE_WITH_IMAGE(Query As String, Image_Stream As Byte())

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", MainForm.DEM_Conn.Database)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", MainForm.PEG_Conn.Database)

        ' Εκτέλεση Query
        Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
            ' The query must contain @ImageStream; placeholders were replaced with bare names
            ' above.
            CnnPEG.Open()
            SQL_Adapter.UpdateCommand = New MySqlCommand(Query, CnnPEG)
            ' The bytes are bound as a parameter value, so the query text carries only the
            ' @ImageStream marker.
            SQL_Adapter.UpdateCommand.Parameters.AddWithValue("@ImageStream", Image_Stream)

            SQL_Adapter.UpdateCommand.ExecuteNonQuery()
            CnnPEG.Close()
        End Using

    End Sub

    ' Διόρθωσε Βάση Δεδομένων => Image Stream + Επιστροφή Last Insert ID
    Public Function DATABASE_UPDATE_WITH_IMAGE_RETURN_LAST_ID(Query As String, Image_Stream As Byte()) As Integer

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", MainForm.DEM_Conn.Database)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", MainForm.PEG_Conn.Database)

        ' Εκτέλεση Query
        Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
            CnnPEG.Open()
            SQL_Adapter.UpdateCommand = New MySqlCommand(Query, CnnPEG)
            SQL_Adapter.UpdateCommand.Parameters.AddWithValue("@ImageStream", Image_Stream)
            ' ExecuteScalar is used so the query can end with a SELECT that returns the new row's
            ' id.
            Dim Returned_Value = SQL_Adapter.UpdateCommand.ExecuteScalar
            CnnPEG.Close()

            ' IsNumeric rules out Nothing and non-numeric text before CInt runs, because OrElse
            ' skips CInt for them. The warning shows for those cases and for ids below 1.
            If Not IsNumeric(Returned_Value) OrElse CInt(Returned_Value) < 1 Then
                MsgBox("Σφάλμα κατά την εκτέλεση MySQL [DATABASE_UPDATE_RETURN_LAST_ID] Query." & vbCrLf & vbCrLf &
                       "Σφάλμα: Το Query δεν εκτελέστηκε !! Η τιμή επιστροφής είναι εσφαλμένη. Ενημερώστε τον κατασκευαστή.", MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
            End If
            ' The value is returned even after the warning: Nothing converts to 0, while DBNull or
            ' non-numeric text throws here to the caller.
            Return CType(Returned_Value, Integer)
        End Using


    End Function



    ' Επέστρεψε Εικόνα από Βάση Δεδομένων => από Image Stream
    Public Function RETURN_IMAGE_STREAM(Query As String) As Byte()


        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", MainForm.DEM_Conn.Database)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", MainForm.PEG_Conn.Database)

        ' A failure opening the connection is shown and gives Nothing; query or cast failures
        ' inside fall back to a built-in image instead.
        Try


            ' Εκτέλεση Query
            Dim CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
            CnnPEG.Open()
            SQL_Adapter.SelectCommand = New MySqlCommand(Query, CnnPEG)

            Dim Image_Byte As Byte() = Nothing

            Try

                ' No row gives Nothing, handled below; a NULL or non-binary column makes CType
                ' throw into the inner Catch.
                Image_Byte = CType(SQL_Adapter.SelectCommand.ExecuteScalar(), Byte())

            Catch ex As Exception

                ' Converts the insertimage_32x32 resource to bytes, so the caller gets a
                ' displayable image whenever the query cannot supply one.
                Dim Img As New ImageConverter
                Image_Byte = CType(Img.ConvertTo(My.Resources.insertimage_32x32, GetType(Byte())), Byte())

            End Try

            ' A missing row also gets the fallback image, so this path never returns Nothing.
            If Image_Byte Is Nothing Then

                Dim Img As New ImageConverter
                Image_Byte = CType(Img.ConvertTo(My.Resources.insertimage_32x32, GetType(Byte())), Byte())

            End If

            CnnPEG.Close()

            Return Image_Byte

        Catch ex As Exception
            MsgBox("Σφάλμα κατά την εκτέλεση MySQL [Image Stream Value Return] Query." & vbCrLf & vbCrLf &
                   "Σφάλμα: " & ex.Message, MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
            Return Nothing
        End Try

    End Function


    ' Διόρθωσε Βάση Δεδομένων => Text
    Public Sub DATABASE_UPDATE_WITH_TEXT(Query As String, Text As String)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", MainForm.DEM_Conn.Database)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", MainForm.PEG_Conn.Database)

        ' The query must contain @Text. Errors are shown in a message box and not rethrown, so
        ' callers cannot tell that an update failed.
        Try


            ' Εκτέλεση Query
            Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
                CnnPEG.Open()
                SQL_Adapter.UpdateCommand = New MySqlCommand(Query, CnnPEG)
                ' Text is sent as a parameter, so quotes inside it need no escaping.
                SQL_Adapter.UpdateCommand.Parameters.AddWithValue("@Text", Text)
                SQL_Adapter.UpdateCommand.ExecuteNonQuery()
                CnnPEG.Close()
            End Using

        Catch ex As Exception
            MsgBox("Σφάλμα κατά την εκτέλεση MySQL [Update With Image] Query." & vbCrLf & vbCrLf &
                   "Σφάλμα: " & ex.Message, MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
        End Try

    End Sub

    ' Σβήσε Καταρχήν Δεδομένα
    Public Sub DATABASE_DELETE(Query As String)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [DEM_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[DEM_DB]", MainForm.DEM_Conn.Database)

        ' ΣΗΜΑΝΤΙΚΟ ! Αντικατέστησε το [PEG_DB] σε [Database] για να δουλέψει η εντολή SQL !
        Query = Replace(Query, "[PEG_DB]", MainForm.PEG_Conn.Database)
        ' Failures are reported by message box and not rethrown, so callers such as
        ' Unlock_Record_After_Edit and the Move_From_* functions see no exception.
        Try

            ' Εκτέλεση Query
            Using CnnPEG As New MySqlConnection(MainForm.PEG_Conn.ConnectionString)
                CnnPEG.Open()
                SQL_Adapter.DeleteCommand = New MySqlCommand(Query, CnnPEG)
                SQL_Adapter.DeleteCommand.ExecuteNonQuery()
                CnnPEG.Close()
            End Using

        Catch ex As Exception
            MsgBox("Σφάλμα κατά την εκτέλεση MySQL [Delete] Query." & vbCrLf & vbCrLf &
                   "Σφάλμα: " & ex.Message, MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
        End Try

    End Sub

    ' Γαία REM για κατασκεύη Rec
    Public Function GET_REM_For_ERP_Insert() As String
        ' Produces six quoted values in the order date, time, user, date, time, user, filling
        ' remdate, remtime, remuser, remfdate, remftime and remfuser. Dates use yyyy-MM-dd and
        ' times HH:mm:ss. There is no leading comma and only a trailing space, so the caller adds
        ' the comma before it and closes the VALUES list.
        Return "'" & Date.Today.ToString("yyyy-MM-dd") & "', '" & Date.Now.ToString("HH:mm:ss") & "', '" & Escape_SQL_Value(MainForm.Username) & "', '" & Date.Today.ToString("yyyy-MM-dd") & "', '" & Date.Now.ToString("HH:mm:ss") & "', '" & Escape_SQL_Value(MainForm.Username) & "' "
    End Function

    ' Για κατασκευή εντολής UPDATE  από Fox
    Public Function GET_REM_For_ERP_Update() As String
        ' Produces a SET fragment for remdate, remtime and remuser with a trailing space and no
        ' trailing comma, so callers put it last in the SET list, right before WHERE.
        Return "remdate  = '" & Date.Today.ToString("yyyy-MM-dd") & "', remtime  = '" & Date.Now.ToString("HH:mm:ss") & "', remuser  = '" & Escape_SQL_Value(MainForm.Username) & "' "
    End Function

    ' Εύρεση Κωδικού
    Public Function Find_New_NR01(DB_Table As String) As Long
        ' Every branch below overwrites this starting value.
        Find_New_NR01 = 0

        ' Παίρνουμε το αρχείο αρίθμησης
        Dim IsCloud = MainForm.Cloud_DB
        ' Cloud databases keep per-table counters in p75 and seed a missing one; LAN databases
        ' read p07 and expect the counter row to exist already.
        Select Case IsCloud
            Case True

                ' Εύρεση Κωδικού (Online)
                Find_New_NR01 = RETURN_SINGLE_VALUE_LONG("SELECT p010 FROM [PEG_DB].p75 WHERE p01= '" & Escape_SQL_Value(DB_Table) & "'")

                ' <= 0 catches the -1 that RETURN_SINGLE_VALUE_LONG returns when p75 has no row
                ' for DB_Table.
                If Find_New_NR01 <= 0 Then

                    ' Δεν υπάρχει, βάλτο
                    Find_New_NR01 = RETURN_SINGLE_VALUE_LONG("SELECT min_nr01 FROM [PEG_DB].cor000 WHERE nr01= '1'")
                    ' Seeds a counter row with nr01 = max(nr01) + 1 and p010 = min_nr01 from
                    ' cor000. On an empty p75, max is NULL, which becomes -1, so nr01 is 0. The
                    ' returned code is min_nr01 itself, without probing DB_Table.
                    Dim query As String = "INSERT INTO [PEG_DB].p75 (
nr01, p01, p010, 
remdate, remtime, remuser, remfdate, remftime, remfuser
) VALUES (
'" & RETURN_SINGLE_VALUE_LONG("SELECT max(nr01) FROM [PEG_DB].p75") + 1 & "', 
'" & Escape_SQL_Value(DB_Table) & "', 
'" & Find_New_NR01 & "', 
" & GET_REM_For_ERP_Insert() & ")"
                    DATABASE_UPDATE(query)

                Else


                    ' A non-empty sentinel forces the loop to run at least once.
                    Dim NR01_Exists = "Current_Reccord_Exists_For_Sure"
                    ' Each pass tries the next number until DB_Table has no row with it. For
                    ' example, p010 = 100 with rows 101 and 102 present yields 103, which is then
                    ' written back as the new p010.
                    While NR01_Exists <> ""

                        ' Επανευρεθεί κεκλεισμένη μέχρι να μην υπάρχει Κωδικός στον πίνακα
                        Find_New_NR01 += 1
                        ' DB_Table is quoted as an identifier, while the number is appended
                        ' unquoted as a Long.
                        NR01_Exists = RETURN_SINGLE_VALUE("SELECT nr01 FROM [PEG_DB]." & Quote_SQL_Identifier(DB_Table) & " WHERE nr01 = " & Find_New_NR01)

                    End While

                    ' Κάνε αύξηση στο αρχείο αρίθμησης !
                    DATABASE_UPDATE("UPDATE [PEG_DB].p75 SET                                                                                  
                    p010 = '" & Find_New_NR01 & "', 
" & GET_REM_For_ERP_Update() & "WHERE p01 = '" & Escape_SQL_Value(DB_Table) & "'")
                End If

            ' If p07 has no row for DB_Table, the start value is -1, so the search begins at 0,
            ' and the UPDATE below matches no row, so no counter is stored.
            Case Else

                ' Εύρεση Κωδικού (LAN)
                Find_New_NR01 = RETURN_SINGLE_VALUE_LONG("SELECT p010 FROM [PEG_DB].p07 WHERE p01= '" & Escape_SQL_Value(DB_Table) & "'")


                Dim NR01_Exists = "Current_Reccord_Exists_For_Sure"
                While NR01_Exists <> ""

                    ' Επανευρεθεί κεκλεισμένη μέχρι να μην υπάρχει Κωδικός στον πίνακα
                    Find_New_NR01 += 1
                    NR01_Exists = RETURN_SINGLE_VALUE("SELECT nr01 FROM [PEG_DB]." & Quote_SQL_Identifier(DB_Table) & " WHERE nr01 = " & Find_New_NR01)

                End While

                ' Κάνε αύξηση στο αρχείο αρίθμησης !
                DATABASE_UPDATE("UPDATE [PEG_DB].p07 SET                                                                                  
                    p010 = '" & Find_New_NR01 & "', 
" & GET_REM_For_ERP_Update() & "WHERE p01 = '" & Escape_SQL_Value(DB_Table) & "'")

        End Select


    End Function

    ' Export
    Public Function Fr_Export_ERP_Manager(Connection_String As String, DB_Name As String, Output_Filename As String) As String

        ' Returns "" on success or the exception message on failure, closing the splash form on
        ' both paths.
        Try


            ' Αν χρειάζονται more info => https://dev.mysql.com/doc/connector-net/en/connector-net-programming-mysqlbackup-database-export.html

            Using connection As New MySqlConnection(Connection_String & ";Database=" & DB_Name & ";Persist Security Info=True;Character Set=utf8;")
                ' MySqlBackup runs all of its statements through this command and its connection,
                ' so the connection must be open before ExportToFile.
                Using command As New MySqlCommand With {.Connection = connection}
                    Using mb As New MySqlBackup(command)

                        command.Connection = connection

                        ' These statements are written at the top of the dump file: they save the
                        ' session settings and turn off unique and foreign key checks and SQL
                        ' notes while the dump is replayed.
                        Dim query_header As New List(Of String)
                        query_header.Add("/*!40101 SET @OLD_CHARACTER_SET_CLIENT=@@CHARACTER_SET_CLIENT */;")
                        query_header.Add("/*!40101 SET @OLD_CHARACTER_SET_RESULTS=@@CHARACTER_SET_RESULTS */;")
                        query_header.Add("/*!40101 SET @OLD_COLLATION_CONNECTION=@@COLLATION_CONNECTION */;")
                        query_header.Add("/*!40101 SET NAMES utf8 */;")
                        query_header.Add("/*!40103 SET @OLD_TIME_ZONE=@@TIME_ZONE */;")
                        query_header.Add("/*!40103 SET TIME_ZONE='+00:00' */;")
                        query_header.Add("/*!40014 SET @OLD_UNIQUE_CHECKS=@@UNIQUE_CHECKS, UNIQUE_CHECKS=0 */;")
                        query_header.Add("/*!40014 SET @OLD_FOREIGN_KEY_CHECKS=@@FOREIGN_KEY_CHECKS, FOREIGN_KEY_CHECKS=0 */;")
                        query_header.Add("/*!40101 SET @OLD_SQL_MODE=@@SQL_MODE, SQL_MODE='NO_AUTO_VALUE_ON_ZERO' */;")
                        query_header.Add("/*!40111 SET @OLD_SQL_NOTES=@@SQL_NOTES, SQL_NOTES=0 */;")

                        Dim all_tables_query_name = New Dictionary(Of String, String)
                        ' Only the config table is exported, and its row query selects just rows
                        ' with nr01 = -1; with ExportTableStructure on, the file holds the table's
                        ' definition plus any such rows.
                        all_tables_query_name.Add("config", "SELECT * FROM " & Quote_SQL_Identifier(DB_Name) & ".config WHERE nr01 = -1")

                        mb.ExportInfo.SetDocumentHeaders(query_header)

                        ' The dictionary maps each table name to the SELECT whose rows are written
                        ' for it.
                        mb.ExportInfo.TablesToBeExportedDic = all_tables_query_name
                        mb.ExportInfo.TextEncoding = Encoding.UTF8

                        ' No DROP or CREATE DATABASE and no DROP TABLE statements are written, so
                        ' the file is applied on top of an existing database.
                        mb.ExportInfo.AddDropDatabase = False
                        mb.ExportInfo.AddDropTable = False
                        mb.ExportInfo.AddCreateDatabase = False
                        mb.ExportInfo.ExportTableStructure = True
                        mb.ExportInfo.ExportRows = True
                        mb.ExportInfo.RecordDumpTime = True
                        mb.ExportInfo.ResetAutoIncrement = False

                        mb.ExportInfo.ExportFunctions = True
                        mb.ExportInfo.ExportProcedures = True
                        mb.ExportInfo.ExportTriggers = True
                        mb.ExportInfo.ExportEvents = True
                        mb.ExportInfo.ExportViews = True
                        mb.ExportInfo.ExportRoutinesWithoutDefiner = False


                        ' Rows are written as INSERT ... ON DUPLICATE KEY UPDATE, so replaying the
                        ' file over existing data updates matching keys instead of failing on
                        ' them.
                        mb.ExportInfo.RowsExportMode = RowsDataExportMode.OnDuplicateKeyUpdate
                        mb.ExportInfo.WrapWithinTransaction = False 'This feature is useful only on InnoDB tables.
                        mb.ExportInfo.IntervalForProgressReport = 100

                        ' 120 extra bar steps are reserved only when more than 500 tables are
                        ' exported. Here the dictionary has one entry, so Progress_Collect is 0
                        ' and Progress_Max is 1.
                        Progress_Collect = If(all_tables_query_name.Count > 500, 120, 0)
                        Progress_Max = all_tables_query_name.Count + Progress_Collect
                        CurrentTableIndex = -1

                        ' Closes whatever splash form was open so the progress form replaces it.
                        SplashScreenManager.CloseForm(False)

                        SplashScreenManager.ShowForm(Settings_DataBase, GetType(WaitForm_Progress), True, True, False)

                        SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetMaximum, Progress_Max)
                        SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetDescription, "Συλλογή Δεδομένων σε εξέλιξη...")

                        Threading.Thread.Sleep(25)

                        ' The timer ticks once a second before the first progress event arrives,
                        ' and it is enabled only for exports of more than 500 tables.
                        Progress_Timer_Counter = 0
                        BackupTimer.Interval = 1000
                        If all_tables_query_name.Count > 500 Then
                            BackupTimer.Enabled = True
                        End If

                        'Parse data for SplashScreen
                        AddHandler mb.ExportProgressChanged, AddressOf ExportProgressChanged
                        AddHandler mb.ExportCompleted, AddressOf ExportCompleted

                        ' ExportToFile blocks until the file is written; the progress and
                        ' completion handlers fire during the call.
                        connection.Open()
                        mb.ExportToFile(Output_Filename)
                        connection.Close()

                        RemoveHandler mb.ExportProgressChanged, AddressOf ExportProgressChanged
                        RemoveHandler mb.ExportCompleted, AddressOf ExportCompleted
                    End Using
                End Using
            End Using

            ' ExportCompleted normally closes the form already; closing here covers the path where
            ' it did not fire.
            SplashScreenManager.CloseForm(False)
            Return ""

        Catch ex As Exception
            SplashScreenManager.CloseForm(False)
            Return ex.Message
        End Try

    End Function

    ' Backup
    Public Function Fr_DB_Export(Connection_String As String, DB_Name As String, Output_Filename As String) As String

        ' Full backup: unlike Fr_Export_ERP_Manager it lists every table with SHOW TABLES, adds a
        ' CREATE DATABASE statement and writes rows as plain INSERTs.
        Try


            ' Αν χρειάζονται more info => https://dev.mysql.com/doc/connector-net/en/connector-net-programming-mysqlbackup-database-export.html

            Using connection As New MySqlConnection(Connection_String & ";Database=" & DB_Name & ";Persist Security Info=True;Character Set=utf8;")
                Using command As New MySqlCommand With {.Connection = connection}
                    Using mb As New MySqlBackup(command)

                        command.Connection = connection

                        Dim query_header As New List(Of String)
                        query_header.Add("/*!40101 SET @OLD_CHARACTER_SET_CLIENT=@@CHARACTER_SET_CLIENT */;")
                        query_header.Add("/*!40101 SET @OLD_CHARACTER_SET_RESULTS=@@CHARACTER_SET_RESULTS */;")
                        query_header.Add("/*!40101 SET @OLD_COLLATION_CONNECTION=@@COLLATION_CONNECTION */;")
                        query_header.Add("/*!40101 SET NAMES utf8 */;")
                        query_header.Add("/*!40103 SET @OLD_TIME_ZONE=@@TIME_ZONE */;")
                        query_header.Add("/*!40103 SET TIME_ZONE='+00:00' */;")
                        query_header.Add("/*!40014 SET @OLD_UNIQUE_CHECKS=@@UNIQUE_CHECKS, UNIQUE_CHECKS=0 */;")
                        query_header.Add("/*!40014 SET @OLD_FOREIGN_KEY_CHECKS=@@FOREIGN_KEY_CHECKS, FOREIGN_KEY_CHECKS=0 */;")
                        query_header.Add("/*!40101 SET @OLD_SQL_MODE=@@SQL_MODE, SQL_MODE='NO_AUTO_VALUE_ON_ZERO' */;")
                        query_header.Add("/*!40111 SET @OLD_SQL_NOTES=@@SQL_NOTES, SQL_NOTES=0 */;")


                        ' Get all tables
                        Dim all_tables_query_name As New Dictionary(Of String, String)

                        Dim dt As New DataTable
                        Try
                            'Parse display tables and database
                            Dim sq As String = "USE " & Quote_SQL_Identifier(DB_Name) & "; SHOW TABLES;"
                            Using cnn = New MySqlConnection(Connection_String)
                                SQL_Adapter.SelectCommand = New MySqlCommand(sq, cnn)
                                SQL_Adapter.Fill(dt)
                            End Using

                        Catch ex As Exception
                            ' A failure listing tables returns its message before the splash form
                            ' is touched.
                            Return ex.Message
                        End Try

                        'Get all tables that will be display
                        For Each DR As DataRow In dt.Rows
                            ' Each table maps to a fully quoted SELECT; table x in database d
                            ' gives SELECT * FROM `d`.`x`.
                            all_tables_query_name.Add(DR(0).ToString, "SELECT * FROM " & Quote_SQL_Identifier(DB_Name) & "." & Quote_SQL_Identifier(DR(0).ToString) & "")
                        Next


                        mb.ExportInfo.SetDocumentHeaders(query_header)

                        mb.ExportInfo.TablesToBeExportedDic = all_tables_query_name
                        mb.ExportInfo.TextEncoding = Encoding.UTF8

                        mb.ExportInfo.AddDropDatabase = False
                        mb.ExportInfo.AddDropTable = False
                        ' Adds a CREATE DATABASE statement so the file can recreate the database
                        ' on its own.
                        mb.ExportInfo.AddCreateDatabase = True
                        mb.ExportInfo.ExportTableStructure = True
                        mb.ExportInfo.ExportRows = True
                        mb.ExportInfo.RecordDumpTime = True
                        mb.ExportInfo.ResetAutoIncrement = False


                        mb.ExportInfo.ExportFunctions = True
                        mb.ExportInfo.ExportProcedures = True
                        mb.ExportInfo.ExportTriggers = True
                        mb.ExportInfo.ExportEvents = True
                        mb.ExportInfo.ExportViews = True
                        mb.ExportInfo.ExportRoutinesWithoutDefiner = False


                        ' Rows are written as plain INSERT statements, so replaying the file into
                        ' a database with existing keys fails on duplicates.
                        mb.ExportInfo.RowsExportMode = RowsDataExportMode.Insert
                        mb.ExportInfo.WrapWithinTransaction = False 'This feature is useful only on InnoDB tables.


                        ' For 600 tables, Progress_Collect is 120 and Progress_Max is 720; for 50
                        ' tables they are 0 and 50.
                        Progress_Collect = If(all_tables_query_name.Count > 500, 120, 0)
                        Progress_Max = all_tables_query_name.Count + Progress_Collect
                        CurrentTableIndex = -1

                        SplashScreenManager.CloseForm(False)

                        SplashScreenManager.ShowForm(Settings_DataBase, GetType(WaitForm_Progress), True, True, False)

                        SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetMaximum, Progress_Max)
                        SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetDescription, "Συλλογή Δεδομένων σε εξέλιξη...")

                        Threading.Thread.Sleep(25)

                        Progress_Timer_Counter = 0
                        BackupTimer.Interval = 1000
                        If all_tables_query_name.Count > 500 Then
                            BackupTimer.Enabled = True
                        End If

                        'Parse data for SplashScreen
                        AddHandler mb.ExportProgressChanged, AddressOf ExportProgressChanged
                        AddHandler mb.ExportCompleted, AddressOf ExportCompleted

                        connection.Open()
                        mb.ExportToFile(Output_Filename)
                        connection.Close()

                        RemoveHandler mb.ExportProgressChanged, AddressOf ExportProgressChanged
                        RemoveHandler mb.ExportCompleted, AddressOf ExportCompleted
                    End Using
                End Using
            End Using

            SplashScreenManager.CloseForm(False)
            Return ""

        Catch ex As Exception
            SplashScreenManager.CloseForm(False)
            Return ex.Message.ToString
        End Try

    End Function

    ''' <summary>
    ''' Bar maximum: the table count plus Progress_Collect.
    ''' </summary>
    Dim Progress_Max As Integer
    ''' <summary>
    ''' Number of timer ticks since the export started, compared with Progress_Collect to stop the
    ''' timer.
    ''' </summary>
    Dim Progress_Timer_Counter As Integer
    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread rather than the UI thread; its
    ''' ticks only push progress 0 to the splash form.
    ''' </summary>
    Dim WithEvents BackupTimer As New System.Timers.Timer
    Private CurrentTableIndex As Integer
    ''' <summary>
    ''' 120 when more than 500 tables are exported, otherwise 0. It offsets every reported table
    ''' index and bounds the timer's ticks.
    ''' </summary>
    Dim Progress_Collect As Integer

    ''' <summary>
    ''' Stops the timer as soon as real progress arrives.
    ''' </summary>
    Private Sub ExportProgressChanged(sender As Object, e As ExportProgressArgs)
        BackupTimer.Enabled = False

        ' Shifts the table index by Progress_Collect, so table 10 of 600 sets the bar to 130 of
        ' 720.
        SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetProgress, e.CurrentTableIndex + Progress_Collect)
        SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetDescription, "Backup σε εξέλιξη... " & e.CurrentTableIndex & "/" & e.TotalTables & " [" & e.CurrentTableName.ToString & "]")
    End Sub

    ''' <summary>
    ''' Stops the timer and closes the progress form when MySqlBackup reports the export finished.
    ''' </summary>
    Private Sub ExportCompleted(sender As Object, e As ExportCompleteArgs)
        BackupTimer.Enabled = False
        SplashScreenManager.CloseForm(False)
    End Sub

    ''' <summary>
    ''' Each tick holds the bar at 0 and counts one more second. After Progress_Collect ticks, 120
    ''' seconds at the 1000 ms interval, the timer stops itself.
    ''' </summary>
    Private Sub BackupTimer_Tick(sender As Object, e As EventArgs) Handles BackupTimer.Elapsed

        Progress_Timer_Counter += 1
        SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetProgress, 0)

        If Progress_Timer_Counter = Progress_Collect Then
            BackupTimer.Enabled = False
        End If
    End Sub

    ' Ανάκτησε Διάταξη για Μηνύματα
    Public Function Load_Form_Layout(Form_Column As String) As Byte()
        ' Reads the column named by Form_Column, quoted as an identifier, from row nr01 = 2 in
        ' DEM_Conn's default database; any failure, including a NULL or non-binary value, returns
        ' Nothing.
        Try

            ' Γέμισε τις καταχωρήσεις
            Using Cnn = New MySqlConnection(MainForm.DEM_Conn.ConnectionString)
                Cnn.Open()
                Dim Sql As String = "SELECT " & Quote_SQL_Identifier(Form_Column) & " FROM m0_settings_apostoles_email_sms WHERE nr01 = '2'"
                SQL_Adapter.SelectCommand = New MySqlCommand(Sql, Cnn)
                Dim Layout = CType(SQL_Adapter.SelectCommand.ExecuteScalar(), Byte())
                Cnn.Close()
                Return Layout
            End Using

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ' Σβήσε την εγγραφή και πήγαινέ την καταγύρτου
    Public Function Move_From_i01_To_Dels(nr01 As Long) As Boolean
        ' Copies row nr01 of i01 into i01_dels, adding deletion date, time and user, then deletes
        ' it from i01; any exception gives False.
        Try

            Using ds = New DataSet

                ' Πάρε τα ονόματα των colum
                Dim sql As String = "SELECT
                        `COLUMN_NAME` 
                    FROM `INFORMATION_SCHEMA`.`COLUMNS` 
                    WHERE `TABLE_SCHEMA`='" & Escape_SQL_Value(MainForm.PEG_Conn.Database) & "' AND
                          `TABLE_NAME`='i01';"

                ' Column names come from INFORMATION_SCHEMA for the PEG database, so the copy
                ' follows i01's current columns. i01_dels needs the same columns plus remddate,
                ' remdtime and remduser.
                ds.Tables.Add(RETURN_TABLE(sql, "Columns"))
                ' Columns nr01 and p01 give the list `nr01`, `p01`, which is used for both the
                ' INSERT target and the SELECT.
                Dim strListWithCharacters = String.Join(", ", ds.Tables("Columns").AsEnumerable().[Select](Function(row) Quote_SQL_Identifier(row(0).ToString())).ToList())
                ' FROM i01 has no database prefix, so it resolves in PEG_Conn's default database,
                ' the same one the column list was read from.
                DATABASE_UPDATE("INSERT INTO [PEG_DB].i01_dels (" & strListWithCharacters & ", remddate, remdtime, remduser) SELECT " & strListWithCharacters & ", '" & Date.Today.ToString("yyyy-MM-dd") & "', '" & Date.Now.ToString("HH:mm:ss") & "', '" & Escape_SQL_Value(MainForm.Username) & "' FROM i01 WHERE nr01 = '" & nr01 & "'")
                ' DATABASE_UPDATE throws on failure, so a failed copy skips this delete and the
                ' function returns False.
                DATABASE_DELETE("DELETE FROM [PEG_DB].i01 WHERE nr01 = '" & nr01 & "'")

            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Σβήσε την εγγραφή και πήγαινέ την καταγύρτου με βάση Table
    Public Function Move_From_Table_To_Dels(Table_Name As String, nr01 As Long) As Boolean
        ' General form of Move_From_i01_To_Dels: the target is Table_Name with _dels appended and
        ' quoted as one name, so a01 becomes `a01_dels`.
        Try

            Dim DB_Name = MainForm.PEG_Conn.Database
            Using ds = New DataSet

                ' Πάρε τα ονόματα των colum
                Dim sql As String = "SELECT
                        `COLUMN_NAME` 
                    FROM `INFORMATION_SCHEMA`.`COLUMNS` 
                    WHERE `TABLE_SCHEMA`= '" & Escape_SQL_Value(DB_Name) & "' AND
                          `TABLE_NAME`='" & Escape_SQL_Value(Table_Name) & "';"

                ' If Table_Name does not exist, the column list is empty and the INSERT begins
                ' with "(, remddate". The server rejects that, so the function returns False
                ' before anything is deleted.
                ds.Tables.Add(RETURN_TABLE(sql, "Columns"))
                Dim strListWithCharacters = String.Join(", ", ds.Tables("Columns").AsEnumerable().[Select](Function(row) Quote_SQL_Identifier(row(0).ToString())).ToList())

                DATABASE_UPDATE("INSERT INTO [PEG_DB]." & Quote_SQL_Identifier(Table_Name & "_dels") & " (" & strListWithCharacters & ", remddate, remdtime, remduser) SELECT " & strListWithCharacters & ", '" & Date.Today.ToString("yyyy-MM-dd") & "', '" & Date.Now.ToString("HH:mm:ss") & "', '" & Escape_SQL_Value(MainForm.Username) & "' FROM [PEG_DB]." & Quote_SQL_Identifier(Table_Name) & " WHERE nr01 = '" & nr01 & "'")
                DATABASE_DELETE("DELETE FROM [PEG_DB]." & Quote_SQL_Identifier(Table_Name) & " WHERE nr01 = '" & nr01 & "'")

            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Προσθέστε νέα εγγραφή στο //a01//Υπόλοιπα στοιχεία πελάτη
    Public Function Add_New_A01_Reccord(Stoixeia As DataRow) As Integer

        Dim Sql As String = "INSERT INTO [PEG_DB].a01 (p19, p23, p20, pc22, p22, p4, p7, p5, p190, p2, p3, p8, p9, p01, p48, p02,
            p45, p25, p05, p21, p0100, p801, pnr01, p0101, pl20, p07,)
 VALUES (
'" & Stoixeia("Epwnymia").ToString & "', 
'" & Stoixeia("Epaggelma").ToString & "', 
'" & Stoixeia("AFM").ToString & "', 
'" & Stoixeia("Kwd_DOY").ToString & "', 
'" & Stoixeia("DOY").ToString & "', 
'" & Stoixeia("Dieythinsh").ToString & "', 
'" & Stoixeia("tk").ToString & "', 
'" & Stoixeia("Polh_Perioxh").ToString & "', 
'" & Stoixeia("Diakritiko").ToString & "', 
'" & Stoixeia("Epwnymo").ToString & "', 
'" & Stoixeia("Onoma").ToString & "', 
'" & Stoixeia("Thlefwno1").ToString & "', 
'" & Stoixeia("Thlefwno2").ToString & "', 
'" & Stoixeia("Email").ToString & "', 
'" & Stoixeia("Kwd_Timokatalogou").ToString & "', 
'" & Stoixeia("Kwd_Tropou_Eisprakshs").ToString & "', 
'" & Stoixeia("Kwd_Kathestws_fpa").ToString & "', 
'" & Stoixeia("Hmeromhnia_Kataxwrhshs").ToString & "', 
'" & Stoixeia("Symmetexei_sthn_Syggentrwtikh_Timologiwn").ToString & "', 
'" & Stoixeia("Logariasmos_einai_o_kwdikos_me_to_30_mprosta").ToString & "', 
'" & Stoixeia("30.00.00.0001_default_kwd_logistikhs").ToString & "', 
'" & Stoixeia("kwdikos_anaforas_einai_o_kwdikos_nr01").ToString & "', 
'" & Stoixeia("kwd_CRM").ToString & "', 
'" & Stoixeia("mh_ypoxreos_ypobolhx_sygentrwtikhs").ToString & "', 
'" & Stoixeia("Den_ginetai_elegxos_afm").ToString & "', 
'" & Stoixeia("de_symmetexei_sthn_mhniaia_katastash_fs").ToString & "', 
'" & Stoixeia("kwd_katasthmatos_gia_paragg_internet => -1").ToString & "', 
'" & Stoixeia("kwd_apothikhs_gia_aragg_internet => -1").ToString & "', 
" & GET_REM_For_ERP_Insert() & ")"

        Return 1

    End Function

#End Region

End Module
