' Partial form class that lets the current user pick and save default values for three kinds of
' orders, whose controls carry the Lian, Tim and Esw prefixes. When an Esw lookup's selection
' changes, its key is copied into a companion text box. The Katastash lookups paint each status
' with the OLE colour stored in its row's "Χρώμα" column, and the Esw status lookup also paints
' its own background that way. On OK the required selections are checked group by group. The
' choices are then written either as an UPDATE of the user's row in m1_paraggelies_settings or as
' an INSERT of a new row, depending on Do_Edit. Closing by either button, or any other way,
' disposes the form.
Partial Public Class Paraggelies_Proepiloges
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Functions"

#Region "ESWTERIKHS DIAKINHSHS ITEMS CODES"

    ''' <summary>
    ''' Mirrors the selected key into TXT_Esw_Parastatiko_Kwd. The Nothing check means that clearing
    ''' the lookup leaves the last code in the text box. The same pattern repeats for the other Esw
    ''' lookups below.
    ''' </summary>
    Private Sub LUE_Esw_Parastatiko_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Esw_Parastatiko.EditValueChanged
        Try
            If LUE_Esw_Parastatiko.EditValue Is Nothing Then Exit Sub
            TXT_Esw_Parastatiko_Kwd.Text = LUE_Esw_Parastatiko.EditValue.ToString
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Esw_Parastatiko_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Esw_Katastash_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Esw_Katastash.EditValueChanged
        Try
            If LUE_Esw_Katastash.EditValue Is Nothing Then Exit Sub
            TXT_Esw_Katastash_Kwd.Text = LUE_Esw_Katastash.EditValue.ToString
            ' GetColumnValue reads "Χρώμα" from the selected row, and FromOle turns that integer
            ' into a Color with red in the low byte, so 255 gives pure red. A value that cannot
            ' convert to Integer throws, and the catch below reports it in a message box.
            LUE_Esw_Katastash.Properties.Appearance.BackColor = ColorTranslator.FromOle(LUE_Esw_Katastash.GetColumnValue("Χρώμα"))
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Esw_Katastash_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Esw_Skopos_Diakinhshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Esw_Skopos_Diakinhshs.EditValueChanged
        Try
            If LUE_Esw_Skopos_Diakinhshs.EditValue Is Nothing Then Exit Sub
            TXT_Esw_Skopos_Diakinhshs_Kwd.Text = LUE_Esw_Skopos_Diakinhshs.EditValue.ToString
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Esw_Skopos_Diakinhshs_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Esw_Oxhma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Esw_Oxhma.EditValueChanged
        Try
            If LUE_Esw_Oxhma.EditValue Is Nothing Then Exit Sub
            TXT_Esw_Oxhma_Kwd.Text = LUE_Esw_Oxhma.EditValue.ToString
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Esw_Oxhma_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Esw_Katasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Esw_Katasthma.EditValueChanged
        Try
            If LUE_Esw_Katasthma.EditValue Is Nothing Then Exit Sub
            TXT_Esw_Katasthma_Kwd.Text = LUE_Esw_Katasthma.EditValue.ToString
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Esw_Katasthma_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both the Lian and Tim status lookups. Both take their colour from
    ''' TMP_DataSet table "Katastaseis" at e.RowIndex, so each popup's row order must match that
    ''' table's row order. The empty catch lets a bad row or colour fall back to default painting
    ''' instead of interrupting the popup.
    ''' </summary>
    Private Sub LUE_Lian_Tim_Katastash_CustomDrawCell(sender As Object, e As DevExpress.XtraEditors.Popup.LookUpCustomDrawCellArgs) Handles LUE_Lian_Katastash.CustomDrawCell, LUE_Tim_Katastash.CustomDrawCell
        Try
            If e.Column.FieldName = "Περιγραφή" Then
                Dim clr As Integer = TMP_DataSet.Tables("Katastaseis").Rows(e.RowIndex)("Χρώμα")
                e.Appearance.BackColor = ColorTranslator.FromOle(clr)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same colouring as above, but indexed into the "Esw_Katastaseis" table, so the Esw status
    ''' popup must list its rows in that table's order.
    ''' </summary>
    Private Sub LUE_Esw_Katastash_CustomDrawCell(sender As Object, e As DevExpress.XtraEditors.Popup.LookUpCustomDrawCellArgs) Handles LUE_Esw_Katastash.CustomDrawCell
        Try
            If e.Column.FieldName = "Περιγραφή" Then
                Dim clr As Integer = TMP_DataSet.Tables("Esw_Katastaseis").Rows(e.RowIndex)("Χρώμα")
                e.Appearance.BackColor = ColorTranslator.FromOle(clr)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears both halves of the pair together. Tim_Ypokatasthma is not among the Tim lookups that
    ''' BTN_OK_Click requires, so it can be left empty and is then saved as '-1'.
    ''' </summary>
    Private Sub BTN_Tim_Ypokatasthma_Reset_Click(sender As Object, e As EventArgs) Handles BTN_Tim_Ypokatasthma_Reset.Click
        LUE_Tim_Ypokatasthma.EditValue = Nothing
        TXT_Tim_Ypokatasthma_kwd.Text = ""
    End Sub

    ''' <summary>
    ''' Checks four groups in order. The first group that fails shows its message and exits, so
    ''' nothing is saved and the dialog stays open for correction.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            If LUE_Lian_Katastash.EditValue Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε ορίσει την [Κατάσταση Παραγγελίας] για την καταχώρηση παραγγελίας λιανικής πώλησης.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Each side requires both a selected lookup and a numeric code in its text box, so
            ' "12" passes while "" or "abc" fails. The plain Or evaluates both groups, but the
            ' result is the same as with OrElse.
            If (LUE_Lian_Katasthma.EditValue Is Nothing OrElse Not IsNumeric(TXT_Lian_Katasthma_Kwd.Text)) Or (LUE_Lian_Apothikh.EditValue Is Nothing OrElse Not IsNumeric(TXT_Lian_Apothikh_Kwd.Text)) Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε ορίσει [Κατάστημα Κίνησης] ή [Αποθήκη Κίνησης] για τα είδη που θα καταχωρήσετε στις παραγγελίες.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Esw_Katasthma is not required here; if it is left empty, the save below writes '-1'
            ' for it.
            If LUE_Esw_Parastatiko.EditValue Is Nothing OrElse LUE_Esw_Katastash.EditValue Is Nothing OrElse LUE_Esw_Skopos_Diakinhshs.EditValue Is Nothing OrElse LUE_Esw_Oxhma.EditValue Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε ορίσει όλα τα απαραίτητα στοιχεία για την καταχώρηση παραγγελίας εσωτερικής διακίνησης.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Nine Tim lookups are required; Ypokatasthma, Katasthma and Apothikh are optional and
            ' fall back to '-1' when saving.
            If LUE_Tim_Pelaths.EditValue Is Nothing OrElse LUE_Tim_Parastatiko.EditValue Is Nothing OrElse LUE_Tim_Kathestws_FPA.EditValue Is Nothing _
                OrElse LUE_Tim_Tropos_Eisprakshs.EditValue Is Nothing OrElse LUE_Tim_Katastash.EditValue Is Nothing OrElse LUE_Tim_Skopos_Diakinhshs.EditValue Is Nothing OrElse LUE_Tim_Apo.EditValue Is Nothing _
                OrElse LUE_Tim_Pros.EditValue Is Nothing OrElse LUE_Tim_Oxhma.EditValue Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε ορίσει όλα τα απαραίτητα στοιχεία για την καταχώρηση παραγγελίας προς τιμολόγηση στον ΕΟΠΥΥ.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Do_Edit picks between overwriting the user's existing row and creating one. Either
            ' way the row is keyed by MainForm.Username, in the WHERE clause for the update and in
            ' peg_user for the insert.
            Select Case Do_Edit
                Case True
                    ' Every unset lookup is stored as the text '-1' and the checkbox as '1' or
                    ' '0'. Notes are cut to 250 characters by String_Limit before EscapeSTR is
                    ' applied. The text from GET_REM_For_ERP_Update is spliced between the comma
                    ' after esw_shmeiwseis and WHERE, so it must supply further assignments and
                    ' end in a way that lets WHERE follow directly.
                    Call DATABASE_UPDATE("UPDATE [DEM_DB].m1_paraggelies_settings SET 
lian_parastatiko       = '" & If(LUE_Lian_Parastatiko.EditValue Is Nothing, "-1", LUE_Lian_Parastatiko.EditValue.ToString) & "', 
lian_katastash         = '" & If(LUE_Lian_Katastash.EditValue Is Nothing, "-1", LUE_Lian_Katastash.EditValue.ToString) & "', 
lian_skopos_diakinhshs = '" & If(LUE_Lian_Skopos_Diakinhshs.EditValue Is Nothing, "-1", LUE_Lian_Skopos_Diakinhshs.EditValue.ToString) & "', 
lian_apo               = '" & If(LUE_Lian_Apo.EditValue Is Nothing, "-1", LUE_Lian_Apo.EditValue.ToString) & "', 
lian_pros              = '" & If(LUE_Lian_Pros.EditValue Is Nothing, "-1", LUE_Lian_Pros.EditValue.ToString) & "', 
lian_oxhma             = '" & If(LUE_Lian_Oxhma.EditValue Is Nothing, "-1", LUE_Lian_Oxhma.EditValue.ToString) & "', 
lian_katasthma         = '" & If(LUE_Lian_Katasthma.EditValue Is Nothing, "-1", LUE_Lian_Katasthma.EditValue.ToString) & "', 
lian_apothikh          = '" & If(LUE_Lian_Apothikh.EditValue Is Nothing, "-1", LUE_Lian_Apothikh.EditValue.ToString) & "', 
lian_shmeiwseis        = '" & EscapeSTR(String_Limit(MEMO_Lian_Shmeiwseis.Text, 250)) & "', 
tim_pelaths            = '" & If(LUE_Tim_Pelaths.EditValue Is Nothing, "-1", LUE_Tim_Pelaths.EditValue.ToString) & "', 
tim_ypokatasthma       = '" & If(LUE_Tim_Ypokatasthma.EditValue Is Nothing, "-1", LUE_Tim_Ypokatasthma.EditValue.ToString) & "', 
tim_parastatiko        = '" & If(LUE_Tim_Parastatiko.EditValue Is Nothing, "-1", LUE_Tim_Parastatiko.EditValue.ToString) & "', 
tim_kathestws_fpa      = '" & If(LUE_Tim_Kathestws_FPA.EditValue Is Nothing, "-1", LUE_Tim_Kathestws_FPA.EditValue.ToString) & "', 
tim_times_me_fpa       = '" & If(CHK_Tim_Times_Me_FPA.Checked, "1", "0") & "', 
tim_tropos_eisprakshs  = '" & If(LUE_Tim_Tropos_Eisprakshs.EditValue Is Nothing, "-1", LUE_Tim_Tropos_Eisprakshs.EditValue.ToString) & "', 
tim_katastash          = '" & If(LUE_Tim_Katastash.EditValue Is Nothing, "-1", LUE_Tim_Katastash.EditValue.ToString) & "', 
tim_skopos_diakinhshs  = '" & If(LUE_Tim_Skopos_Diakinhshs.EditValue Is Nothing, "-1", LUE_Tim_Skopos_Diakinhshs.EditValue.ToString) & "', 
tim_apo                = '" & If(LUE_Tim_Apo.EditValue Is Nothing, "-1", LUE_Tim_Apo.EditValue.ToString) & "', 
tim_pros               = '" & If(LUE_Tim_Pros.EditValue Is Nothing, "-1", LUE_Tim_Pros.EditValue.ToString) & "', 
tim_oxhma              = '" & If(LUE_Tim_Oxhma.EditValue Is Nothing, "-1", LUE_Tim_Oxhma.EditValue.ToString) & "', 
tim_katasthma          = '" & If(LUE_Tim_Katasthma.EditValue Is Nothing, "-1", LUE_Tim_Katasthma.EditValue.ToString) & "', 
tim_apothikh           = '" & If(LUE_Tim_Apothikh.EditValue Is Nothing, "-1", LUE_Tim_Apothikh.EditValue.ToString) & "', 
tim_shmeiwseis         = '" & EscapeSTR(String_Limit(MEMO_Tim_Shmeiwseis.Text, 250)) & "', 
esw_parastatiko        = '" & If(LUE_Esw_Parastatiko.EditValue Is Nothing, "-1", LUE_Esw_Parastatiko.EditValue.ToString) & "', 
esw_katastash          = '" & If(LUE_Esw_Katastash.EditValue Is Nothing, "-1", LUE_Esw_Katastash.EditValue.ToString) & "', 
esw_skopos_diakinhshs  = '" & If(LUE_Esw_Skopos_Diakinhshs.EditValue Is Nothing, "-1", LUE_Esw_Skopos_Diakinhshs.EditValue.ToString) & "', 
esw_oxhma              = '" & If(LUE_Esw_Oxhma.EditValue Is Nothing, "-1", LUE_Esw_Oxhma.EditValue.ToString) & "', 
esw_katasthma          = '" & If(LUE_Esw_Katasthma.EditValue Is Nothing, "-1", LUE_Esw_Katasthma.EditValue.ToString) & "', 
esw_shmeiwseis         = '" & EscapeSTR(String_Limit(MEMO_Esw_Shmeiwseis.Text, 250)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE peg_user = '" & EscapeSTR(MainForm.Username) & "'")

                Case Else
                    ' The VALUES list follows the column list position by position: peg_user, 9
                    ' lian, 14 tim, 6 esw, then the six rem columns. Those last six are filled by
                    ' the text from GET_REM_For_ERP_Insert, so adding or moving a column means
                    ' editing both lists together.
                    Call DATABASE_UPDATE("INSERT INTO [DEM_DB].m1_paraggelies_settings (
                        peg_user,
                        lian_parastatiko, lian_katastash, lian_skopos_diakinhshs, lian_apo, lian_pros, lian_oxhma, lian_katasthma, lian_apothikh, lian_shmeiwseis,
                        tim_pelaths, tim_ypokatasthma, tim_parastatiko, tim_kathestws_fpa, tim_times_me_fpa, tim_tropos_eisprakshs, tim_katastash, tim_skopos_diakinhshs, tim_apo, tim_pros, tim_oxhma, tim_katasthma, tim_apothikh, tim_shmeiwseis,
                        esw_parastatiko, esw_katastash, esw_skopos_diakinhshs, esw_oxhma, esw_katasthma, esw_shmeiwseis,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & If(LUE_Lian_Parastatiko.EditValue Is Nothing, "-1", LUE_Lian_Parastatiko.EditValue.ToString) & "', 
'" & If(LUE_Lian_Katastash.EditValue Is Nothing, "-1", LUE_Lian_Katastash.EditValue.ToString) & "', 
'" & If(LUE_Lian_Skopos_Diakinhshs.EditValue Is Nothing, "-1", LUE_Lian_Skopos_Diakinhshs.EditValue.ToString) & "', 
'" & If(LUE_Lian_Apo.EditValue Is Nothing, "-1", LUE_Lian_Apo.EditValue.ToString) & "', 
'" & If(LUE_Lian_Pros.EditValue Is Nothing, "-1", LUE_Lian_Pros.EditValue.ToString) & "', 
'" & If(LUE_Lian_Oxhma.EditValue Is Nothing, "-1", LUE_Lian_Oxhma.EditValue.ToString) & "', 
'" & If(LUE_Lian_Katasthma.EditValue Is Nothing, "-1", LUE_Lian_Katasthma.EditValue.ToString) & "', 
'" & If(LUE_Lian_Apothikh.EditValue Is Nothing, "-1", LUE_Lian_Apothikh.EditValue.ToString) & "', 
'" & EscapeSTR(String_Limit(MEMO_Lian_Shmeiwseis.Text, 250)) & "', 
'" & If(LUE_Tim_Pelaths.EditValue Is Nothing, "-1", LUE_Tim_Pelaths.EditValue.ToString) & "', 
'" & If(LUE_Tim_Ypokatasthma.EditValue Is Nothing, "-1", LUE_Tim_Ypokatasthma.EditValue.ToString) & "', 
'" & If(LUE_Tim_Parastatiko.EditValue Is Nothing, "-1", LUE_Tim_Parastatiko.EditValue.ToString) & "', 
'" & If(LUE_Tim_Kathestws_FPA.EditValue Is Nothing, "-1", LUE_Tim_Kathestws_FPA.EditValue.ToString) & "', 
'" & If(CHK_Tim_Times_Me_FPA.Checked, "1", "0") & "', 
'" & If(LUE_Tim_Tropos_Eisprakshs.EditValue Is Nothing, "-1", LUE_Tim_Tropos_Eisprakshs.EditValue.ToString) & "', 
'" & If(LUE_Tim_Katastash.EditValue Is Nothing, "-1", LUE_Tim_Katastash.EditValue.ToString) & "', 
'" & If(LUE_Tim_Skopos_Diakinhshs.EditValue Is Nothing, "-1", LUE_Tim_Skopos_Diakinhshs.EditValue.ToString) & "', 
'" & If(LUE_Tim_Apo.EditValue Is Nothing, "-1", LUE_Tim_Apo.EditValue.ToString) & "', 
'" & If(LUE_Tim_Pros.EditValue Is Nothing, "-1", LUE_Tim_Pros.EditValue.ToString) & "', 
'" & If(LUE_Tim_Oxhma.EditValue Is Nothing, "-1", LUE_Tim_Oxhma.EditValue.ToString) & "', 
'" & If(LUE_Tim_Katasthma.EditValue Is Nothing, "-1", LUE_Tim_Katasthma.EditValue.ToString) & "', 
'" & If(LUE_Tim_Apothikh.EditValue Is Nothing, "-1", LUE_Tim_Apothikh.EditValue.ToString) & "', 
'" & EscapeSTR(String_Limit(MEMO_Tim_Shmeiwseis.Text, 250)) & "', 
'" & If(LUE_Esw_Parastatiko.EditValue Is Nothing, "-1", LUE_Esw_Parastatiko.EditValue.ToString) & "', 
'" & If(LUE_Esw_Katastash.EditValue Is Nothing, "-1", LUE_Esw_Katastash.EditValue.ToString) & "', 
'" & If(LUE_Esw_Skopos_Diakinhshs.EditValue Is Nothing, "-1", LUE_Esw_Skopos_Diakinhshs.EditValue.ToString) & "', 
'" & If(LUE_Esw_Oxhma.EditValue Is Nothing, "-1", LUE_Esw_Oxhma.EditValue.ToString) & "', 
'" & If(LUE_Esw_Katasthma.EditValue Is Nothing, "-1", LUE_Esw_Katasthma.EditValue.ToString) & "', 
'" & EscapeSTR(String_Limit(MEMO_Esw_Shmeiwseis.Text, 250)) & "', 
" & GET_REM_For_ERP_Insert() & ")")
            End Select

            ' Reached only if the save call above returns without throwing. Setting DialogResult
            ' closes the modal form with OK. On an exception the catch shows the message and the
            ' form stays open.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, whose handler also calls Dispose, so Dispose runs twice on this
    ''' path.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Disposes the form on every close, including the OK path and the window's own close box.
    ''' After ShowDialog returns, this instance cannot be shown again.
    ''' </summary>
    Private Sub Paraggelies_Proepiloges_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

#End Region

#End Region

End Class
