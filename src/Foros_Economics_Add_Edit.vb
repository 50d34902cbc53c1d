Imports DevExpress.XtraEditors

Public Class Foros_Economics_Add_Edit

    ''' <summary>
    ''' Used only to format the amount with a dot as the decimal separator in the SQL text, so the
    ''' Greek user culture (comma separator) cannot change what is stored; for example 1234.5
    ''' becomes "1234.50".
    ''' </summary>
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Holds the single "foros" table that the edit path reads back from the database.
    ''' </summary>
    Private ReadOnly TMP_DataSet As DataSet = New DataSet
    ''' <summary>
    ''' The caller sets Do_Edit and Do_Edit_ID before showing the form; together they choose between
    ''' loading and updating an existing row, or inserting a new one.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Long
    ''' <summary>
    ''' Filled only after a successful insert, so the caller can find the new nr01; it stays 0 after
    ''' an edit.
    ''' </summary>
    Public Last_Inserted_ID As Long = 0

    ''' <summary>
    ''' Defaults run first, so in edit mode the loaded date and time overwrite the current ones. Any
    ''' failure shows the error and closes the form through the cancel button.
    ''' </summary>
    Private Sub Foros_Economics_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Fr_Load_Defaults()

            Select Case Do_Edit
                Case True

                    ' The IF maps the stored typos back to a combo index: typos '1' gives index 0
                    ' (period type), and anything else gives index 1. Saving applies the reverse
                    ' mapping.
                    Dim fr_SQL As String = "SELECT
                        nr01                        AS `Κωδ.`,
                        CAST(hmeromhnia AS DATE)    AS `Ημερομηνία`,
                        wra                         AS `Ώρα`,
                        CAST(periodos_apo AS DATE)  AS `Περίοδος (Από)`,
                        CAST(periodos_ews AS DATE)  AS `Περίοδος (Έως)`,
                        IF(typos='1', '0', '1')     AS `Τύπος`,
                        CAST(poso AS DECIMAL(9,2))  AS `Ποσό`,
                        sxolia                      AS `Σχόλια`
                    FROM [DEM_DB].m0_foros_apodosh
                    WHERE nr01 = '" & Do_Edit_ID & "' "

                    ' Removing the old table first avoids a duplicate table name if the load runs
                    ' again.
                    If TMP_DataSet.Tables.Contains("foros") Then TMP_DataSet.Tables.Remove("foros")
                    TMP_DataSet.Tables.Add(RETURN_TABLE(fr_SQL, "foros"))

                    ' Editing needs exactly one row; zero rows also fail this test and close the
                    ' form.
                    If TMP_DataSet.Tables("foros").Rows.Count <> 1 Then
                        XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.",
                        "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        BTN_Cancel.PerformClick()
                        Exit Sub
                    End If

                    TXT_Kwdikos.Text = TMP_DataSet.Tables("foros").Rows(0)("Κωδ.").ToString
                    DT_Hmeromhnia.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("foros").Rows(0)("Ημερομηνία"))
                    DT_Time.EditValue = TMP_DataSet.Tables("foros").Rows(0)("Ώρα").ToString
                    DT_Periodos_Apo.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("foros").Rows(0)("Περίοδος (Από)"))
                    DT_Periodos_Ews.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("foros").Rows(0)("Περίοδος (Έως)"))
                    ' The string "0" or "1" is implicitly converted to an index. Assigning it runs
                    ' Combo_Kin_Code_SelectedIndexChanged when the index changes, so for index 1
                    ' the period fields are cleared and disabled.
                    Combo_Kin_Code.SelectedIndex = TMP_DataSet.Tables("foros").Rows(0)("Τύπος")
                    Spin_Poso.EditValue = CDbl(TMP_DataSet.Tables("foros").Rows(0)("Ποσό"))
                    Memo_Sxolia.EditValue = TMP_DataSet.Tables("foros").Rows(0)("Σχόλια").ToString
                    Text = "Επεξεργασία Κίνησης [" & Do_Edit_ID.ToString & "]"

                Case Else

                    ' Νέα Εγγραφή..

                    Text = "Προσθήκη Νέας Κίνηης"
                    TXT_Kwdikos.Text = "* Νέος *"
                    ' A new record proposes a period start that continues right after the last
                    ' stored period.
                    Fr_Find_Periodos_Apo()

            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (foros_Economics_Add_Edit_Load)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
        End Try

    End Sub

    Private Sub Fr_Load_Defaults()

        Try

            DT_Hmeromhnia.EditValue = Date.Now
            DT_Time.EditValue = Date.Now

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Index 0 is a movement with a tax period, and both dates are required. Index 1 has no period,
    ''' so the dates are disabled and emptied, and saving stores a placeholder date instead.
    ''' </summary>
    Private Sub Combo_Kin_Code_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Kin_Code.SelectedIndexChanged

        Select Case Combo_Kin_Code.SelectedIndex

            Case 0

                DT_Periodos_Apo.Enabled = True
                DT_Periodos_Ews.Enabled = True
                Fr_Find_Periodos_Apo()
                DT_Periodos_Ews.Focus()

            Case 1

                DT_Periodos_Apo.Enabled = False
                DT_Periodos_Ews.Enabled = False
                DT_Periodos_Apo.EditValue = Nothing
                DT_Periodos_Ews.EditValue = Nothing
                Spin_Poso.Focus()

        End Select

    End Sub

    ''' <summary>
    ''' Takes the latest periodos_ews among typos '1' rows and adds one day. If the latest end is
    ''' the last day of a month, the new start is the first day of the next month. With no such rows
    ''' MAX yields NULL, the result is not a date, and today at midnight is used.
    ''' </summary>
    Private Sub Fr_Find_Periodos_Apo()

        Dim fr_LastDate As String = RETURN_SINGLE_VALUE("SELECT DATE_ADD(MAX(periodos_ews), INTERVAL 1 DAY) FROM [DEM_DB].m0_foros_apodosh WHERE typos = '1'")

        If IsDate(fr_LastDate) Then
            DT_Periodos_Apo.EditValue = Date.Parse(fr_LastDate)
        Else
            DT_Periodos_Apo.EditValue = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day)
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order and each one stops at its first failure with a message. Nothing is
    ''' written until all of them pass.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        'Check Data For Insert or Update

        If IsDate(DT_Hmeromhnia.EditValue) = False Or IsDate(DT_Time.EditValue) = False Then
            XtraMessageBox.Show("Συμπληρώστε [Ημερομηνία] και [Ώρα]. Είναι υποχρεωτικά πεδία.",
                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        If Combo_Kin_Code.EditValue Is Nothing Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Κατηγορίας Κίνησης. Είναι υποχρεωτικό πεδίο.",
                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        ' Both period dates are required only for the period type.
        If Combo_Kin_Code.SelectedIndex = 0 And (DT_Periodos_Apo.EditValue Is Nothing Or DT_Periodos_Ews.EditValue Is Nothing) Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Περίοδο Φόρου. Είναι υποχρεωτικό πεδίο.",
                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        ' Only an exact zero is rejected, so negative amounts pass.
        If Spin_Poso.Value = 0 Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Ποσό. Είναι υποχρεωτικό πεδίο.",
                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        If Combo_Kin_Code.SelectedIndex = 0 Then

            ' The end must be strictly after the start; equal dates are refused too.
            If DT_Periodos_Ews.DateOnly <= DT_Periodos_Apo.DateOnly Then
                XtraMessageBox.Show(Me, "Η περίοδος λήξης είναι μικρότερη της περιόδου έναρξης.",
                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If

            ' Two ranges overlap when the new start is on or before an existing end and the new
            ' end is on or after that existing start. GROUP_CONCAT returns the codes of every
            ' clashing row as one comma-separated list. When editing, the row's own code is
            ' excluded so it does not clash with itself.
            Dim fr_KwdikosAssoToItem As String = RETURN_SINGLE_VALUE("SELECT
                GROUP_CONCAT(nr01)
            FROM [DEM_DB].m0_foros_apodosh
            WHERE typos = '1'
              AND ('" & DT_Periodos_Apo.DateOnly.ToString("yyyy-MM-dd") & "' <= periodos_ews AND '" & DT_Periodos_Ews.DateOnly.ToString("yyyy-MM-dd") & "' >= periodos_apo)" & If(Do_Edit, " AND nr01 <> '" & Do_Edit_ID.ToString & "'", ""))

            ' Any non-empty list blocks saving and is shown to the user.
            If fr_KwdikosAssoToItem <> "" Then
                XtraMessageBox.Show(Me, "Η περίοδος που έχετε συμπληρώσει βρίσκεται εντλός της περιόδου με κωδικό [" & fr_KwdikosAssoToItem & "].",
                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If

        End If

        Try

            Select Case Do_Edit
                Case True

                    ' Non-period movements store the placeholder date 0100-01-01 in both period
                    ' columns. The time is kept only to the minute, and the comments are cut to
                    ' 1000 characters before escaping.
                    Dim fr_String As String = "UPDATE [DEM_DB].m0_foros_apodosh SET 
hmeromhnia   = '" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
wra          = '" & Convert.ToDateTime(DT_Time.EditValue).ToString("HH:mm") & "', 
periodos_apo = '" & If(Combo_Kin_Code.SelectedIndex = 0, Convert.ToDateTime(DT_Periodos_Apo.EditValue).ToString("yyyy-MM-dd"), "0100-01-01") & "', 
periodos_ews = '" & If(Combo_Kin_Code.SelectedIndex = 0, Convert.ToDateTime(DT_Periodos_Ews.EditValue).ToString("yyyy-MM-dd"), "0100-01-01") & "', 
typos        = '" & If(Combo_Kin_Code.SelectedIndex = 0, "1", "2") & "', 
poso         = '" & CDec(Spin_Poso.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
sxolia       = '" & EscapeSTR(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'"

                    DATABASE_UPDATE(fr_String)

                Case Else

                    Dim Insert_String As String =
                        "INSERT INTO [DEM_DB].m0_foros_apodosh (
                        hmeromhnia, wra, periodos_apo, periodos_ews, typos, poso, sxolia,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
'" & Convert.ToDateTime(DT_Time.EditValue).ToString("HH:mm") & "', 
'" & If(Combo_Kin_Code.SelectedIndex = 0, Convert.ToDateTime(DT_Periodos_Apo.EditValue).ToString("yyyy-MM-dd"), "0100-01-01") & "', 
'" & If(Combo_Kin_Code.SelectedIndex = 0, Convert.ToDateTime(DT_Periodos_Ews.EditValue).ToString("yyyy-MM-dd"), "0100-01-01") & "', 
'" & If(Combo_Kin_Code.SelectedIndex = 0, "1", "2") & "', 
'" & CDec(Spin_Poso.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & EscapeSTR(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"

                    ' The trailing SELECT LAST_INSERT_ID() in the same batch lets this call return
                    ' the generated nr01.
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(Insert_String)

            End Select

            ' DialogResult is set only after the write succeeds; on an exception the form stays
            ' open with its data intact.
            DialogResult = DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

End Class
