' Adds or edits one VAT movement row in m0_fpa_apodosh. A row is either a credit covering a VAT
' period (typos '1') or a charge, meaning a payment with no period (typos '2'). The caller sets
' Do_Edit and Do_Edit_ID before the form loads. Load then fills the controls from the stored row,
' or for a new row proposes a period start, while the movement-type combo enables or clears the
' period fields. OK validates the input, rejects credit periods that overlap stored credits, and
' writes the row with an UPDATE or an INSERT, setting DialogResult to OK only when the write
' raises no exception.
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Public Class Fpa_Economics_Add_Edit

    ' CULTURE INFO.
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")

    ' DATA TABLES.
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Set by the caller before the form is shown: True edits the row whose nr01 is Do_Edit_ID, and
    ''' False inserts a new row.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Long

    ' RETURN DATA.
    Public Last_Inserted_ID As Long = 0

    Private Sub FPA_Economics_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' LOAD DEFAULTS.
            Fr_Load_Defaults()
            ' Defaults run first, so in edit mode the stored date and time overwrite the current
            ' date and time.
            Select Case Do_Edit
                Case True

                    ' FIND DATA.
                    Dim SQL_String_QUERY = "SELECT
                        nr01                        AS `Κωδ.`,
                        CAST(hmeromhnia AS DATE)    AS `Ημερομηνία`,
                        wra                         AS `Ώρα`,
                        CAST(periodos_apo AS DATE)  AS `Περίοδος (Από)`,
                        CAST(periodos_ews AS DATE)  AS `Περίοδος (Έως)`,
                        IF(typos='1', '0', '1')     AS `Τύπος`,
                        CAST(poso AS DECIMAL(9,2))  AS `Ποσό`,
                        sxolia                      AS `Σχόλια`
                    FROM [DEM_DB].m0_fpa_apodosh
                    WHERE nr01 = '" & Do_Edit_ID & "' "
                    ' The old "fpa" table is removed first, because DataSet refuses to add a
                    ' second table with the same name.
                    If TMP_DataSet.Tables.Contains("fpa") Then TMP_DataSet.Tables.Remove("fpa")
                    TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String_QUERY, "fpa"))

                    ' CHECK IF QUERY RETURNS ONE RESULT ONLY.
                    If TMP_DataSet.Tables("fpa").Rows.Count <> 1 Then
                        XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        BTN_Cancel.PerformClick()
                    Else

                        ' LOAD FETCHED DATA.
                        TXT_Kwdikos.Text = TMP_DataSet.Tables("fpa").Rows(0)("Κωδ.").ToString
                        ' The query casts the dates to DATE, so the pickers receive dates with no
                        ' time part.
                        DT_Hmeromhnia.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("fpa").Rows(0)("Ημερομηνία"))
                        DT_Time.EditValue = TMP_DataSet.Tables("fpa").Rows(0)("Ώρα").ToString
                        DT_Periodos_Apo.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("fpa").Rows(0)("Περίοδος (Από)"))
                        DT_Periodos_Ews.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("fpa").Rows(0)("Περίοδος (Έως)"))
                        ' The query already turned typos into an index: '1' (credit) is 0 and
                        ' anything else is 1. Index 1 raises SelectedIndexChanged, which clears the
                        ' period dates just loaded. Index 0 is the designer's start value, so it
                        ' raises nothing and the loaded period stays.
                        Combo_Kin_Code.SelectedIndex = CInt(TMP_DataSet.Tables("fpa").Rows(0)("Τύπος"))
                        ' The query casts the amount to DECIMAL(9,2), so the spin edit gets at
                        ' most two decimals.
                        Spin_Poso.EditValue = CDbl(TMP_DataSet.Tables("fpa").Rows(0)("Ποσό"))
                        Memo_Sxolia.EditValue = TMP_DataSet.Tables("fpa").Rows(0)("Σχόλια").ToString
                        Text = "Επεξεργασία Κίνησης [" & Do_Edit_ID.ToString & "]"

                    End If

                Case False

                    ' LOAD DEFAULTS.
                    Text = "Προσθήκη Νέας Κίνηης"
                    TXT_Kwdikos.Text = "* Νέος *"
                    ' A new row gets only a suggested start date; the end date is left for the
                    ' user to enter.
                    Fr_Find_Periodos_Apo()

            End Select

        Catch exception As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Doctors_Economics_Add_Edit_Load)." & ControlChars.NewLine &
                                                            "Σφάλμα: " & exception.Message & " " & If(exception.InnerException IsNot Nothing, exception.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try

            '  LOAD DEFAULTS.
            DT_Hmeromhnia.EditValue = Date.Now
            DT_Time.EditValue = Date.Now

        Catch exception As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & ControlChars.NewLine &
                                                            "Σφάλμα: " & exception.Message & " " & If(exception.InnerException IsNot Nothing, exception.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 is a credit, which needs a period, and index 1 is a charge, which has none. The save
    ''' code maps these to typos '1' and '2'.
    ''' </summary>
    Private Sub Combo_Kin_Code_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Kin_Code.SelectedIndexChanged
        Select Case Combo_Kin_Code.SelectedIndex
            Case 0 ' Πίστωση (Φ.Π.Α Περιόδου)
                DT_Periodos_Apo.Enabled = True
                DT_Periodos_Ews.Enabled = True
                Fr_Find_Periodos_Apo()
                DT_Periodos_Ews.Focus()
            Case 1 ' Χρέωση (Πληρωμή)
                DT_Periodos_Apo.Enabled = False
                DT_Periodos_Ews.Enabled = False
                ' Charges keep no period; on save, both period columns are written as 0100-01-01
                ' instead of these empty values.
                DT_Periodos_Apo.EditValue = Nothing
                DT_Periodos_Ews.EditValue = Nothing
                Spin_Poso.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Proposes the day after the latest credit end. For example, if the latest stored periodos_ews
    ''' is 2024-03-31, the start becomes 2024-04-01. Only typos '1' rows count, so the 0100-01-01
    ''' dates of charges never take part.
    ''' </summary>
    Private Sub Fr_Find_Periodos_Apo()
        Dim DATA_String = RETURN_SINGLE_VALUE("SELECT DATE_ADD(MAX(periodos_ews), INTERVAL 1 DAY) FROM [DEM_DB].m0_fpa_apodosh WHERE typos = '1'")
        If IsDate(DATA_String) Then
            DT_Periodos_Apo.EditValue = Date.Parse(DATA_String)
        Else
            ' When no credit date comes back (for example, there are no credit rows yet), the
            ' start falls back to today's date with no time part.
            DT_Periodos_Apo.EditValue = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day)
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order, and each failure shows a message and exits. The database is written
    ''' only after every check passes.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        ' CHECK USER INPUT.

        ' CHECK FOR VALID DATE.
        If Not IsDate(DT_Hmeromhnia.EditValue) Or Not IsDate(DT_Time.EditValue) Then
            XtraMessageBox.Show("Συμπληρώστε [Ημερομηνία] και [Ώρα]. Είναι υποχρεωτικά πεδία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' CHECK COMBO TYPE.
        If Combo_Kin_Code.EditValue Is Nothing Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Κατηγορίας Κίνησης. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' CHECK FPA PERIOD.
        If Combo_Kin_Code.SelectedIndex = 0 And (DT_Periodos_Apo.EditValue Is Nothing Or DT_Periodos_Ews.EditValue Is Nothing) Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Περίοδο Φ.Π.Α. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' CHECK VALUE (POSO).
        If Spin_Poso.Value = 0 Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Ποσό. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' CHECK IF LAST_PERIODOS_EWS IS LOWER.
        If Combo_Kin_Code.SelectedIndex = 0 Then
            ' The end must be strictly after the start, so a period starting and ending on
            ' 2024-04-01 is rejected.
            If DT_Periodos_Ews.DateOnly <= DT_Periodos_Apo.DateOnly Then
                XtraMessageBox.Show(Me, "Η περίοδος λήξης είναι μικρότερη της περιόδου έναρξης.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                ' Reports every stored credit whose period overlaps the new period.
                ' Both ends count, so after a credit ending 2024-03-31 the next start
                ' must be 2024-04-01. When editing, the row's own old period is excluded.
                Dim get_data = RETURN_SINGLE_VALUE("SELECT
                GROUP_CONCAT(nr01)
            FROM [DEM_DB].m0_fpa_apodosh
            WHERE typos = '1'
              AND ('" & DT_Periodos_Apo.DateOnly.ToString("yyyy-MM-dd") & "' <= periodos_ews AND '" & DT_Periodos_Ews.DateOnly.ToString("yyyy-MM-dd") & "' >= periodos_apo)" & If(Do_Edit, " AND nr01 <> '" & Do_Edit_ID.ToString & "'", ""))
                ' GROUP_CONCAT joins the keys of the overlapping credits, for example "12,15", and
                ' the message shows them all.
                If get_data <> "" Then
                    XtraMessageBox.Show(Me, "Η περίοδος που έχετε συμπληρώσει βρίσκεται εντλός της περιόδου με κωδικό [" & get_data & "].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        End If

        ' UPDATE/INSERT DATA.
        Try
            ' Both branches map combo index 0 to typos '1' and index 1 to typos '2'. The comment
            ' text is cut to 1000 characters and escaped, so quotes in it do not end the SQL
            ' string literal.
            Select Case Do_Edit
                Case True

                    ' UPDATE RECORD.
                    Dim sql_query = "UPDATE [DEM_DB].m0_fpa_apodosh SET 
hmeromhnia   = '" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
wra          = '" & Convert.ToDateTime(DT_Time.EditValue).ToString("HH:mm") & "', 
periodos_apo = '" & If(Combo_Kin_Code.SelectedIndex = 0, Convert.ToDateTime(DT_Periodos_Apo.EditValue).ToString("yyyy-MM-dd"), "0100-01-01") & "', 
periodos_ews = '" & If(Combo_Kin_Code.SelectedIndex = 0, Convert.ToDateTime(DT_Periodos_Ews.EditValue).ToString("yyyy-MM-dd"), "0100-01-01") & "', 
typos        = '" & If(Combo_Kin_Code.SelectedIndex = 0, "1", "2") & "', 
poso         = '" & CDec(Spin_Poso.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
sxolia       = '" & MySqlHelper.EscapeString(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'"
                    ' The WHERE uses Do_Edit_ID, so the update targets only the row that was
                    ' loaded, and Last_Inserted_ID stays unchanged.
                    DATABASE_UPDATE(sql_query)

                Case False

                    ' INSERT RECORD.
                    Dim sql_query = "INSERT INTO [DEM_DB].m0_fpa_apodosh (
                        hmeromhnia, wra, periodos_apo, periodos_ews, typos, poso, sxolia,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
'" & Convert.ToDateTime(DT_Time.EditValue).ToString("HH:mm") & "', 
'" & If(Combo_Kin_Code.SelectedIndex = 0, Convert.ToDateTime(DT_Periodos_Apo.EditValue).ToString("yyyy-MM-dd"), "0100-01-01") & "', 
'" & If(Combo_Kin_Code.SelectedIndex = 0, Convert.ToDateTime(DT_Periodos_Ews.EditValue).ToString("yyyy-MM-dd"), "0100-01-01") & "', 
'" & If(Combo_Kin_Code.SelectedIndex = 0, "1", "2") & "', 
'" & CDec(Spin_Poso.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & MySqlHelper.EscapeString(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                    ' The INSERT and SELECT LAST_INSERT_ID() are sent as one command, and the new
                    ' key is returned to the caller through Last_Inserted_ID. On an exception,
                    ' DialogResult is not set, so the form stays open with the user's input.
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(sql_query)

            End Select

            ' RETURN DIALOG RESULT.
            DialogResult = DialogResult.OK

        Catch exception As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & ControlChars.NewLine &
                                                               "Σφάλμα: " & exception.Message & " " & If(exception.InnerException IsNot Nothing, exception.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without any insert or update, and Last_Inserted_ID keeps its value.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)
        Close()
    End Sub


End Class
