' Adds or edits one row of the m1_akoustika_vent table through a dialog. The caller sets Do_Edit
' and Do_Edit_ID before showing it. On load in edit mode, the row with that nr01 is read into the
' "Vent" table of TMP_DataSet and copied into the controls. OK checks the description, then runs
' either an UPDATE or an INSERT and closes with DialogResult OK. Any exception is shown in a
' message box.
Imports System.Globalization
Imports DevExpress.XtraEditors

Public Class Settings_M1_Akoustika_Vent_Add_Edit
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Read during Load, so it must be set before the form is shown. True selects the UPDATE path
    ''' in BTN_OK_Click.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Set only by a successful insert; in edit mode it keeps its initial 0.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0

    Private Sub Settings_M1_Akoustika_Vent_Add_Edit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Fr_Load_DEfaults()
            If Do_Edit = True Then '                EDIT
                Dim SQL_Query_STR As String = "SELECT
                    nr01    AS `ID`,
                    name    AS `Περιγραφή`,
                    enabled AS `Ενεργό`
                FROM [DEM_DB].m1_akoustika_vent
                WHERE nr01 = '" & CStr(Do_Edit_ID) & "'"

                ' DataTableCollection.Add throws on a duplicate table name, so any earlier "Vent"
                ' table is dropped first.
                If TMP_DataSet.Tables.Contains("Vent") = True Then
                    TMP_DataSet.Tables.Remove("Vent")
                End If
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query_STR, "Vent"))
                ' Zero rows also fail this test, so the form is cancelled whenever the ID does not
                ' match exactly one row.
                If TMP_DataSet.Tables("Vent").Rows.Count() <> 1 Then
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    BTN_Cancel.PerformClick()
                    Return
                Else
                    Me.Text = "Επεξεργασία Vent [" & Do_Edit_ID.ToString & "]"
                    TXT_Kwdikos.Text = Do_Edit_ID.ToString
                    TXT_Perigrafh.Text = TMP_DataSet.Tables("Vent").Rows(0).Item("Περιγραφή").ToString
                    ' CType to Boolean throws on a DBNull value, which lands in the Catch below.
                    CHK_Enabled.Checked = CType(TMP_DataSet.Tables("Vent").Rows(0).Item("Ενεργό"), Boolean)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Vent_Add_Edit_Load).
Σφάλμα: " & ex.Message & " " & If(Not ex.InnerException Is Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Fr_Load_DEfaults()
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Dim Continue_Proccess As Boolean = True
        Try

            '                                                                              Έλεγχος για ΚΕΝΑ πεδία

            If TXT_Perigrafh.Text = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            ' EDIT = TRUE / ADD = FALSE
            Select Case Do_Edit
                Case True
                    If Do_Edit = Continue_Proccess Then
                        ' The Boolean concatenates as True or False, which the SQL reads as a
                        ' boolean literal.
                        DATABASE_UPDATE("UPDATE [DEM_DB].m1_akoustika_vent SET 
name    = '" & EscapeSTR(TXT_Perigrafh.Text) & "', 
enabled =  " & CHK_Enabled.Checked & ", 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & CStr(Do_Edit_ID) & "'")
                    End If
                Case False
                    Dim SQL_Insert_String As String = "INSERT INTO [DEM_DB].m1_akoustika_vent (name, enabled, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ( 
'" & EscapeSTR(TXT_Perigrafh.Text) & "', 
 " & CHK_Enabled.Checked & ", 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL_Insert_String)
            End Select
            ' Reached only if the database call did not throw, so the caller sees OK only after a
            ' completed save.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click).
Σφάλμα: " & ex.Message & " " & If(Not ex.InnerException Is Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
