' Provides a dialog for adding or editing one money movement of a doctor, either a charge
' ("Χρέωση", stored as category 1) or a credit ("Πίστωση", category 2) that may be linked to a
' patient. On load it first fills the patient lookup and default date and time, then in edit mode
' reads the row with key Do_Edit_ID and copies its columns into the editors. The category combo
' enables or clears the credit-only fields (patient, type, pieces), and the OK handler checks them
' before writing. OK then issues an UPDATE in edit mode, or an INSERT whose new key is kept in
' Last_Inserted_ID.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports MySql.Data.MySqlClient

Public Class Doctors_Economics_Add_Edit
    ''' <summary>
    ''' Used when formatting the amount for SQL, so the decimal separator is always a dot whatever
    ''' the machine culture is.
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Shared by the load, lookup-setup and cell-drawing code; holds the "Economics" table (the
    ''' edited row) and the "Astheneis" table that feeds the patient lookup.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    
    ''' <summary>
    ''' The caller must set Do_Edit, Do_Edit_ID and Doctor_ID before the form loads, because the
    ''' Load handler and Fr_Load_Defaults read them to build their queries.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Set only after a successful insert, so the caller can read the new key once the dialog
    ''' returns OK; it stays 0 in edit mode.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0
    Public Doctor_ID As Integer
    
    Private Sub Doctors_Economics_Add_Edit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Runs first so the patient lookup has its data source before an edit row assigns
            ' LUE_Asthenhs.EditValue; in edit mode the default date and time it sets are then
            ' overwritten.
            Call Fr_Load_Defaults()

            If Do_Edit Then
                Dim BaseSQL As String = "SELECT
                        nr01                        AS `Κωδ.`,
                        CAST(p01_date AS DATE)      AS `Ημερομηνία`,
                        p02_time                    AS `Ώρα`,
                        kathgoria_kinhshs           AS `Κατηγορία Κίνησης`,
                        CAST(poso AS DECIMAL(7,2))  AS `Ποσό`,
	                    nr01_asthenhs               AS `Ασθενής`,
                        typos                       AS `Τύπος Κίνησης`,
                        temaxia                     AS `Τεμάχια`,
                        sxolia                      AS `Σχόλια`
                    FROM [DEM_DB].m1_doctors_economics
                    WHERE nr01 = '" & Do_Edit_ID & "' "
                ' DataSet.Tables.Add rejects a second table with the same name, so any earlier
                ' "Economics" table is removed first.
                If TMP_DataSet.Tables.Contains("Economics") Then TMP_DataSet.Tables.Remove("Economics")
                TMP_DataSet.Tables.Add(RETURN_TABLE(BaseSQL, "Economics"))

                ' Exactly one row is expected for a single key; a result with zero or several rows
                ' shows the warning and cancels instead of filling the form.
                If TMP_DataSet.Tables("Economics").Rows.Count <> 1 Then
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.BTN_Cancel.PerformClick()
                Else

                    '#########################################################################
                    ' Βασικά Στοιχεία Εγγραφής
                    '#########################################################################
                    TXT_Kwdikos.Text = TMP_DataSet.Tables("Economics").Rows(0)("Κωδ.").ToString
                    DT_Hmeromhnia.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("Economics").Rows(0)("Ημερομηνία"))
                    TE_Time.EditValue = TMP_DataSet.Tables("Economics").Rows(0)("Ώρα").ToString

                    ' Maps the stored category to the combo text: "1" gives a charge and "2" a
                    ' credit. Any other value leaves the combo empty, and the ToString calls below
                    ' then throw into the Catch block, which reports the error and cancels.
                    If TMP_DataSet.Tables("Economics").Rows(0)("Κατηγορία Κίνησης").ToString = "1" Then Combo_Kin_Code.EditValue = "Χρέωση"
                    If TMP_DataSet.Tables("Economics").Rows(0)("Κατηγορία Κίνησης").ToString = "2" Then Combo_Kin_Code.EditValue = "Πίστωση"

                    Spin_Poso.EditValue = CDbl(TMP_DataSet.Tables("Economics").Rows(0)("Ποσό"))
                    ' A stored -1 means no patient, so the lookup is left empty. Otherwise the
                    ' number is padded to four digits to match the lookup's LPAD key, e.g. 7
                    ' becomes "0007".
                    If Not TMP_DataSet.Tables("Economics").Rows(0)("Ασθενής").ToString = "-1" Then LUE_Asthenhs.EditValue = CInt(TMP_DataSet.Tables("Economics").Rows(0)("Ασθενής")).ToString("D4")

                    ' Type and pieces are only loaded for credits; for a charge they are forced to
                    ' an empty string and 0, as the category handler also does.
                    Combo_Typos.EditValue = If(Combo_Kin_Code.EditValue.ToString = "Πίστωση", TMP_DataSet.Tables("Economics").Rows(0)("Τύπος Κίνησης").ToString, "")
                    Spin_Temaxia.EditValue = If(Combo_Kin_Code.EditValue.ToString = "Πίστωση", CInt(TMP_DataSet.Tables("Economics").Rows(0)("Τεμάχια")), 0)
                    Memo_Sxolia.EditValue = TMP_DataSet.Tables("Economics").Rows(0)("Σχόλια").ToString


                    Me.Text = "Επεξεργασία Οικονομικής Κίνησης [" & Do_Edit_ID.ToString & "]"

                End If
            Else
                Me.Text = "Προσθήκη Νέας Οικονομικής Κίνηης"
                TXT_Kwdikos.Text = "* Νέος *"
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Doctors_Economics_Add_Edit_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.BTN_Cancel.PerformClick()
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try

            ' New movements default to the current date and time; when saved, the time is cut to
            ' "HH:mm", so 14:05:37 is stored as 14:05.
            DT_Hmeromhnia.EditValue = DateTime.Now
            TE_Time.EditValue = DateTime.Now

            ' The first part lists this doctor's own patients, marked 'Ναι'. The second part adds
            ' patients of other doctors who already appear in this doctor's credit movements,
            ' marked 'Όχι', so an older credit can still show its patient. UNION also drops
            ' duplicate rows.
            Dim BaseSQL As String = "SELECT
                    LPAD(nr01, 4, 0)                                                                                        AS `Κωδικός`,
	    			CONCAT(epwnymo, ' ', onoma, ' (', Dieythynsh, ')')                                                      AS `Στοιχεία`,
	    			'Ναι'                                                                                                     AS `Ενεργός`
                FROM [DEM_DB].m1_b2b_astheneis
                WHERE nr01_giatrou = '" & Doctor_ID & "'

                UNION SELECT
                    LPAD(m1_b2b_astheneis.nr01, 4, 0)                                                                       AS `Κωδικός`,
	    			CONCAT(m1_b2b_astheneis.epwnymo, ' ', m1_b2b_astheneis.onoma, ' (', m1_b2b_astheneis.Dieythynsh, ')')   AS `Στοιχεία`,
	    			'Όχι'                                                                                                     AS `Ενεργός`
                FROM [DEM_DB].m1_doctors_economics
                LEFT JOIN [DEM_DB].m1_b2b_astheneis ON m1_doctors_economics.nr01_asthenhs = m1_b2b_astheneis.nr01
                WHERE kathgoria_kinhshs = 2
                  AND nr01_asthenhs <> -1
                  AND doctor_nr01 = '" & Doctor_ID & "'
                  AND m1_b2b_astheneis.nr01_giatrou <> '" & Doctor_ID & "'
						
                ORDER BY `Ενεργός`, `Στοιχεία`"
            If TMP_DataSet.Tables.Contains("Astheneis") Then TMP_DataSet.Tables.Remove("Astheneis")
            TMP_DataSet.Tables.Add(RETURN_TABLE(BaseSQL, "Astheneis"))
            ' The display member shows the name and address text, while the value member is the
            ' four-digit padded code, which is what the save code writes to nr01_asthenhs.
            Me.LUE_Asthenhs.Properties.DisplayMember = "Στοιχεία"
            Me.LUE_Asthenhs.Properties.ValueMember = "Κωδικός"
            Me.LUE_Asthenhs.Properties.DataSource = TMP_DataSet.Tables("Astheneis")

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Asthenhs_CustomDrawCell(sender As Object, e As LookUpCustomDrawCellArgs) Handles LUE_Asthenhs.CustomDrawCell
        Try
            ' Colors name cells red for patients marked 'Όχι'. It assumes the popup's row index
            ' matches the row order of the "Astheneis" table; any exception is ignored, leaving
            ' the cell's normal look.
            If e.Column.FieldName = "Στοιχεία" Then
                If TMP_DataSet.Tables("Astheneis").Rows.Item(e.RowIndex).Item("Ενεργός").ToString = "Όχι" Then
                    e.Appearance.BackColor = Color.Red
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LUE_Asthenhs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Asthenhs.EditValueChanged
        Try
            ' The color is reset before the check, so a cleared selection, or a value whose column
            ' read throws, ends with the default background.
            LUE_Asthenhs.Properties.Appearance.BackColor = Color.Empty
            If LUE_Asthenhs.GetColumnValue("Ενεργός").ToString = "Όχι" Then
                LUE_Asthenhs.Properties.Appearance.BackColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        ' Date and category are required for every movement; a credit also needs a patient, a type
        ' and a nonzero piece count. Each failed check shows a message and returns without
        ' writing.
        If Not IsDate(DT_Hmeromhnia.EditValue) Then
            XtraMessageBox.Show("Συμπληρώστε Ημερομηνία. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        
        If Combo_Kin_Code.EditValue Is Nothing Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Κατηγορίας Κίνησης. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        Else
            If Combo_Kin_Code.EditValue.ToString = "Πίστωση" Then
                If LUE_Asthenhs.EditValue Is Nothing Then
                    XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει ασθενή. Είναι υποχρεωτικό πεδίο για τις Πιστώσεις.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If

                If Combo_Typos.EditValue Is Nothing Then
                    XtraMessageBox.Show(Me, "Συμπληρώστε Τύπο. Είναι υποχρεωτικό πεδίο για τις Πιστώσεις.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If

                If CDbl(Spin_Temaxia.EditValue) = 0 Then
                    XtraMessageBox.Show(Me, "Συμπληρώστε Τεμάχια. Είναι υποχρεωτικό πεδίο για τις Πιστώσεις.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            End If
        End If
        
        Try
            If Do_Edit Then
                If Do_Edit = True Then
                    ' Writes every field again. The category text maps to "1" for a charge and "2"
                    ' for anything else, and the amount is written with two decimals and a dot,
                    ' e.g. 12.5 becomes "12.50". A missing patient is stored as -1 and a missing
                    ' type as an empty string. The text from GET_REM_For_ERP_Update sits between
                    ' the trailing comma after Sxolia and the WHERE clause.
                    DATABASE_UPDATE("UPDATE [DEM_DB].m1_doctors_Economics SET 
P01_Date          = '" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
P02_Time          = '" & Convert.ToDateTime(TE_Time.EditValue).ToString("HH:mm") & "', 
Kathgoria_Kinhshs = '" & If(Combo_Kin_Code.EditValue.ToString = "Χρέωση", "1", "2") & "', 
Poso              = '" & CDbl(Spin_Poso.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
nr01_asthenhs     = '" & If(LUE_Asthenhs.EditValue Is Nothing, "-1", LUE_Asthenhs.EditValue.ToString) & "', 
Typos             = '" & If(Combo_Typos.EditValue Is Nothing, "", MySqlHelper.EscapeString(Combo_Typos.Text)) & "', 
Temaxia           = '" & Spin_Temaxia.EditValue.ToString & "', 
Sxolia            = '" & MySqlHelper.EscapeString(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
                End If
            Else
                ' Builds the same values as the update, plus Doctor_nr01, and lets
                ' GET_REM_For_ERP_Insert fill the six rem columns named in the list. SELECT
                ' LAST_INSERT_ID() is appended so the new key comes back from the same call.
                Dim BaseSQL As String = "INSERT INTO [DEM_DB].m1_doctors_Economics (
                        Doctor_nr01, P01_Date, P02_Time, Kathgoria_Kinhshs, Poso, nr01_Asthenhs, Typos, Temaxia, Sxolia,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & Doctor_ID.ToString & "', '" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
'" & Convert.ToDateTime(TE_Time.EditValue).ToString("HH:mm") & "', 
'" & If(Combo_Kin_Code.EditValue.ToString = "Χρέωση", "1", "2") & "', 
'" & CDbl(Spin_Poso.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & If(LUE_Asthenhs.EditValue Is Nothing, "-1", LUE_Asthenhs.EditValue.ToString) & "', 
'" & If(Combo_Typos.EditValue Is Nothing, "", MySqlHelper.EscapeString(Combo_Typos.Text)) & "', 
'" & Spin_Temaxia.EditValue.ToString & "', 
'" & MySqlHelper.EscapeString(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(BaseSQL)
            End If

            ' Reached only when the write did not throw. After a failure the error message is
            ' shown and the form stays open, so the user can retry.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A credit unlocks patient, type and pieces. A charge clears them to Nothing, 0 and Nothing
    ''' and disables them, so a saved charge gets patient -1, an empty type and 0 pieces.
    ''' </summary>
    Private Sub Combo_Kin_Code_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Kin_Code.SelectedIndexChanged
        Select Case Combo_Kin_Code.Text
            Case "Πίστωση"
                Combo_Typos.Enabled = True
                Spin_Temaxia.Enabled = True
                LUE_Asthenhs.ReadOnly = False
                LUE_Asthenhs.Enabled = True
            Case "Χρέωση"
                Combo_Typos.EditValue = Nothing
                Combo_Typos.Enabled = False
                Spin_Temaxia.EditValue = 0
                Spin_Temaxia.Enabled = False
                LUE_Asthenhs.ReadOnly = True
                LUE_Asthenhs.Enabled = False
                LUE_Asthenhs.EditValue = Nothing
        End Select
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class
