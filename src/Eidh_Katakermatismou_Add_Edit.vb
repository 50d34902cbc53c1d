' Dialog form that adds or edits one row of m0_syndromes_eidh_katakermatismou. The caller sets
' Do_Edit and Do_Edit_ID before showing it. In edit mode the load handler reads the row and fills
' the code, description and enabled controls. BTN_OK then runs an UPDATE keyed on Do_Edit_ID or an
' INSERT whose new key goes to Last_Inserted_ID, and DialogResult tells the caller the outcome.
Imports DevExpress.XtraEditors

Public Class Eidh_Katakermatismou_Add_Edit

    ''' <summary>
    ''' The load table is removed before it is re-added, so a repeated load does not fail on a
    ''' duplicate table name.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Stays 0 unless an insert runs; after OK the caller can read it to find the new row.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0

    Private Sub Eidh_Katakermatismou_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Select Case Do_Edit
                Case True
                    ' The IF turns only '0' into '0' and every other Enabled value into '1', so
                    ' CBool below always gets a 0 or 1 value.
                    Dim Load_SQL As String = "SELECT
                            Eidh_K.perigrafh                    AS `Περιγραφή`,
				    	    IF(Eidh_K.Enabled = '0', '0', '1')  AS `Ενεργό`
                        FROM [DEM_DB].m0_syndromes_eidh_katakermatismou AS `Eidh_K`
                        WHERE Eidh_K.nr01 = '" & Do_Edit_ID & "' "

                    If TMP_DataSet.Tables.Contains("Eidos_Katakermatismou_Load") Then TMP_DataSet.Tables.Remove("Eidos_Katakermatismou_Load")
                    TMP_DataSet.Tables.Add(RETURN_TABLE(Load_SQL, "Eidos_Katakermatismou_Load"))

                    ' Exactly one row must match, so zero rows or several rows abort the load and
                    ' cancel the dialog.
                    If (TMP_DataSet.Tables("Eidos_Katakermatismou_Load").Rows.Count <> 1) Then
                        XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' Setting DialogResult.Cancel closes the dialog with that result once it
                        ' would be shown.
                        DialogResult = DialogResult.Cancel
                        Exit Sub
                    End If

                    Text = "Επεξεργασία Είδους Κατακερματισμού [" & Do_Edit_ID.ToString & "]"
                    TXT_Kwdikos.Text = Do_Edit_ID.ToString
                    TXT_Perigrafh.EditValue = TMP_DataSet.Tables("Eidos_Katakermatismou_Load").Rows(0).Item("Περιγραφή").ToString
                    CHK_Enabled.Checked = CBool(TMP_DataSet.Tables("Eidos_Katakermatismou_Load").Rows(0).Item("Ενεργό"))

                Case False

            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Eidh_Katakermatismou_Add_Edit_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Any exception while loading also cancels the dialog instead of leaving a half-filled
            ' form open.
            DialogResult = DialogResult.Cancel
        End Try
    End Sub

    Private Sub TXT_Kwdikos_EditValueChanged(sender As Object, e As EventArgs) Handles TXT_Kwdikos.EditValueChanged
        ' Numeric codes are right-aligned and any other text is left-aligned.
        If IsNumeric(TXT_Kwdikos.EditValue.ToString) Then
            TXT_Kwdikos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Else
            TXT_Kwdikos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        End If
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' The description is the only required field, and it is checked before it is
            ' truncated.
            If TXT_Perigrafh.EditValue.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Do_Edit Then
                Select Case Do_Edit
                    Case True
                        ' The description is cut to 200 characters and then escaped before it goes
                        ' into the SQL. The checkbox is stored as '1' or '0', and the helper's
                        ' text sits between that assignment and WHERE.
                        DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes_eidh_katakermatismou SET 
perigrafh = '" & EscapeSTR(String_Limit(TXT_Perigrafh.Text, 200)) & "', 
enabled   = '" & If(CHK_Enabled.Checked = True, "1", "0") & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
                    Case False

                End Select
            Else
                ' Eight columns are listed but only two values are written here, so
                ' GET_REM_For_ERP_Insert must supply the six rem values in that order. The
                ' trailing SELECT returns the generated key.
                Dim Insert_SQL As String = "INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou (
                        perigrafh, enabled,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & EscapeSTR(String_Limit(TXT_Perigrafh.Text, 200)) & "', 
'" & If(CHK_Enabled.Checked = True, "1", "0") & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(Insert_SQL)
            End If

            ' This line runs only if the save did not throw. On an exception the dialog stays
            ' open, so the user can retry.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
