' Dialog form that adds or edits one row of m1_akoustika_ylika. The caller sets Do_Edit and
' Do_Edit_ID before showing it. In edit mode, Load reads the row into TMP_DataSet as table "Ylika"
' and fills the controls from it. OK checks the required fields, then runs an UPDATE or an INSERT,
' keeps the new key in Last_Inserted_ID and sets DialogResult to OK.
Imports DevExpress.XtraEditors

Public Class Settings_M1_Akoustika_Ylika_Add_Edit
    Private ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' The table is stored under the name "Ylika", so a later Load must drop the earlier copy
    ''' before adding it again.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    Public Do_Edit As Boolean
    ''' <summary>
    ''' Read only when Do_Edit is True; it is placed directly into the WHERE clauses of both the
    ''' lookup and the UPDATE.
    ''' </summary>
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Stays 0 unless an insert completes, so the caller should check it only after an add.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0
    Private Sub Settings_M1_Akoustika_Ylika_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            'Get Defaults
            Call Fr_Load_DEfaults()
            If Do_Edit = True Then
                Dim MyTMP_SQL_Command As String = "SELECT
                    nr01    AS `ID`,
                    Styl    AS `Στυλ`,
                    name    AS `Περιγραφή`,
                    enabled AS `Ενεργό`
                FROM [DEM_DB].m1_akoustika_ylika
                WHERE nr01 = '" & Do_Edit_ID & "'"

                ' DataTableCollection.Add throws if a table with the same name already exists.
                If TMP_DataSet.Tables.Contains("Ylika") Then
                    TMP_DataSet.Tables.Remove("Ylika")
                End If

                TMP_DataSet.Tables.Add(RETURN_TABLE(MyTMP_SQL_Command, "Ylika"))
                ' Any count other than exactly one, including zero, closes the dialog through the
                ' Cancel button.
                If TMP_DataSet.Tables("Ylika").Rows.Count <> 1 Then
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    BTN_Cancel.PerformClick()
                Else
                    Me.Text = "Επεξεργασία Υλικού" & " [" & Do_Edit_ID.ToString & "]"

                    TXT_Kwdikos.Text = Do_Edit_ID.ToString
                    Combo_Styl.Text = TMP_DataSet.Tables("Ylika").Rows(0).Item("Στυλ").ToString
                    TXT_Perigrafh.Text = TMP_DataSet.Tables("Ylika").Rows(0).Item("Περιγραφή").ToString

                    ' A DBNull value here makes CBool throw, which the Catch below reports.
                    CHK_Enabled.Checked = CBool(TMP_DataSet.Tables("Ylika").Rows(0).Item("Ενεργό"))
                End If
            End If


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Ylika_Add_Edit_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fr_Load_DEfaults()

    End Sub

    'Check Fields
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Dim Is_Ok As Boolean = True

        Try
            ' Style and description are both required; the enabled flag may be either value.
            If TXT_Perigrafh.Text = "" Or Combo_Styl.Text = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'Add or Update
            If Do_Edit = True Then
                ' Is_Ok is never set to False, so this Case matches whenever Do_Edit is True.
                Select Case Do_Edit
                    Case Is_Ok
                        DATABASE_UPDATE("UPDATE [DEM_DB].m1_akoustika_ylika SET 
styl    = '" & EscapeSTR(Combo_Styl.Text) & "', 
name    = '" & EscapeSTR(TXT_Perigrafh.Text) & "', 
enabled =  " & CHK_Enabled.Checked & ", 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
                End Select
            Else
                Dim MyTMP_SQL As String = "INSERT INTO [DEM_DB].m1_akoustika_ylika (styl, name, enabled, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ( 
'" & EscapeSTR(Combo_Styl.Text) & "', 
'" & EscapeSTR(TXT_Perigrafh.Text) & "', 
 " & CHK_Enabled.Checked & ", 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"

                ' The appended SELECT LAST_INSERT_ID() makes the same command return the new nr01.
                Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(MyTMP_SQL)

            End If

            ' Reached only when the save raised no exception; on an error the form stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
