' A dialog that adds or edits one row of subsidy settings: a set of item subgroups, plus a
' percentage and a maximum amount for each of two categories. On load it fills the checked combo
' with subgroups. In edit mode it also reads the row for Do_Edit_ID and copies its values into the
' editors. The spin handlers clamp percentages to 0–1 and amounts to 0–5000. On OK it validates
' the input and rejects subgroups already used by another row, then updates or inserts the row and
' returns DialogResult.OK. Callers set Do_Edit and Do_Edit_ID before showing the form.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Globalization
Imports System.ComponentModel
Imports DevExpress.Utils

Public Class Paraggelies_pososta_settings_Add_Edit

    ''' <summary>
    ''' Numbers written into SQL use this culture so the decimal separator is always a dot; for
    ''' example, 0.5 formatted with F3 becomes "0.500" and never "0,500".
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = (CultureInfo.CreateSpecificCulture("En-Us"))
    ''' <summary>
    ''' Holds the subgroup lookup table bound to the combo and the single row read in edit mode.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' True means update the row whose key is Do_Edit_ID; False means insert a new row.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Set only by an insert; it stays 0 after an edit.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0

    Private Sub Paraggelies_pososta_settings_Add_Edit_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            ' The combo's items are bound first so that the codes set from the stored row below
            ' have items to match.
            Call Fr_Load_Defaults()
            If Do_Edit = True Then

                ' Subgroups are stored as "[3], [7]". The REPLACE strips the brackets and leaves
                ' "3, 7", the comma-separated form the checked combo accepts as its value.
                Dim SqlSelect As String = "SELECT
                        nr01                                            AS `Κωδ.`,
                        REPLACE(REPLACE(ypoomades, '[', ''), ']', '')   AS `Υποομάδες Ειδών`,
                        kat1_pososto                                    AS `(Ενήλικες) Ποσοστό Επιδότησης`,
                        Kat1_Max_Poso                                   AS `(Ενήλικες) Μέγιστο Ποσό Επιδότησης`,
                        kat2_pososto                                    AS `(Ανήλικοι) Ποσοστό Επιδότησης`,
                        Kat2_Max_Poso                                   AS `(Ανήλικοι) Μέγιστο Ποσό Επιδότησης`
                    FROM [DEM_DB].m1_paraggelies_pososta_settings
                    WHERE nr01 = '" & Do_Edit_ID & "' "

                If TMP_DataSet.Tables.Contains("Pososta_Epidothsewn") Then TMP_DataSet.Tables.Remove("Pososta_Epidothsewn")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SqlSelect, "Pososta_Epidothsewn"))

                ' The test also catches zero rows, not only duplicates. In either case the form
                ' closes without loading anything.
                If TMP_DataSet.Tables("Pososta_Epidothsewn").Rows.Count <> 1 Then
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    BTN_Cancel.PerformClick()
                    Exit Sub
                Else
                    Me.Text = "Επεξεργασία Ποσοστών Επιδότησης [" & Do_Edit_ID.ToString & "]"
                    TXT_Kwdikos.Text = Do_Edit_ID.ToString

                    'Φόρτωμα Υποομάδα
                    CHECKED_COMBO_Ypoomades.SetEditValue(TMP_DataSet.Tables("Pososta_Epidothsewn").Rows(0).Item("Υποομάδες Ειδών").ToString.Replace("[", "").Replace("]", ""))
                    ' Assigning Value raises EditValueChanged, so a stored value outside the
                    ' allowed range is clamped as soon as it loads.
                    SPIN_Kat1_Pososto.Value = TMP_DataSet.Tables("Pososta_Epidothsewn").Rows(0).Item("(Ενήλικες) Ποσοστό Επιδότησης")
                    SPIN_Kat1_Max_Poso.Value = TMP_DataSet.Tables("Pososta_Epidothsewn").Rows(0).Item("(Ενήλικες) Μέγιστο Ποσό Επιδότησης")
                    SPIN_Kat2_Pososto.Value = TMP_DataSet.Tables("Pososta_Epidothsewn").Rows(0).Item("(Ανήλικοι) Ποσοστό Επιδότησης")
                    SPIN_Kat2_Max_Poso.Value = TMP_DataSet.Tables("Pososta_Epidothsewn").Rows(0).Item("(Ανήλικοι) Μέγιστο Ποσό Επιδότησης")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Paraggelies_pososta_settings_Add_Edit_Load)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick() : Exit Sub
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            'Υποομάδες Ειδών
            Dim SqlSelectYpoomades As String = "SELECT
                    i22.nr01            AS `Κωδ.`, 
                    i22.p00             AS `Περιγραφή`
                FROM [PEG_DB].i22
                LEFT JOIN [PEG_DB].i21 ON i22.p01 = i21.nr01
                ORDER BY i21.p00, i22.p00"
            ' A DataSet rejects duplicate table names, so any earlier copy is removed before the
            ' fresh one is added.
            If TMP_DataSet.Tables.Contains("Ypoomades_Eidwn") Then TMP_DataSet.Tables.Remove("Ypoomades_Eidwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SqlSelectYpoomades, "Ypoomades_Eidwn"))

            CHECKED_COMBO_Ypoomades.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            CHECKED_COMBO_Ypoomades.Properties.DisplayMember = "Περιγραφή"
            CHECKED_COMBO_Ypoomades.Properties.ValueMember = "Κωδ."
            CHECKED_COMBO_Ypoomades.Properties.DataSource = TMP_DataSet.Tables("Ypoomades_Eidwn")
            CHECKED_COMBO_Ypoomades.Properties.GetItems()

        Catch ex As Exception
            ' The error is shown but not rethrown, so the Load handler goes on into the edit-mode
            ' query even if the combo is left unbound.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both spins, so a change in either one re-clamps both. Setting Value here
    ''' raises the event again, but that second pass changes nothing; for example, 1.25 becomes 1.
    ''' </summary>
    Private Sub SPIN_Kat1_Pososto_EditValueChanged(sender As Object, e As EventArgs) Handles SPIN_Kat1_Pososto.EditValueChanged, SPIN_Kat2_Pososto.EditValueChanged
        If SPIN_Kat1_Pososto.Value > 1 Then SPIN_Kat1_Pososto.Value = 1
        If SPIN_Kat1_Pososto.Value < 0 Then SPIN_Kat1_Pososto.Value = 0

        If SPIN_Kat2_Pososto.Value > 1 Then SPIN_Kat2_Pososto.Value = 1
        If SPIN_Kat2_Pososto.Value < 0 Then SPIN_Kat2_Pososto.Value = 0
    End Sub

    ''' <summary>
    ''' Same pattern for the maximum amounts; for example, 7200 becomes 5000 and -3 becomes 0.
    ''' </summary>
    Private Sub SPIN_Kat1_Max_Poso_EditValueChanged(sender As Object, e As EventArgs) Handles SPIN_Kat1_Max_Poso.EditValueChanged, SPIN_Kat2_Max_Poso.EditValueChanged
        If SPIN_Kat1_Max_Poso.Value > 5000 Then SPIN_Kat1_Max_Poso.Value = 5000
        If SPIN_Kat1_Max_Poso.Value < 0 Then SPIN_Kat1_Max_Poso.Value = 0

        If SPIN_Kat2_Max_Poso.Value > 5000 Then SPIN_Kat2_Max_Poso.Value = 5000
        If SPIN_Kat2_Max_Poso.Value < 0 Then SPIN_Kat2_Max_Poso.Value = 0
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        Dim RetVal As Boolean = True

        Try
            'Ελεγχοι
            If CHECKED_COMBO_Ypoomades.EditValue Is Nothing OrElse CHECKED_COMBO_Ypoomades.EditValue.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει καμία Υποομάδα Ειδών.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
            End If

            ' At least one category needs a nonzero percentage; the maximum amounts may stay at 0.
            If SPIN_Kat1_Pososto.Value = 0 And SPIN_Kat2_Pososto.Value = 0 Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει όλα τα Ποσοστό Έκπτωσης για καμία από τις 2 κατηγορίες.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
            End If

            'Έλεγχος ότι Υποομάδες Ειδών που έχει οριστεί δεν υπάρχουν και σε άλλη εγγραφή
            Dim Ypoomades() As String = CHECKED_COMBO_Ypoomades.EditValue.ToString.Split(",")
            For i As Integer = 0 To Ypoomades.Count - 1

                Dim SqlSelect As String = "SELECT
                        COUNT(*)
                    FROM [DEM_DB].m1_paraggelies_pososta_settings
                    WHERE ypoomades LIKE '%[" & Ypoomades(i).Trim & "]%'" & If(Do_Edit = True, " AND nr01 <> '" & Do_Edit_ID.ToString & "'", "")

                ' Each chosen code costs one query, and the first clash aborts before anything is
                ' saved.
                If RETURN_SINGLE_VALUE_LONG(SqlSelect) > 0 Then
                    XtraMessageBox.Show(Me, "Οι Υποομάδες ειδών που έχετε επιλέξει υπάρχουν και σε άλλη εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                End If
            Next

            'Ολα οκ, Σώσιμο Δεδομένων
            Select Case Do_Edit
                ' RetVal is always True here, so this branch runs exactly when Do_Edit is True.
                Case RetVal

                    ' The surrounding brackets plus the Replace turn "3, 7" into "[3], [7]", the
                    ' stored format that the LIKE check and the load query both rely on.
                    Dim SqlUpdate As String =
                    "UPDATE [DEM_DB].m1_paraggelies_pososta_settings SET 
ypoomades     = '[" & CHECKED_COMBO_Ypoomades.EditValue.ToString.Replace(", ", "], [") & "]', 
kat1_pososto  = '" & SPIN_Kat1_Pososto.Value.ToString("F3", US_Culture.NumberFormat) & "', 
kat1_max_poso = '" & SPIN_Kat1_Max_Poso.Value.ToString("F3", US_Culture.NumberFormat) & "', 
kat2_pososto  = '" & SPIN_Kat2_Pososto.Value.ToString("F3", US_Culture.NumberFormat) & "', 
kat2_max_poso = '" & SPIN_Kat2_Max_Poso.Value.ToString("F3", US_Culture.NumberFormat) & "', 
" & GET_REM_For_ERP_Update() &
                    "WHERE nr01 = '" & Do_Edit_ID & "'"

                    DATABASE_UPDATE(SqlUpdate)

                Case Else
                    'Insert
                    Dim SqlInsert As String =
                    "INSERT INTO [DEM_DB].m1_paraggelies_pososta_settings (
                        ypoomades, kat1_pososto, kat1_max_poso, kat2_pososto, kat2_max_poso,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'[" & CHECKED_COMBO_Ypoomades.EditValue.ToString.Replace(", ", "], [") & "]', 
'" & SPIN_Kat1_Pososto.Value.ToString("F3", US_Culture.NumberFormat) & "', 
'" & SPIN_Kat1_Max_Poso.Value.ToString("F3", US_Culture.NumberFormat) & "', 
'" & SPIN_Kat2_Pososto.Value.ToString("F3", US_Culture.NumberFormat) & "', 
'" & SPIN_Kat2_Max_Poso.Value.ToString("F3", US_Culture.NumberFormat) & "', 
" & GET_REM_For_ERP_Insert() & "); " &
                    "SELECT LAST_INSERT_ID();"

                    ' The insert and SELECT LAST_INSERT_ID() run as one batch, so the returned key
                    ' belongs to this insert and is exposed to the caller.
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SqlInsert)
            End Select

            ' Setting DialogResult on a modal form closes it and reports success to the caller.
            DialogResult = DialogResult.OK
            Exit Sub

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' DialogResult is left unset on failure, so the form stays open and the user can
            ' retry.
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Close leaves DialogResult unset, so a modal caller receives Cancel.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

End Class
