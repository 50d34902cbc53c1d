' Dialog for adding or editing one row of the m1_akoustika_colors table, which holds a style, a
' description, an enabled flag and a colour stored as an ARGB integer. The caller sets Do_Edit and
' Do_Edit_ID before showing the form, because the Load handler reads them to decide whether to
' fill the fields from the database. BTN_OK checks the inputs and then builds either an INSERT or
' an UPDATE statement. After an insert, the new key is left in Last_Inserted_ID.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

''' <summary>
''' Μενού Προσθήκης - Επεξεργασίας Χρώματος Μετωπικών Ακουστικής.
''' </summary>
Public Class Settings_M1_Akoustika_Colors_Add_Edit
    'THE US CULTURE
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    'A TEMP DATASET TO USE INSIDE THE CLASS
    Private ReadOnly TMP_DataSet As DataSet = New DataSet

    'CHECK IF DO EDIT
    Public Do_Edit As Boolean

    'EDIT ID IF DO EDIT
    Public Do_Edit_ID As Integer

    'THE LAST INSERTED ID
    Public Last_Inserted_ID As Integer = 0

    Private Sub Settings_M1_Akoustika_Colors_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ''LOAD DEFAULT VALUES
            Fr_Load_DEfaults()

            ' In add mode nothing is loaded, so the controls keep their designer defaults.
            If Do_Edit = True Then

                Dim SQL As String = "SELECT
                    nr01    AS `ID`,
                    Styl    AS `Στυλ`,
                    name    AS `Περιγραφή`,
                    xrwma   AS `Χρώμα`,
                    enabled AS `Ενεργό`
                FROM [DEM_DB].m1_akoustika_colors
                WHERE nr01 = '" & Do_Edit_ID & "'"

                ''FILL DATAADAPTER 
                If TMP_DataSet.Tables.Contains("Colors") Then TMP_DataSet.Tables.Remove("Colors")
                ' An existing "Colors" table is removed first so that reopening in edit mode never
                ' tries to add a second table under the same name.
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Colors"))

                'CHECK IF WE HAVE CORRECT ROWS
                If TMP_DataSet.Tables("Colors").Rows.Count <> 1 Then
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Any row count other than one, including zero, stops the load here, before
                    ' any field is filled.
                    BTN_Cancel.PerformClick()
                    Exit Sub
                End If

                'TITLE
                Me.Text = "Επεξεργασία Χρώματος [" & Do_Edit_ID.ToString & "]"

                'NA GEMISW TA PEDIA
                TXT_Kwdikos.Text = Do_Edit_ID.ToString
                Combo_Styl.Text = TMP_DataSet.Tables("Colors").Rows(0).Item("Στυλ").ToString
                ' The colour column holds the ToArgb integer as text; for example "-65536" becomes
                ' opaque red.
                CPE_Xrwma.Color = Drawing.Color.FromArgb(CInt(TMP_DataSet.Tables("Colors").Rows(0).Item("Χρώμα").ToString))
                TXT_Perigrafh.Text = TMP_DataSet.Tables("Colors").Rows(0).Item("Περιγραφή").ToString
                CHK_Enabled.Checked = CBool(TMP_DataSet.Tables("Colors").Rows(0).Item("Ενεργό"))

            End If

        Catch ex As Exception
            ' Inner exception details are added so that database errors show their full cause.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Colors_Add_Edit_Load)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads default values.
    ''' </summary>
    Private Sub Fr_Load_DEfaults()

    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Dim Success As Boolean = True
        Try

            ' An ARGB value of 0 (fully transparent black) counts as no colour chosen, so that
            ' value can never be saved.
            If TXT_Perigrafh.Text = "" OrElse Combo_Styl.Text = "" OrElse CPE_Xrwma.Color.ToArgb.ToString = "0" Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Select Case Do_Edit

                ' Concatenating the Checked Boolean writes True or False, which MySQL accepts as
                ' boolean literals. The trailing SELECT LAST_INSERT_ID() returns the new nr01 in
                ' the same call.
                Case False
                    ''''''''''''''''''''
                    ''' ADD NEW MODE '''
                    ''''''''''''''''''''

                    'INSERT INTO DATABASE
                    Dim SQL As String = "INSERT INTO [DEM_DB].m1_akoustika_colors (styl, xrwma, name, enabled, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ( 
'" & EscapeSTR(Combo_Styl.Text) & "', 
'" & CPE_Xrwma.Color.ToArgb.ToString & "', 
'" & EscapeSTR(TXT_Perigrafh.Text) & "', 
 " & CHK_Enabled.Checked & ", 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                    ' The new key is kept in a public field so it can be read after the dialog
                    ' closes.
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL)

                ' Success is still True at this point, so this branch is the one taken when
                ' Do_Edit is True.
                Case Success
                    ''''''''''''''''''''''''''
                    ''' EDIT EXISTING MODE '''
                    ''''''''''''''''''''''''''

                    'UPDATE DATABASE
                    Dim SQL As String = "UPDATE [DEM_DB].m1_akoustika_colors SET 
styl    = '" & EscapeSTR(Combo_Styl.Text) & "', 
name    = '" & EscapeSTR(TXT_Perigrafh.Text) & "', 
enabled =  " & CHK_Enabled.Checked & ", 
xrwma   = '" & CPE_Xrwma.Color.ToArgb.ToString & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'"
                    DATABASE_UPDATE(SQL)

            End Select

            ' DialogResult is set only after a successful save, so validation failures and
            ' exceptions leave the dialog open.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
