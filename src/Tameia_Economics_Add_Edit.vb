Imports DevExpress.XtraEditors

''' <summary>
''' Dialog for adding or editing one row of m0_asfalistika_tameia_apodosh. The caller sets Do_Edit
''' and Do_Edit_ID before showing it. After an OK result it can read Last_Inserted_ID when a new row
''' was added.
''' </summary>
Public Class Tameia_Economics_Add_Edit
    ''' <summary>
    ''' Used only to format the amount, so the decimal separator in the SQL text is a dot whatever
    ''' the machine's culture is.
    ''' </summary>
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")

    ''' <summary>
    ''' Holds the row loaded for editing under the table name "Table".
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' These must be set before Load runs. When Do_Edit is True, Do_Edit_ID picks the row to load
    ''' and to update.
    ''' </summary>
    Public Do_Edit As Boolean, Do_Edit_ID As Long
    ''' <summary>
    ''' Stays 0 unless an insert succeeds.
    ''' </summary>
    Public Last_Inserted_ID As Long = 0

    ''' <summary>
    ''' Defaults are applied first, so a new entry starts at the current date and time. The edit
    ''' branch then overwrites them with the stored values.
    ''' </summary>
    Private Sub Tameia_Economics_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Fr_Load_Defaults()

            Select Case Me.Do_Edit
                Case True
                    ' The Greek aliases are the column names read back below. The date is cast to
                    ' DATE, so any time part stored in hmeromhnia is dropped.
                    Dim SQL As String =
                    "SELECT
                        nr01                        AS `Κωδ.`,
                        CAST(hmeromhnia AS DATE)    AS `Ημερομηνία`,
                        wra                         AS `Ώρα`,
/*                        CAST(periodos_apo AS DATE)  AS `Περίοδος (Από)`,
                        CAST(periodos_ews AS DATE)  AS `Περίοδος (Έως)`, */
                        typos     AS `Τύπος`,
                        CAST(poso AS DECIMAL(9,2))  AS `Ποσό`,
                        sxolia                      AS `Σχόλια`
                    FROM [DEM_DB].m0_asfalistika_tameia_apodosh
                    WHERE nr01 = '" & Do_Edit_ID & "' "

                    ' Removes a table left from an earlier load, because adding a second table
                    ' named "Table" would throw.
                    If TMP_DataSet.Tables.Contains("Table") Then TMP_DataSet.Tables.Remove("Table")
                    TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Table"))

                    ' Any row count other than one, including zero, shows the message and cancels
                    ' the dialog.
                    If (TMP_DataSet.Tables("Table").Rows.Count <> 1) Then
                        XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        BTN_Cancel.PerformClick()
                        Exit Sub
                    End If

                    TXT_Kwdikos.Text = TMP_DataSet.Tables("Table").Rows(0)("Κωδ.").ToString
                    DT_Hmeromhnia.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("Table").Rows(0)("Ημερομηνία"))
                    DT_Time.EditValue = TMP_DataSet.Tables("Table").Rows(0)("Ώρα").ToString
                    RDG_Typos_Plhrwmhs.EditValue = TMP_DataSet.Tables("Table").Rows(0)("Τύπος").ToString
                    ' The amount arrives as DECIMAL(9,2) and is converted to Double for the spin
                    ' editor.
                    Spin_Poso.EditValue = CDbl(TMP_DataSet.Tables("Table").Rows(0)("Ποσό"))
                    Memo_Sxolia.EditValue = TMP_DataSet.Tables("Table").Rows(0)("Σχόλια").ToString
                    Me.Text = "Επεξεργασία Κίνησης [" & Do_Edit_ID.ToString & "]"

                Case False
                    Me.Text = "Προσθήκη Νέας Κίνηης"
                    TXT_Kwdikos.Text = "* Νέος *"
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Tameia_Economics_Add_Edit_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
        End Try
    End Sub

    ''' <summary>
    ''' Sets both pickers to now. A failure here is reported but does not stop Load.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try
            DT_Hmeromhnia.EditValue = Date.Now
            DT_Time.EditValue = Date.Now
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string. Backslashes are doubled and single quotes doubled, e.g.
    ''' O'Neil\x becomes O''Neil\\x, so the text stays inside its quoted literal.
    ''' </summary>
    Private Shared Function SQL_Escape(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        ' Because Or does not short-circuit, both values are always tested. A missing date or time
        ' rejects the save.
        If Not IsDate(DT_Hmeromhnia.EditValue) Or Not IsDate(DT_Time.EditValue) Then
            XtraMessageBox.Show("Συμπληρώστε [Ημερομηνία] και [Ώρα]. Είναι υποχρεωτικά πεδία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If (RDG_Typos_Plhrwmhs.EditValue Is Nothing) OrElse (RDG_Typos_Plhrwmhs.EditValue.ToString = "") Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Κατηγορίας Πληρωμής. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only exactly zero is rejected, so negative amounts pass.
        If (Spin_Poso.Value = 0) Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Ποσό. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '//ADD - EDIT
        Try
            Select Case Me.Do_Edit
                Case True
                    ' The date is sent as yyyy-MM-dd and the time as HH:mm, which drops seconds.
                    ' The amount is sent as F2 in US format, e.g. 1234.5 becomes 1234.50. The
                    ' comment text is cut to 1000 characters before escaping. The text from
                    ' GET_REM_For_ERP_Update sits directly between the sxolia assignment and
                    ' WHERE.
                    Dim SQL As String = "UPDATE [DEM_DB].m0_asfalistika_tameia_apodosh SET 
hmeromhnia   = '" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
wra          = '" & Convert.ToDateTime(DT_Time.EditValue).ToString("HH:mm") & "', 
typos        = '" & RDG_Typos_Plhrwmhs.EditValue.ToString & "', 
poso         = '" & CDec(Spin_Poso.EditValue).ToString("F2", Me.US_Culture.NumberFormat) & "', 
sxolia       = '" & SQL_Escape(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'"

                    DATABASE_UPDATE(SQL)

                Case False
                    ' GET_REM_For_ERP_Insert must supply the six rem values in the listed column
                    ' order. The trailing SELECT LAST_INSERT_ID() runs in the same batch, so it
                    ' returns the id of this insert.
                    Dim SQL As String =
                        "INSERT INTO [DEM_DB].m0_asfalistika_tameia_apodosh (
                        hmeromhnia, wra, typos, poso, sxolia,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
'" & Convert.ToDateTime(DT_Time.EditValue).ToString("HH:mm") & "', 
'" & RDG_Typos_Plhrwmhs.EditValue.ToString & "', 
'" & CDec(Spin_Poso.EditValue).ToString("F2", Me.US_Culture.NumberFormat) & "', 
'" & SQL_Escape(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"

                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL)
            End Select

            ' Reached only when the database call did not throw. Setting DialogResult closes the
            ' modal dialog.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' On failure the dialog stays open and Last_Inserted_ID keeps its previous value.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult. Load also reaches this method through PerformClick.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

End Class
