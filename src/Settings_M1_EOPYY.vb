' Edits one settings row per user in M1_Settings_EOPYY. On load it fills every lookup editor from
' its source table, then reads the row keyed by the current user name and pushes the stored codes
' into the editors. Each lookup's EditValueChanged handler copies the chosen key into a matching
' ID text box, and validation and the save statement read those boxes rather than the editors.
' Choosing a customer reloads the Ypokatasthma list filtered by that customer's ID. Open_For_Edit,
' set during load from the row count, decides whether OK runs an UPDATE or an INSERT, and all
' query results share one DataSet under fixed table names.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Public Class Settings_M1_EOPYY
    ''' <summary>
    ''' Shared store for every query result, each under a fixed table name that the lookups bind to
    ''' and the draw handlers read back. DataTableCollection.Add throws a DuplicateNameException if
    ''' the name is already present, so every loader removes the old table before adding the new
    ''' one.
    ''' </summary>
    Private ReadOnly TMP_DataSet As DataSet = New DataSet
    ''' <summary>
    ''' True only when load found exactly one row for the current user. BTN_OK_Click uses it to
    ''' choose UPDATE (True) or INSERT (False), so the default False means a user with no row gets
    ''' an INSERT.
    ''' </summary>
    Private Open_For_Edit As Boolean = False

    ''' <summary>
    ''' The lookups are filled before the stored row is read, because assigning EditValue only shows
    ''' a description when the data source already holds a row with that key. The work is split into
    ''' two Try blocks so a lookup failure and a read failure report different messages.
    ''' </summary>
    Private Sub Settings_M1_EOPYY_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Each loader has its own Try/Catch, so this outer Catch only sees errors raised
            ' outside them. The Ypokatasthma list is not loaded here because its query needs
            ' TXT_Pelaths_ID, which only the customer change handler fills.
            Load_LUE_Pelates()
            Load_LUE_Parastatiko_Pwlhshs()
            Load_LUE_Kathestws_FPA()
            Load_LUE_Times_Me_FPA()
            Load_LUE_Tropos_Eisprakshs()
            Load_LUE_Aitiologia()
            Load_LUE_Skopos_Diakinhshs()
            Load_LUE_Arithmos_Kykloforias()
            Load_LUE_Tropos_Metaforas()
            Load_LUE_Apothiki_Eksagwghs()
            Load_LUE_Katastash_Paraggelias()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Settings_M1_EOPYY_Defaults_Load - Αρχικοποίηση LookUp Edit)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Close does not leave this handler, so the second Try below still runs after it.
            MyBase.Close()
        End Try

        Try
            ' Appending "" turns a Nothing user name into an empty string before escaping. The
            ' same escaped name is the key in the UPDATE's WHERE clause, so load and save address
            ' the same row.
            Dim SQL_Txt As String = "SELECT * FROM [DEM_DB].M1_Settings_EOPYY WHERE PEG_User = '" & MySqlHelper.EscapeString(MainForm.Username & "") & "'"

            ' Removing the old table first avoids a duplicate-name error if the load runs again on
            ' the same DataSet.
            If TMP_DataSet.Tables.Contains("Settings_EOPYY") Then TMP_DataSet.Tables.Remove("Settings_EOPYY")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Settings_EOPYY"))

            ' The row count picks the mode. With 0 rows the editors stay empty and OK inserts.
            ' With 1 row the values are loaded and OK updates. With more rows the form refuses to
            ' continue.
            Select Case TMP_DataSet.Tables("Settings_EOPYY").Rows.Count
                Case 0
                    Open_For_Edit = False
                Case 1
                    Open_For_Edit = True
                    ' A DBNull column gives "" from ToString, so a null leaves its editor unset.
                    ' Keys are cast to ULong to match the lookup's Κωδ. column, which MySQL
                    ' returns as BIGINT UNSIGNED because of CAST(... AS UNSIGNED). Setting
                    ' EditValue fires the change handler, which fills the matching ID box. For
                    ' this editor the handler also resets the Ypokatasthma value and reloads its
                    ' list.
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("pelaths").ToString <> "" Then LUE_Pelaths.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("pelaths"), ULong)
                    ' This must run after the customer line above. That line's change handler sets
                    ' the Ypokatasthma value to 0 and loads this customer's list, so the stored
                    ' value only survives and finds its row when assigned afterwards.
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("ypok_pelath").ToString <> "" Then LUE_Pelaths_Ypokatasthma.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("ypok_pelath"), ULong)
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("parastatiko").ToString <> "" Then LUE_Parastatiko_Pwlhshs.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("parastatiko"), ULong)
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("kath_fpa").ToString <> "" Then LUE_Kathestws_FPA.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("kath_fpa"), ULong)
                    ' The stored flag is turned into the ULong key of the two-row Times_Me_FPA
                    ' table. For example, true becomes 1 and shows 'Ναι', while false becomes 0
                    ' and shows 'Όχι'.
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("times_me_fpa").ToString <> "" Then LUE_Times_Me_FPA.EditValue = CULng(If(CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("times_me_fpa"), Boolean), 1, 0))
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("tropos_eisprakshs").ToString <> "" Then LUE_Tropos_Eisprakshs.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("tropos_eisprakshs"), ULong)
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("aitiologia").ToString <> "" Then LUE_Aitiologia.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("aitiologia"), ULong)
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("skopos_diakinhshs").ToString <> "" Then LUE_Skopos_Diakinhshs.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("skopos_diakinhshs"), ULong)
                    ' Assigned as a string, not a ULong, because Load_LUE_Arithmos_Kykloforias
                    ' takes p01 without a CAST, so its keys keep their column type instead of
                    ' UNSIGNED.
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("ar_kykloforias").ToString <> "" Then LUE_Arithmos_Kykloforias.EditValue = TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("ar_kykloforias").ToString
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("tropos_metaforas").ToString <> "" Then LUE_Tropos_Metaforas.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("tropos_metaforas"), ULong)
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("apothiki_eksagwghs").ToString <> "" Then LUE_Apothiki_Eksagwghs.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("apothiki_eksagwghs"), ULong)
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("katastash").ToString <> "" Then LUE_Katastash_Paraggelias.EditValue = CType(TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("katastash"), ULong)
                    ' The free-text fields have no lookup or ID box; their text goes straight into
                    ' the save statement.
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("parathrhseis").ToString <> "" Then TXT_Parathrhseis.Text = TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("parathrhseis").ToString
                    If TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("shmeiwseis").ToString <> "" Then TXT_Shmeiwseis.Text = TMP_DataSet.Tables("Settings_EOPYY").Rows(0).Item("shmeiwseis").ToString
                Case Else
                    ' Several rows for one user make the target of an UPDATE ambiguous, so the
                    ' form closes instead of editing.
                    XtraMessageBox.Show("Βρέθηκαν πολλές καταχωρήσεις από τον ίδιο χρήστη. Η διαδικασία θα τερματιστεί.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MyBase.Close()
            End Select
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Settings_M1_EOPYY_Defaults_Load - Ανάγνωση Τιμών από τη DataBase)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MyBase.Close()
        End Try
    End Sub

#Region "Fill_LookUp_Edits"
    ''' <summary>
    ''' Display is Επωνυμία and value is the numeric Κωδ., results are ordered by p19, and Ενεργός
    ''' becomes 'Όχι' when p0400=1 and 'Ναι' otherwise. PopulateColumns creates one popup column per
    ''' result field, which is why the width settings below can index columns by their alias and
    ''' must come after it.
    ''' </summary>
    Private Sub Load_LUE_Pelates()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT
                    CAST(nr01 AS UNSIGNED)      AS `Κωδ.`,
                    IF(p0400=1, 'Όχι', 'Ναι')   AS 'Ενεργός',
                    p19                         AS `Επωνυμία`, 
                    p190                        AS `Διακριτικό`,
                    CONCAT(p20, ' - ', p22)     AS `Α.Φ.Μ`, 
                    p4                          AS `Διεύθυνση`
                FROM [PEG_DB].a01
                ORDER BY p19"
            If TMP_DataSet.Tables.Contains("Pelates") Then TMP_DataSet.Tables.Remove("Pelates")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Pelates"))

            LUE_Pelaths.Properties.DisplayMember = "Επωνυμία"
            LUE_Pelaths.Properties.ValueMember = "Κωδ."
            LUE_Pelaths.Properties.DataSource = TMP_DataSet.Tables("Pelates")
            LUE_Pelaths.Properties.PopulateColumns()
            LUE_Pelaths.Properties.PopupFormMinSize = New Size(780, 200)

            LUE_Pelaths.Properties.Columns("Κωδ.").Width = 20
            LUE_Pelaths.Properties.Columns("Ενεργός").Width = 30
            LUE_Pelaths.Properties.Columns("Επωνυμία").Width = 130
            LUE_Pelaths.Properties.Columns("Διακριτικό").Width = 100
            LUE_Pelaths.Properties.Columns("Α.Φ.Μ").Width = 100
            LUE_Pelaths.Properties.Columns("Διεύθυνση").Width = 100
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Pelates)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Lists rows of a71 whose p601 equals the text in TXT_Pelaths_ID, so that box must be filled
    ''' first. It is called only from LUE_Pelaths_EditValueChanged, after the new customer key has
    ''' been written there. An empty result leaves the editor with no choices.
    ''' </summary>
    Private Sub Load_LUE_Pelates_Ypokatasthmata()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                CAST(nr01 AS UNSIGNED)                  AS `Κωδ.`, 
                p600                                    AS `Διακριτικός Τίλος`, 
                p603                                    AS `Διεύθυνση`, 
                p604                                    AS `Τ.Κ.`, 
                p605                                    AS `Περιοχή`, 
                concat(p609, ' ', p6010)                AS `Στοιχεία Υπεύθυνου`, 
                concat(p606, ' / ', p607, ' / ', p608)  AS `Στοιχεία Επικοινωνίας`, 
                p6011                                   AS `EMail` 
                FROM [PEG_DB].a71
            WHERE p601 = '" & MySqlHelper.EscapeString(TXT_Pelaths_ID.Text) & "'"
            If TMP_DataSet.Tables.Contains("Pelates_Ypokatasthmata") Then TMP_DataSet.Tables.Remove("Pelates_Ypokatasthmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Pelates_Ypokatasthmata"))

            LUE_Pelaths_Ypokatasthma.Properties.DisplayMember = "Διεύθυνση"
            LUE_Pelaths_Ypokatasthma.Properties.ValueMember = "Κωδ."
            LUE_Pelaths_Ypokatasthma.Properties.DataSource = TMP_DataSet.Tables("Pelates_Ypokatasthmata")
            LUE_Pelaths_Ypokatasthma.Properties.PopulateColumns()
            LUE_Pelaths_Ypokatasthma.Properties.PopupFormMinSize = New Size(780, 200)
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Pelates_Ypokatasthmata)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the Parastatiko_Pwlhshs editor to a10, showing p02 and keeping p01 as a ULong key. Its
    ''' ID box is one of the fields BTN_OK_Click requires.
    ''' </summary>
    Private Sub Load_LUE_Parastatiko_Pwlhshs()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                CAST(p01 AS UNSIGNED) AS 'Κωδ.', 
                p02                   AS 'Περιγραφή', 
                p02_1                 AS 'Περιγραφή 2' 
            FROM [PEG_DB].a10"
            If TMP_DataSet.Tables.Contains("Parastatiko_Pwlhshs") Then TMP_DataSet.Tables.Remove("Parastatiko_Pwlhshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Parastatiko_Pwlhshs"))

            LUE_Parastatiko_Pwlhshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Parastatiko_Pwlhshs.Properties.ValueMember = "Κωδ."
            LUE_Parastatiko_Pwlhshs.Properties.DataSource = TMP_DataSet.Tables("Parastatiko_Pwlhshs")
            LUE_Parastatiko_Pwlhshs.Properties.PopulateColumns()
            LUE_Parastatiko_Pwlhshs.Properties.PopupFormMinSize = New Size(600, 200)
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Parastatiko_Pwlhshs)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the Kathestws_FPA editor to a26 with the same description and ULong-key layout. Its ID
    ''' box is also required on save.
    ''' </summary>
    Private Sub Load_LUE_Kathestws_FPA()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                CAST(p01 AS UNSIGNED) AS `Κωδ.`, 
                p02                   AS `Περιγραφή` 
            FROM [PEG_DB].a26"
            If TMP_DataSet.Tables.Contains("Kathestws_FPA") Then TMP_DataSet.Tables.Remove("Kathestws_FPA")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Kathestws_FPA"))

            LUE_Kathestws_FPA.Properties.DisplayMember = "Περιγραφή"
            LUE_Kathestws_FPA.Properties.ValueMember = "Κωδ."
            LUE_Kathestws_FPA.Properties.DataSource = TMP_DataSet.Tables("Kathestws_FPA")
            LUE_Kathestws_FPA.Properties.PopulateColumns()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Kathestws_FPA)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' No database table is involved. The query builds two fixed rows, 0/'Όχι' and 1/'Ναι', and
    ''' UNION keeps both because they differ. Their keys are what the load converts the stored
    ''' boolean into, and what the OK handler turns back into a boolean with CBool.
    ''' </summary>
    Private Sub Load_LUE_Times_Me_FPA()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT CAST(0 AS UNSIGNED) AS `Κωδ.`, 'Όχι'  AS `Περιγραφή` UNION SELECT CAST(1 AS UNSIGNED) AS `Κωδ.`, 'Ναι' AS `Περιγραφή`"
            If TMP_DataSet.Tables.Contains("Times_Me_FPA") Then TMP_DataSet.Tables.Remove("Times_Me_FPA")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Times_Me_FPA"))

            LUE_Times_Me_FPA.Properties.DisplayMember = "Περιγραφή"
            LUE_Times_Me_FPA.Properties.ValueMember = "Κωδ."
            LUE_Times_Me_FPA.Properties.DataSource = TMP_DataSet.Tables("Times_Me_FPA")
            LUE_Times_Me_FPA.Properties.PopulateColumns()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Times_Me_FPA)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the Tropos_Eisprakshs editor to a14, keyed by nr01 cast to ULong. Its ID box is
    ''' required on save.
    ''' </summary>
    Private Sub Load_LUE_Tropos_Eisprakshs()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                CAST(nr01 AS UNSIGNED) AS `Κωδ.`, 
                p01                    AS `Περιγραφή` 
            FROM [PEG_DB].a14"
            If TMP_DataSet.Tables.Contains("Tropos_Eisprakshs") Then TMP_DataSet.Tables.Remove("Tropos_Eisprakshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Tropos_Eisprakshs"))

            LUE_Tropos_Eisprakshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Tropos_Eisprakshs.Properties.ValueMember = "Κωδ."
            LUE_Tropos_Eisprakshs.Properties.DataSource = TMP_DataSet.Tables("Tropos_Eisprakshs")
            LUE_Tropos_Eisprakshs.Properties.PopulateColumns()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Tropos_Eisprakshs)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' ERPA13 feeds two lists. This one keeps only rows flagged p102='1', while
    ''' Load_LUE_Skopos_Diakinhshs uses p101='1', so a row flagged in both columns appears in both
    ''' editors with the same key.
    ''' </summary>
    Private Sub Load_LUE_Aitiologia()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                CAST(nr01 AS UNSIGNED) AS `Κωδ.`, 
                p01                    AS `Περιγραφή` 
            FROM [PEG_DB].ERPA13
            WHERE p102='1'"
            If TMP_DataSet.Tables.Contains("Aitiologia_Parastatikou") Then TMP_DataSet.Tables.Remove("Aitiologia_Parastatikou")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Aitiologia_Parastatikou"))

            LUE_Aitiologia.Properties.DisplayMember = "Περιγραφή"
            LUE_Aitiologia.Properties.ValueMember = "Κωδ."
            LUE_Aitiologia.Properties.DataSource = TMP_DataSet.Tables("Aitiologia_Parastatikou")
            LUE_Aitiologia.Properties.PopulateColumns()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Aitiologia)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same ERPA13 source as the Aitiologia list but filtered on p101. Both the key and the
    ''' editor's display text are saved, the text into skopos_diakinhshs_text.
    ''' </summary>
    Private Sub Load_LUE_Skopos_Diakinhshs()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                CAST(nr01 AS UNSIGNED) AS `Κωδ.`, 
                p01                    AS 'Περιγραφή' 
            FROM [PEG_DB].ERPA13
            WHERE p101='1'"
            If TMP_DataSet.Tables.Contains("Skopos_Diakinhshs") Then TMP_DataSet.Tables.Remove("Skopos_Diakinhshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Skopos_Diakinhshs"))

            LUE_Skopos_Diakinhshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Skopos_Diakinhshs.Properties.ValueMember = "Κωδ."
            LUE_Skopos_Diakinhshs.Properties.DataSource = TMP_DataSet.Tables("Skopos_Diakinhshs")
            LUE_Skopos_Diakinhshs.Properties.PopulateColumns()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Skopos_Diakinhshs)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' p01 is used as-is, without the CAST the other loaders apply. The load therefore assigns this
    ''' editor's value as a string, and its key type follows the a20 column.
    ''' </summary>
    Private Sub Load_LUE_Arithmos_Kykloforias()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                p01 AS `Κωδ.`, 
                p02 AS `Περιγραφή` 
            FROM [PEG_DB].a20"
            If TMP_DataSet.Tables.Contains("Arithmos_Kykloforias") Then TMP_DataSet.Tables.Remove("Arithmos_Kykloforias")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Arithmos_Kykloforias"))

            LUE_Arithmos_Kykloforias.Properties.DisplayMember = "Περιγραφή"
            LUE_Arithmos_Kykloforias.Properties.ValueMember = "Κωδ."
            LUE_Arithmos_Kykloforias.Properties.DataSource = TMP_DataSet.Tables("Arithmos_Kykloforias")
            LUE_Arithmos_Kykloforias.Properties.PopulateColumns()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Skopos_Diakinhshs)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the Tropos_Metaforas editor to a52 with a ULong key. It is optional on save and can be
    ''' cleared with its reset button.
    ''' </summary>
    Private Sub Load_LUE_Tropos_Metaforas()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                CAST(nr01 AS UNSIGNED) AS `Κωδ.`, 
                p01                    AS `Περιγραφή` 
            FROM [PEG_DB].a52"
            If TMP_DataSet.Tables.Contains("Tropos_Metaforas") Then TMP_DataSet.Tables.Remove("Tropos_Metaforas")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Tropos_Metaforas"))

            LUE_Tropos_Metaforas.Properties.DisplayMember = "Περιγραφή"
            LUE_Tropos_Metaforas.Properties.ValueMember = "Κωδ."
            LUE_Tropos_Metaforas.Properties.DataSource = TMP_DataSet.Tables("Tropos_Metaforas")
            LUE_Tropos_Metaforas.Properties.PopulateColumns()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Skopos_Diakinhshs)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the Apothiki_Eksagwghs editor to i16, keyed by p00 cast to ULong. Its ID box is
    ''' required on save.
    ''' </summary>
    Private Sub Load_LUE_Apothiki_Eksagwghs()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                CAST(p00 AS UNSIGNED) AS `Κωδ.`, 
                p01                   AS `Περιγραφή` 
            FROM [PEG_DB].i16"
            If TMP_DataSet.Tables.Contains("Apothikh_Eksagwghs") Then TMP_DataSet.Tables.Remove("Apothikh_Eksagwghs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Apothikh_Eksagwghs"))

            LUE_Apothiki_Eksagwghs.Properties.DisplayMember = "Περιγραφή"
            LUE_Apothiki_Eksagwghs.Properties.ValueMember = "Κωδ."
            LUE_Apothiki_Eksagwghs.Properties.DataSource = TMP_DataSet.Tables("Apothikh_Eksagwghs")
            LUE_Apothiki_Eksagwghs.Properties.PopulateColumns()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Apothiki_Eksagwghs)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The Χρώμα column (p101) is loaded together with the status rows so both draw handlers can
    ''' read each status's colour from the same table.
    ''' </summary>
    Private Sub Load_LUE_Katastash_Paraggelias()
        Dim SQL_Txt As String
        Try
            SQL_Txt = "SELECT 
                CAST(p01 AS UNSIGNED) AS `Κωδ.`, 
                p02                   AS `Περιγραφή`,
                p101                  AS `Χρώμα`
            FROM [PEG_DB].a33"
            If TMP_DataSet.Tables.Contains("Katastash_Paraggelias") Then TMP_DataSet.Tables.Remove("Katastash_Paraggelias")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Katastash_Paraggelias"))

            LUE_Katastash_Paraggelias.Properties.DisplayMember = "Περιγραφή"
            LUE_Katastash_Paraggelias.Properties.ValueMember = "Κωδ."
            LUE_Katastash_Paraggelias.Properties.DataSource = TMP_DataSet.Tables("Katastash_Paraggelias")
            LUE_Katastash_Paraggelias.Properties.PopulateColumns()
            ' This must follow PopulateColumns, which creates the Χρώμα column. Hiding it keeps
            ' the colour value in the data source but out of the popup.
            LUE_Katastash_Paraggelias.Properties.Columns("Χρώμα").Visible = False
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_LUE_Katastash_Paraggelias)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Custom Draw Cell"
    ''' <summary>
    ''' Selected rows are skipped so the selection highlight is not overpainted. Any other row whose
    ''' Ενεργός cell shows 'Όχι' gets a red background in that cell only, and errors leave the
    ''' default look.
    ''' </summary>
    Private Sub LUE_Pelaths_CustomDrawCell(sender As Object, e As DevExpress.XtraEditors.Popup.LookUpCustomDrawCellArgs) Handles LUE_Pelaths.CustomDrawCell
        Try
            If e.IsRowSelected Then Exit Sub
            If e.Column.Caption = "Ενεργός" AndAlso e.DisplayText = "Όχι" Then e.Appearance.BackColor = Color.Red

        Catch Ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Paints each Περιγραφή cell with the colour of the matching row, fetched by e.RowIndex from
    ''' the Katastash_Paraggelias table. The value is an OLE colour, so FromOle(255) gives red. A
    ''' DBNull colour makes CInt throw, and the empty Catch leaves the cell's default background.
    ''' </summary>
    Private Sub LUE_Katastash_Paraggelias_CustomDrawCell(sender As Object, e As DevExpress.XtraEditors.Popup.LookUpCustomDrawCellArgs) Handles LUE_Katastash_Paraggelias.CustomDrawCell
        Try
            If e.Column.FieldName = "Περιγραφή" Then
                Dim One_Color As Integer = CInt(TMP_DataSet.Tables("Katastash_Paraggelias").Rows(e.RowIndex).Item("Χρώμα"))
                e.Appearance.BackColor = Drawing.ColorTranslator.FromOle(One_Color)
            End If
        Catch Ex As Exception

        End Try
    End Sub
#End Region

#Region "Fill_Text_Edits"
    ''' <summary>
    ''' The key is copied first because Load_LUE_Pelates_Ypokatasthmata filters on this box. Setting
    ''' the Ypokatasthma value to 0 fires its own handler, which writes "0" into its ID box, so the
    ''' next line has to run after it to blank the box. Without that, a customer change would carry
    ''' a branch key "0" into the save.
    ''' </summary>
    Private Sub LUE_Pelaths_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pelaths.EditValueChanged

        TXT_Pelaths_ID.Text = If(LUE_Pelaths.EditValue Is Nothing, "", LUE_Pelaths.EditValue.ToString)

        LUE_Pelaths_Ypokatasthma.EditValue = CType(0, ULong)
        TXT_Pelaths_Ypokatasthma_ID.Text = ""

        If TXT_Pelaths_ID.Text <> "" Then

            Load_LUE_Pelates_Ypokatasthmata()

        End If

    End Sub
    ''' <summary>
    ''' A ULong key is copied as its decimal text, so key 12 becomes "12". A Nothing value gives "",
    ''' which leaves the branch out of the saved row.
    ''' </summary>
    Private Sub LUE_Pelaths_Ypokatasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pelaths_Ypokatasthma.EditValueChanged
        TXT_Pelaths_Ypokatasthma_ID.Text = If(LUE_Pelaths_Ypokatasthma.EditValue Is Nothing, "", LUE_Pelaths_Ypokatasthma.EditValue.ToString)
    End Sub
    ''' <summary>
    ''' Fills the ID box that the save requires and writes to parastatiko.
    ''' </summary>
    Private Sub LUE_Parastatiko_Pwlhshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Parastatiko_Pwlhshs.EditValueChanged
        TXT_Parastatiko_Pwlhshs_ID.Text = If(LUE_Parastatiko_Pwlhshs.EditValue Is Nothing, "", LUE_Parastatiko_Pwlhshs.EditValue.ToString)
    End Sub
    Private Sub LUE_Kathestws_FPA_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Kathestws_FPA.EditValueChanged
        TXT_Kathestws_FPA_ID.Text = If(LUE_Kathestws_FPA.EditValue Is Nothing, "", LUE_Kathestws_FPA.EditValue.ToString)
    End Sub
    ''' <summary>
    ''' The box holds "0" or "1", the only keys in the fixed Times_Me_FPA table, which BTN_OK_Click
    ''' converts with CBool.
    ''' </summary>
    Private Sub LUE_Times_Me_FPA_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Times_Me_FPA.EditValueChanged
        TXT_Times_Me_FPA_ID.Text = If(LUE_Times_Me_FPA.EditValue Is Nothing, "", LUE_Times_Me_FPA.EditValue.ToString)
    End Sub
    Private Sub LUE_Tropos_Eisprakshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tropos_Eisprakshs.EditValueChanged
        TXT_Tropos_Eisprakshs_ID.Text = If(LUE_Tropos_Eisprakshs.EditValue Is Nothing, "", LUE_Tropos_Eisprakshs.EditValue.ToString)
    End Sub
    Private Sub LUE_Aitiologia_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Aitiologia.EditValueChanged
        TXT_Aitiologia_ID.Text = If(LUE_Aitiologia.EditValue Is Nothing, "", LUE_Aitiologia.EditValue.ToString)
    End Sub
    Private Sub LUE_Skopos_Diakinhshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Skopos_Diakinhshs.EditValueChanged
        TXT_Skopos_Diakinhshs_ID.Text = If(LUE_Skopos_Diakinhshs.EditValue Is Nothing, "", LUE_Skopos_Diakinhshs.EditValue.ToString)
    End Sub
    Private Sub LUE_Arithmos_Kykloforias_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Arithmos_Kykloforias.EditValueChanged
        TXT_Arithmos_Kykloforias_ID.Text = If(LUE_Arithmos_Kykloforias.EditValue Is Nothing, "", LUE_Arithmos_Kykloforias.EditValue.ToString)
    End Sub
    Private Sub LUE_Tropos_Metaforas_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tropos_Metaforas.EditValueChanged
        TXT_Tropos_Metaforas_ID.Text = If(LUE_Tropos_Metaforas.EditValue Is Nothing, "", LUE_Tropos_Metaforas.EditValue.ToString)
    End Sub
    Private Sub LUE_Apothiki_Eksagwghs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Apothiki_Eksagwghs.EditValueChanged
        TXT_Apothiki_Eksagwghs_ID.Text = If(LUE_Apothiki_Eksagwghs.EditValue Is Nothing, "", LUE_Apothiki_Eksagwghs.EditValue.ToString)
    End Sub
    ''' <summary>
    ''' Besides copying the key, this tints the editor itself with the selected status's OLE colour.
    ''' If nothing is selected, GetSelectedDataRow returns Nothing, the cast or indexer throws, and
    ''' the empty Catch keeps the previous background.
    ''' </summary>
    Private Sub LUE_Katastash_Paraggelias_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Katastash_Paraggelias.EditValueChanged

        TXT_Katastash_Paraggelias_ID.Text = If(LUE_Katastash_Paraggelias.EditValue Is Nothing, "", LUE_Katastash_Paraggelias.EditValue.ToString)

        Try
            Dim One_Color As Integer = CInt(CType(LUE_Katastash_Paraggelias.GetSelectedDataRow(), DataRowView)("Χρώμα"))
            LUE_Katastash_Paraggelias.BackColor = Drawing.ColorTranslator.FromOle(One_Color)
        Catch Ex As Exception
        End Try
    End Sub
#End Region

#Region "Buttons_Click"
    ''' <summary>
    ''' Only the ID boxes are checked, so a value counts as chosen only after its change handler has
    ''' run. Ypokatasthma, Aitiologia, Skopos_Diakinhshs, Arithmos_Kykloforias, Tropos_Metaforas and
    ''' the two text fields may stay empty and are saved as empty strings.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        If (TXT_Pelaths_ID.Text = "") _
            Or (TXT_Parastatiko_Pwlhshs_ID.Text = "") _
            Or (TXT_Kathestws_FPA_ID.Text = "") _
            Or (TXT_Times_Me_FPA_ID.Text = "") _
            Or (TXT_Tropos_Eisprakshs_ID.Text = "") _
            Or (TXT_Apothiki_Eksagwghs_ID.Text = "") _
            Or (TXT_Katastash_Paraggelias_ID.Text = "") _
            Then
            XtraMessageBox.Show("Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim SQL_Txt As String

        ' The UPDATE is keyed by the same escaped user name the load used, and also rewrites
        ' Peg_User to that same value. The two _text columns take the editors' display text
        ' instead of ID boxes. times_me_fpa is unquoted: CBool("1") concatenates as True and
        ' CBool("0") as False, which MySQL reads as boolean literals.
        If Open_For_Edit Then
            SQL_Txt = "UPDATE [DEM_DB].M1_Settings_eopyy SET Peg_User               = '" & MySqlHelper.EscapeString(MainForm.Username & "") & "', 
pelaths                = '" & MySqlHelper.EscapeString(TXT_Pelaths_ID.Text) & "', 
ypok_pelath            = '" & MySqlHelper.EscapeString(TXT_Pelaths_Ypokatasthma_ID.Text) & "', 
parastatiko            = '" & MySqlHelper.EscapeString(TXT_Parastatiko_Pwlhshs_ID.Text) & "', 
kath_fpa               = '" & MySqlHelper.EscapeString(TXT_Kathestws_FPA_ID.Text) & "', 
times_me_fpa           =  " & CBool(TXT_Times_Me_FPA_ID.Text) & ", 
tropos_eisprakshs      = '" & MySqlHelper.EscapeString(TXT_Tropos_Eisprakshs_ID.Text) & "', 
aitiologia             = '" & MySqlHelper.EscapeString(TXT_Aitiologia_ID.Text) & "', 
aitiologia_text        = '" & MySqlHelper.EscapeString(LUE_Aitiologia.Text.ToString) & "', 
skopos_diakinhshs      = '" & MySqlHelper.EscapeString(TXT_Skopos_Diakinhshs_ID.Text) & "', 
skopos_diakinhshs_text = '" & MySqlHelper.EscapeString(LUE_Skopos_Diakinhshs.Text.ToString) & "', 
ar_kykloforias         = '" & MySqlHelper.EscapeString(TXT_Arithmos_Kykloforias_ID.Text) & "', 
tropos_metaforas       = '" & MySqlHelper.EscapeString(TXT_Tropos_Metaforas_ID.Text) & "', 
apothiki_eksagwghs       = '" & MySqlHelper.EscapeString(TXT_Apothiki_Eksagwghs_ID.Text) & "', 
katastash              = '" & MySqlHelper.EscapeString(TXT_Katastash_Paraggelias_ID.Text) & "', 
parathrhseis           = '" & MySqlHelper.EscapeString(TXT_Parathrhseis.Text) & "', 
shmeiwseis             = '" & MySqlHelper.EscapeString(TXT_Shmeiwseis.Text) & "' 
WHERE PEG_User = '" & MySqlHelper.EscapeString(MainForm.Username & "") & "'"
        Else
            ' Runs when the load found no row, with the same columns and value sources as the
            ' UPDATE, including the unquoted boolean for times_me_fpa.
            SQL_Txt = "INSERT INTO [DEM_DB].M1_Settings_eopyy (Peg_User, pelaths, ypok_pelath, parastatiko, kath_fpa, times_me_fpa, tropos_eisprakshs, aitiologia, aitiologia_text, skopos_diakinhshs, skopos_diakinhshs_text, ar_kykloforias, tropos_metaforas, apothiki_eksagwghs, katastash, parathrhseis, shmeiwseis) VALUES ( '" & MySqlHelper.EscapeString(MainForm.Username & "") & "', 
'" & MySqlHelper.EscapeString(TXT_Pelaths_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Pelaths_Ypokatasthma_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Parastatiko_Pwlhshs_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Kathestws_FPA_ID.Text) & "', 
 " & CBool(TXT_Times_Me_FPA_ID.Text) & ", 
'" & MySqlHelper.EscapeString(TXT_Tropos_Eisprakshs_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Aitiologia_ID.Text) & "', 
'" & MySqlHelper.EscapeString(LUE_Aitiologia.Text.ToString) & "', 
'" & MySqlHelper.EscapeString(TXT_Skopos_Diakinhshs_ID.Text) & "', 
'" & MySqlHelper.EscapeString(LUE_Skopos_Diakinhshs.Text.ToString) & "', 
'" & MySqlHelper.EscapeString(TXT_Arithmos_Kykloforias_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Tropos_Metaforas_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Apothiki_Eksagwghs_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Katastash_Paraggelias_ID.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Parathrhseis.Text) & "', 
'" & MySqlHelper.EscapeString(TXT_Shmeiwseis.Text) & "')"
        End If

        ' The form closes only after DATABASE_UPDATE returns. If it throws, the message is shown
        ' and the form stays open with the entered values, so OK can be pressed again.
        Try

            Call DATABASE_UPDATE(SQL_Txt)
            XtraMessageBox.Show("Η αποθήκευση ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MyBase.Close()

        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." + vbNewLine + "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Disposes the form while it closes, so this instance cannot be shown again afterwards.
    ''' </summary>
    Private Sub Settings_M1_EOPYY_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Setting the value to 0 fires the change handler, which writes "0" into the ID box. The next
    ''' line then blanks it, so the save stores an empty branch.
    ''' </summary>
    Private Sub BTN_Pelaths_Ypokatasthma_Reset_Click(sender As Object, e As EventArgs) Handles BTN_Pelaths_Ypokatasthma_Reset.Click
        LUE_Pelaths_Ypokatasthma.EditValue = CType(0, ULong)
        TXT_Pelaths_Ypokatasthma_ID.Text = ""
    End Sub

    ''' <summary>
    ''' Same order as the Ypokatasthma reset: the handler's "0" is overwritten with "", so
    ''' aitiologia saves empty. aitiologia_text still takes whatever text the editor shows.
    ''' </summary>
    Private Sub BTN_Aitiologia_Reset_Click(sender As Object, e As EventArgs) Handles BTN_Aitiologia_Reset.Click
        LUE_Aitiologia.EditValue = CType(0, ULong)
        TXT_Aitiologia_ID.Text = ""
    End Sub

    ''' <summary>
    ''' The handler writes "0" and the next line replaces it with "". skopos_diakinhshs_text is
    ''' still read from the editor's text on save.
    ''' </summary>
    Private Sub BTN_Skopos_Diakinhshs_Reset_Click(sender As Object, e As EventArgs) Handles BTN_Skopos_Diakinhshs_Reset.Click
        LUE_Skopos_Diakinhshs.EditValue = CType(0, ULong)
        TXT_Skopos_Diakinhshs_ID.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the optional transport value the same way, overwriting the handler's "0" with "".
    ''' </summary>
    Private Sub BTN_Tropos_Metaforas_Reset_Click(sender As Object, e As EventArgs) Handles BTN_Tropos_Metaforas_Reset.Click
        LUE_Tropos_Metaforas.EditValue = CType(0, ULong)
        TXT_Tropos_Metaforas_ID.Text = ""
    End Sub

    ''' <summary>
    ''' Closes without running any statement, so the stored row keeps its previous values.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        MyBase.Close()
    End Sub
End Class
