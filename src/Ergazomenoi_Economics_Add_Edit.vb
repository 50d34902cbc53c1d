' Edits or adds one payment row of an employee's payroll in a MySQL table, through a DevExpress
' dialog. Load reads the public flags to pick a mode: edit fetches the row by its key and fills
' the editors, while add keeps the current date and time as defaults. The OK handler checks the
' required editors, builds an UPDATE or an INSERT from their values, and reports success through
' DialogResult. After an insert, the new key is left in Last_Inserted_ID.
Imports System.Globalization
Imports SelteVel_ERP_Manager.Mod_Functions
Imports SelteVel_ERP_Manager.Mod_Security
Imports SelteVel_ERP_Manager.Mod_SQL_Functions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports MySql.Data.MySqlClient

Public Class Ergazomenoi_Economics_Add_Edit

    ''' <summary>
    ''' The amount is always formatted with this culture so that the SQL text gets a dot as its
    ''' decimal separator, whatever the user's locale is.
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")

    ''' <summary>
    ''' Holds the single row fetched in edit mode, under the table name "Economics".
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' The caller must set Do_Edit and Do_Edit_ID before the form loads, because Load reads them to
    ''' choose the mode and the row to fetch.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Long

    ''' <summary>
    ''' Stays 0 unless an insert succeeds. Ergazomenos_ID is written into both the INSERT and the
    ''' UPDATE.
    ''' </summary>
    Public Last_Inserted_ID As Long = 0
    Public Ergazomenos_ID As Long

    Private Sub Ergazomenoi_Economics_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Defaults run first so that add mode starts at the current date and time. Edit mode
            ' then overwrites them with the stored values.
            Fr_Load_Defaults()

            Select Case Do_Edit

                Case True

                    Dim TMP_SQL_EXP As String = "SELECT
                        nr01                        AS `Κωδ.`,
                        CAST(hmeromhnia AS DATE)    AS `Ημερομηνία`,
                        wra                         AS `Ώρα`,
                        CAST(poso AS DECIMAL(7,2))  AS `Ποσό`,
                        sxolia                      AS `Σχόλια`
                    FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes
                    WHERE nr01 = '" & Do_Edit_ID & "' "

                    ' DataSet.Tables.Add throws if a table with that name already exists, so any
                    ' earlier copy is removed first.
                    If TMP_DataSet.Tables.Contains("Economics") Then TMP_DataSet.Tables.Remove("Economics")
                    TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL_EXP, "Economics"))

                    ' Any count other than one cancels the dialog, and that includes zero rows.
                    If TMP_DataSet.Tables("Economics").Rows.Count <> 1 Then

                        XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        BTN_Cancel.PerformClick()
                        Exit Sub

                    End If

                    TXT_Kwdikos.Text = TMP_DataSet.Tables("Economics").Rows(0).Item("Κωδ.").ToString

                    DT_Hmeromhnia.EditValue = Convert.ToDateTime(TMP_DataSet.Tables("Economics").Rows(0).Item("Ημερομηνία"))
                    DT_Time.EditValue = TMP_DataSet.Tables("Economics").Rows(0).Item("Ώρα").ToString
                    ' The column is cast to DECIMAL(7,2), so values stay within ±99999.99 before
                    ' conversion to Double.
                    Spin_Poso.EditValue = CDbl(TMP_DataSet.Tables("Economics").Rows(0).Item("Ποσό"))
                    Memo_Sxolia.EditValue = TMP_DataSet.Tables("Economics").Rows(0).Item("Σχόλια").ToString

                    Me.Text = "Επεξεργασία Οικονομικής Κίνησης [" & Me.Do_Edit_ID.ToString & "]"

                Case False

                    Me.Text = "Προσθήκη Νέας Οικονομικής Κίνηης"
                    ' This placeholder stays until the row is saved, because the key only exists
                    ' after the insert.
                    TXT_Kwdikos.Text = "* Νέος *"

            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Doctors_Economics_Add_Edit_Load)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
        End Try

    End Sub

    Private Sub Fr_Load_Defaults()

        Try

            DT_Hmeromhnia.EditValue = DateTime.Now
            DT_Time.EditValue = DateTime.Now

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        ' Date and time come from separate editors and go to separate columns, so both must hold a
        ' date.
        If Not IsDate(DT_Hmeromhnia.EditValue) Or Not IsDate(DT_Time.EditValue) Then

            XtraMessageBox.Show("Συμπληρώστε [Ημερομηνία] και [Ώρα]. Είναι υποχρεωτικά πεδία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If

        ' Saving is blocked until a movement category is chosen.
        If Combo_Kin_Code.EditValue Is Nothing Then

            XtraMessageBox.Show(Me, "Συμπληρώστε Κατηγορίας Κίνησης. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If

        Try

            Select Case Do_Edit

                Case True

                    ' Time is saved as HH:mm, so 14:05:37 becomes "14:05". The amount uses F2, so
                    ' 1234.5 becomes "1234.50". Comments are escaped before being quoted.
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes SET 
ergazomenos_nr01 = '" & Ergazomenos_ID.ToString & "', 
hmeromhnia       = '" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
wra              = '" & Convert.ToDateTime(DT_Time.EditValue).ToString("HH:mm") & "', 
poso             = '" & CDec(Spin_Poso.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
sxolia           = '" & MySqlHelper.EscapeString(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Me.Do_Edit_ID & "'")

                Case False

                    ' LAST_INSERT_ID() runs in the same batch as the insert, so the key of this
                    ' new row comes back from one call.
                    Dim tmp_sql_exp As String = "INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes (
                        ergazomenos_nr01, hmeromhnia, wra, poso, sxolia,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & Ergazomenos_ID.ToString & "', '" & Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy-MM-dd") & "', 
'" & Convert.ToDateTime(DT_Time.EditValue).ToString("HH:mm") & "', 
'" & CDec(Spin_Poso.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & MySqlHelper.EscapeString(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"

                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(tmp_sql_exp)

            End Select

            ' This is only reached when the write did not throw. On an exception the result stays
            ' unset and the dialog stays open.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)

        ' Closes without setting DialogResult, so the caller does not see OK.
        Me.Close()

    End Sub

End Class
