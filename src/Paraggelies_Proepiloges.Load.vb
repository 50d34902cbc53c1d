' Loads the current user's stored order defaults and shows them on this form. Fr_Load_Defaults
' runs first. Then one query reads the user's row from m1_paraggelies_settings into the shared
' TMP_DataSet under the table name "Proepiloges". Exactly one row switches the form into edit mode
' and copies each column into its lookup editor, checkbox or memo. No row leaves the form as
' Fr_Load_Defaults set it. More than one row, or any exception, shows a message and closes the
' form through BTN_Cancel's click.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Partial Public Class Paraggelies_Proepiloges
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs once when the form loads. Its only output is the state of the form's controls, the
    ''' title text and Do_Edit, which other code of the form can read afterwards.
    ''' </summary>
    Private Sub Paraggelies_Proepiloges_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Everything is inside the Try, so a failed query or a failed CInt conversion on any
        ' column ends in the Catch below rather than leaving a half-filled form open.
        Try
            'Load Defaults
            Fr_Load_Defaults()

            ' Load Data
            Dim TMP_Sql_Statement As String = $"SELECT
                    nr01                    AS `Κωδ.`,
                    lian_parastatiko        AS `Λιαν. Παραστατικό`,
                    lian_katastash          AS `Λιαν. Κατάσταση`,
                    lian_skopos_diakinhshs  AS `Λιαν. Σκοπός Διακίνησης`,
                    lian_apo                AS `Λιαν. Από`,
                    lian_pros               AS `Λιαν. Προς`,
                    lian_oxhma              AS `Λιαν. Όχημα`,
                    lian_katasthma          AS `Λιαν. Κατάστημα`,
                    lian_apothikh           AS `Λιαν. Αποθήκη`,
                    lian_shmeiwseis         AS `Λιαν. Σημειώσεις`,
                    tim_pelaths             AS `Τιμ. Πελάτης`,
                    tim_ypokatasthma        AS `Τιμ. Υποκατάστημα`,
                    tim_parastatiko         AS `Τιμ. Παραστατικό`,
                    tim_kathestws_fpa       AS `Τιμ. Καθεστώς ΦΠΑ`,
                    tim_times_me_fpa        AS `Τιμ. Τιμές με ΦΠΑ`,
                    tim_tropos_eisprakshs   AS `Τιμ. Τρόπος Είσπραξης`,
                    tim_katastash           AS `Τιμ. Κατάσταση`,
                    tim_skopos_diakinhshs   AS `Τιμ. Σκοπός Διακίνησης`,
                    tim_apo                 AS `Τιμ. Από`,
                    tim_pros                AS `Τιμ. Προς`,
                    tim_oxhma               AS `Τιμ. Όχημα`,
                    tim_katasthma           AS `Τιμ. Κατάστημα`,
                    tim_apothikh            AS `Τιμ. Αποθήκη`,
                    tim_shmeiwseis          AS `Τιμ. Σημειώσεις`,
                    esw_parastatiko         AS `Εσω. Παραστατικό`,
                    esw_katastash           AS `Εσω. Κατάσταση`,
                    esw_skopos_diakinhshs   AS `Εσω. Σκοπός Διακίνησης`,
                    esw_oxhma               AS `Εσω. Όχημα`,
                    esw_katasthma           AS `Εσω. Κατάστημα`,
                    esw_shmeiwseis          AS `Εσω. Σημειώσεις`
                FROM [DEM_DB].m1_paraggelies_settings
                WHERE peg_user = '{MySqlHelper.EscapeString(MainForm.Username)}' "

            ' DataTableCollection.Add throws if a table with the same name is already there, so
            ' any "Proepiloges" table left from an earlier load is removed before the fresh one is
            ' added.
            If TMP_DataSet.Tables.Contains("Proepiloges") Then TMP_DataSet.Tables.Remove("Proepiloges")
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Sql_Statement, "Proepiloges"))

            ' Do_Edit is True only for exactly one row. For example, zero rows or two rows both
            ' give False.
            Do_Edit = (TMP_DataSet.Tables("Proepiloges").Rows.Count = 1)

            ' Duplicate settings rows for one user are refused rather than picking one of them.
            ' Do_Edit is already False here, so after the cancel click the next If leaves the
            ' method.
            If TMP_DataSet.Tables("Proepiloges").Rows.Count > 1 Then
                XtraMessageBox.Show(Me, $"Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                BTN_Cancel.PerformClick()
            End If

            ' With no stored row the method stops here, so every control keeps what
            ' Fr_Load_Defaults gave it.
            If Not Do_Edit Then
                Exit Sub
            Else
                ' The title names the user whose settings are being edited, taken from
                ' MainForm.Fullname rather than from the query.
                Text = $"Επεξεργασία Ρυθμίσεων Χρήστη [{MainForm.Fullname}]"
                ' The key of the row being edited is kept in TXT_Kwdikos.
                TXT_Kwdikos.Text = TMP_DataSet.Tables("Proepiloges").Rows(0)("Κωδ.").ToString
                ' A stored "-1" means no choice was saved, and the editor then keeps its default
                ' value. Any other value goes through CInt and back to a string, so a stored 7
                ' becomes EditValue "7". A NULL column gives "" rather than "-1", so it reaches
                ' CInt, throws, and ends in the Catch.
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Παραστατικό").ToString <> "-1" Then LUE_Lian_Parastatiko.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Παραστατικό")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Κατάσταση").ToString <> "-1" Then LUE_Lian_Katastash.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Κατάσταση")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Σκοπός Διακίνησης").ToString <> "-1" Then LUE_Lian_Skopos_Diakinhshs.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Σκοπός Διακίνησης")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Από").ToString <> "-1" Then LUE_Lian_Apo.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Από")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Προς").ToString <> "-1" Then LUE_Lian_Pros.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Προς")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Όχημα").ToString <> "-1" Then LUE_Lian_Oxhma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Όχημα")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Κατάστημα").ToString <> "-1" Then LUE_Lian_Katasthma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Κατάστημα")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Αποθήκη").ToString <> "-1" Then LUE_Lian_Apothikh.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Αποθήκη")).ToString
                ' Memo text is copied as it is. A NULL column becomes an empty string through
                ' ToString.
                MEMO_Lian_Shmeiwseis.Text = TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Σημειώσεις").ToString

                ' The Τιμ. columns follow the same "-1" rule and the same CInt-to-string
                ' conversion as the Λιαν. group above.
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Πελάτης").ToString <> "-1" Then LUE_Tim_Pelaths.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Πελάτης")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Υποκατάστημα").ToString <> "-1" Then LUE_Tim_Ypokatasthma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Υποκατάστημα")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Παραστατικό").ToString <> "-1" Then LUE_Tim_Parastatiko.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Παραστατικό")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Καθεστώς ΦΠΑ").ToString <> "-1" Then LUE_Tim_Kathestws_FPA.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Καθεστώς ΦΠΑ")).ToString
                ' The checkbox is ticked only when the stored text is exactly "1". Values such as
                ' "0", NULL or "2" all leave it unticked, and no "-1" check applies here.
                CHK_Tim_Times_Me_FPA.Checked = (TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Τιμές με ΦΠΑ").ToString = "1")
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Καθεστώς ΦΠΑ").ToString <> "-1" Then LUE_Tim_Kathestws_FPA.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Καθεστώς ΦΠΑ")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Τρόπος Είσπραξης").ToString <> "-1" Then LUE_Tim_Tropos_Eisprakshs.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Τρόπος Είσπραξης")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Κατάσταση").ToString <> "-1" Then LUE_Tim_Katastash.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Κατάσταση")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Σκοπός Διακίνησης").ToString <> "-1" Then LUE_Tim_Skopos_Diakinhshs.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Σκοπός Διακίνησης")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Από").ToString <> "-1" Then LUE_Tim_Apo.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Από")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Προς").ToString <> "-1" Then LUE_Tim_Pros.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Προς")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Όχημα").ToString <> "-1" Then LUE_Tim_Oxhma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Όχημα")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Κατάστημα").ToString <> "-1" Then LUE_Tim_Katasthma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Κατάστημα")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Αποθήκη").ToString <> "-1" Then LUE_Tim_Apothikh.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Αποθήκη")).ToString
                MEMO_Tim_Shmeiwseis.Text = TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμ. Σημειώσεις").ToString

                ' The Εσω. group has six columns and no From, To or warehouse fields. Its lookups
                ' use the same "-1" rule as above.
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Παραστατικό").ToString <> "-1" Then LUE_Esw_Parastatiko.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Παραστατικό")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Κατάσταση").ToString <> "-1" Then LUE_Esw_Katastash.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Κατάσταση")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Σκοπός Διακίνησης").ToString <> "-1" Then LUE_Esw_Skopos_Diakinhshs.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Σκοπός Διακίνησης")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Όχημα").ToString <> "-1" Then LUE_Esw_Oxhma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Όχημα")).ToString
                If TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Κατάστημα").ToString <> "-1" Then LUE_Esw_Katasthma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Κατάστημα")).ToString
                ' As with the other memos, NULL notes show as an empty memo.
                MEMO_Esw_Shmeiwseis.Text = TMP_DataSet.Tables("Proepiloges").Rows(0)("Εσω. Σημειώσεις").ToString

            End If

        Catch ex As Exception
            ' The message shows ex.Message. When an inner exception exists, it also adds that
            ' exception's full ToString, including its stack trace; otherwise it adds nothing.
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (Paraggelies_Proepiloges_Load).{vbCrLf}Σφάλμα: {ex.Message} {If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Closing goes through BTN_Cancel's click, the same path used for duplicate rows, so
            ' an error never leaves the form open with partial data.
            BTN_Cancel.PerformClick()
        End Try
    End Sub

End Class
