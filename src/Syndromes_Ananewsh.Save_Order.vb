Imports DevExpress.XtraEditors

Partial Public Class Syndromes_Ananewsh
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saving runs in a fixed order: the edit-permission check, confirmation of zero totals, the
    ''' optional order step, writing the renewal row, and finally Calc_Them. Any exception jumps to
    ''' the Catch, so the later steps are skipped and DialogResult is not set.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        ' er is always True here and serves only as the Case label that selects the update branch
        ' below.
        Dim er As Boolean = True

        Try

            ' Only the newest renewal of the subscription, the one with the highest nr01, may be
            ' changed. For example, with renewals 10, 14 and 17, editing 14 is refused and editing
            ' 17 goes ahead.
            If Do_Edit = True Then
                Dim Max_ID As Long = RETURN_SINGLE_VALUE_LONG("SELECT MAX(nr01) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & ID_Syndromhs.ToString & "'")
                If Do_Edit_ID < Max_ID Then
                    XtraMessageBox.Show(
                    "Δεν επιτρέπεται τροποποίηση, παρά μόνο στην τελευταία ανανέωση της συνδρομής.",
                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' The zero purchase check is skipped when CHK_Katakermatismos is checked, because in
            ' that case the purchase price and total are stored as 0 anyway.
            If CHK_Katakermatismos.Checked = False And CDbl(SPIN_Synolo_Agoras.EditValue) = 0 Then
                If XtraMessageBox.Show("Η τιμή αγοράς είναι μηδενική. Θέλετε να αποθηκεύσετε μηδενική τιμή αγοράς ?",
                                   "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            End If

            If CDbl(SPIN_Synolo_Pwlhshs.EditValue) = 0 Then
                If XtraMessageBox.Show("Η τιμή πώλησης είναι μηδενική. Θέλετε να αποθηκεύσετε μηδενική τιμή πώλησης ?",
                                   "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            End If

            ' The order step runs before the renewal row is written. Fr_Add_New_Paraggelia
            ' rethrows its errors, so the renewal is not saved when it fails. Fr_Do_Merge catches
            ' its own errors and returns quietly on cancel, so saving continues in both cases.
            ' Values other than "1" and "2" create no order.
            If RDG_Paraggelia.EditValue.ToString = "1" Then Fr_Add_New_Paraggelia()
            If RDG_Paraggelia.EditValue.ToString = "2" Then Fr_Do_Merge()

            Select Case Do_Edit
                Case False
                    ' Dates go in as yyyy-MM-dd and numbers use US_Culture, so the decimal
                    ' separator is always a dot. The trailing SELECT LAST_INSERT_ID() lets
                    ' DATABASE_UPDATE_RETURN_LAST_ID return the key of the new row.
                    Dim query As String = "INSERT INTO [DEM_DB].m0_syndromes_ananewseis (
                            nr01_Syndromhs, Hm_Ananewshs, Typos_Ananewshs, Periodos_Num, Periodos_Type, Hm_Lhkshs, Posothta,
                            Timh_Agoras, Synolo_Agoras, Timh_Pwlhshs, Synolo_Pwlhshs, Sxolia,
                            remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & ID_Syndromhs & "', 
'" & DT_Enarkshs.DateTime.ToString("yyyy-MM-dd") & "', 
'" & EscapeSTR(Combo_Typos_Ananewshs.Text) & "', 
'" & CInt(SPIN_Xronos_Periodou.EditValue).ToString("F0", US_Culture.NumberFormat) & "', 
'" & EscapeSTR(COMBO_Typos_Periodou.Text) & "', 
'" & DT_Lhkshs.DateTime.ToString("yyyy-MM-dd") & "', 
'" & CInt(SPIN_Posothta.EditValue).ToString("F0", US_Culture.NumberFormat) & "', 
'" & If(CHK_Katakermatismos.Checked = True, "0",
                            CDbl(SPIN_Timh_Agoras.EditValue).ToString("F3", US_Culture.NumberFormat)) & "', 
'" & If(CHK_Katakermatismos.Checked = True, "0",
                            CDbl(SPIN_Synolo_Agoras.EditValue).ToString("F2", US_Culture.NumberFormat)) & "', 
'" & CDbl(SPIN_Timh_Pwlhshs.EditValue).ToString("F3", US_Culture.NumberFormat) & "', 
'" & CDbl(SPIN_Synolo_Pwlhshs.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & EscapeSTR(String_Limit(Memo_Sxolia_Ananewshs.Text, 1000)) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(query)
                Case er
                    ' The update leaves nr01_Syndromhs unchanged and targets the row by
                    ' Do_Edit_ID. It applies the same zeroing of purchase values as the insert.
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes_ananewseis SET 
Hm_Ananewshs      = '" & DT_Enarkshs.DateTime.ToString("yyyy-MM-dd") & "', 
Typos_Ananewshs   = '" & EscapeSTR(Combo_Typos_Ananewshs.Text) & "', 
Periodos_Num      = '" & CInt(SPIN_Xronos_Periodou.EditValue).ToString("F0", US_Culture.NumberFormat) & "', 
Periodos_Type     = '" & EscapeSTR(COMBO_Typos_Periodou.Text) & "', 
Hm_Lhkshs         = '" & DT_Lhkshs.DateTime.ToString("yyyy-MM-dd") & "', 
Posothta          = '" & CInt(SPIN_Posothta.EditValue).ToString("F0", US_Culture.NumberFormat) & "', 
Timh_Agoras       = '" & If(CHK_Katakermatismos.Checked = True, "0",
                            CDbl(SPIN_Timh_Agoras.EditValue).ToString("F3", US_Culture.NumberFormat)) & "', 
Synolo_Agoras     = '" & If(CHK_Katakermatismos.Checked = True, "0",
                            CDbl(SPIN_Synolo_Agoras.EditValue).ToString("F2", US_Culture.NumberFormat)) & "', 
Timh_Pwlhshs      = '" & CDbl(SPIN_Timh_Pwlhshs.EditValue).ToString("F3", US_Culture.NumberFormat) & "', 
Synolo_Pwlhshs    = '" & CDbl(SPIN_Synolo_Pwlhshs.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
Sxolia            = '" & EscapeSTR(String_Limit(Memo_Sxolia_Ananewshs.Text, 1000)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
            End Select

            ' Calc_Them receives the item code and the four-digit year of the start date, and runs
            ' only after the renewal row has been written.
            If CHK_Katakermatismos.Checked = True Then
                Calc_Them(TXT_Eidos_ID.Text, DT_Enarkshs.DateTime.ToString("yyyy"))
            End If
            ' Setting DialogResult closes a form shown with ShowDialog. On error it stays unset,
            ' so the form remains open for another attempt.
            DialogResult = DialogResult.OK

        Catch em As Exception

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf &
                      "Σφάλμα: " & em.Message & " " & If(em.InnerException IsNot Nothing, em.InnerException.ToString, ""),
                      "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub


    Private Sub Fr_Add_New_Paraggelia()

        Try

            ' A credit renewal uses the credit document type. The same rule in
            ' Pick_Existed_Order_Layout decides which orders can be merged into.
            Dim Paraggelia As String = TMP_DataSet.Tables("proepiloges").Rows(0)("Παραστατικό").ToString
            If Combo_Typos_Ananewshs.Text = "Πίστωση" Then
                Paraggelia = TMP_DataSet.Tables("proepiloges").Rows(0)("Παραστατικό Πίστωσης").ToString
            End If

            Dim NR01 As Long = Find_New_NR01("a57")

            ' The header stores the absolute sale total as net (p0100), VAT as net × VAT% / 100
            ' rounded to 2 places (p0105), and their sum as the total (p0109). For example, 50.00
            ' at 24% gives 12.00 VAT and 62.00 total. Discount and charges are written as zero, as
            ' the merge picker requires. The 18 VAT values fill p201, p301 … p209, p309 in the
            ' column order.
            DATABASE_UPDATE("INSERT INTO [PEG_DB].a57 (nr01, p01, p02, p03, p04, p05, p09, p07, p015, p010, p011, p012, p013, p014, p702, p017, p016, p0100, p0101, p0102, p0105, p0108, p0109, p703, p0121, p201, p301, p202, p302, p203, p303, p204, p304, p205, p305, p206, p306, p207, p307, p208, p308, p209, p309, p401, p402, p403, p404, p405, p406, p407, p408, p409, p30, p501, p502, p590, p591, p0110, pn02, p415, p416, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & NR01 & "', 
'" & Date.Today.ToString("yyyy-MM-dd") & "', 
'" & Date.Now.ToString("HH:mm") & "', 
'" & TXT_Pelaths_ID.Text & "', 
'" & If(TXT_Pelaths_Ypok_ID.Text = "-1", "0", TXT_Pelaths_Ypok_ID.Text) & "', 
'" & Paraggelia & "', 
'" & TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Καθεστώς Φ.Π.Α").ToString & "', 
 " & TMP_DataSet.Tables("proepiloges").Rows(0)("Τιμές με Φ.Π.Α").ToString & ", 
'" & TMP_DataSet.Tables("proepiloges").Rows(0)("Τρόπος Είσπραξης").ToString & "', 
'', 
'" & EscapeSTR(String_Limit("", 40)) & "', 
'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("proepiloges").Rows(0)("Σκοπός Διακίνησης").ToString, 40)) & "', 
'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("proepiloges").Rows(0)("Από").ToString, 40)) & "', 
'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("proepiloges").Rows(0)("Προς").ToString, 40)) & "', 
'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("proepiloges").Rows(0)("Όχημα").ToString, 10)) & "', 
'0', 
'" & MainForm.Username & "', 
'" & Math.Abs(SPIN_Synolo_Pwlhshs.Value).ToString("F2", US_Culture.NumberFormat) & "', 
'0', 
'0', 
'" & Math.Round(Math.Abs(SPIN_Synolo_Pwlhshs.Value) * CDec(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Φ.Π.Α (%)")) / 100, 2).ToString("F2", US_Culture.NumberFormat) & "', 
'0', 
'" & Math.Round(Math.Abs(SPIN_Synolo_Pwlhshs.Value) + (Math.Abs(SPIN_Synolo_Pwlhshs.Value) * CDec(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Φ.Π.Α (%)")) / 100), 2).ToString("F2", US_Culture.NumberFormat) & "', 
'" & TMP_DataSet.Tables("proepiloges").Rows(0)("Αποθήκη").ToString & "', 
'" & TMP_DataSet.Tables("proepiloges").Rows(0)("Κατάστημα").ToString & "', 
" & Fr_Construct_FPA_Values(True) & "
'', '', '', '', '', '', '', '', '', 
'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("proepiloges").Rows(0)("Σημειώσεις").ToString, 40)) & "', 
'0', 
'0', 
'" & TMP_DataSet.Tables("proepiloges").Rows(0)("Κατάσταση").ToString & "', 
'0', 
'0', 
'1', 
'0', 
'99999', 
" & GET_REM_For_ERP_Insert() & ")")

            ' A header whose line cannot be written is removed again, so no order stays without lines.
            Try
                Fr_Add_To_A58(NR01)
            Catch
                DATABASE_UPDATE("DELETE FROM [PEG_DB].a57 WHERE nr01 = '" & NR01 & "'")
                Throw
            End Try

        Catch em As Exception

            ' Closing the wait form first keeps it from staying open while the error is shown.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_To_A58_And_I32)." & vbCrLf &
                     "Σφάλμα: " & em.Message & " " & If(em.InnerException IsNot Nothing, em.InnerException.ToString, ""),
                     "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Rethrowing lets BTN_OK_Click stop before the renewal row is written.
            Throw

        End Try

    End Sub

    Private Sub Fr_Add_To_A58(ByVal A57_Nr01 As Long)

        Try

            ' Sira is fixed at 1 because a new order has this single line. When merging,
            ' Fr_Do_Merge renumbers vd100 afterwards.
            Dim NR01 As Long = Find_New_NR01("a58")
            Dim Sira As Integer = 1

            ' The description joins the renewal type with the start and end dates as displayed,
            ' then adds the item's reason after " // " when it is not empty. It is cut to 100
            ' characters on insert.
            Dim Aitiologia As String = Combo_Typos_Ananewshs.Text & " Υπηρεσίας " & DT_Enarkshs.Text & " - " & DT_Lhkshs.Text
            Aitiologia &= If(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Είδος Αιτιολογία").ToString = "",
                                  "", " // " & TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Είδος Αιτιολογία").ToString)

            ' The unit price is the higher of the form's sale price and the subscription's own
            ' sale price. For example, 8.50 against 10.00 gives 10.00. The line amount v107 comes
            ' from the sale total, not from quantity × this price.
            Dim Epilegmenh_Timh_Pwlhshs As Decimal = If(SPIN_Timh_Pwlhshs.Value > Spin_Stoixeia_Tim_Pwlhshs.Value, SPIN_Timh_Pwlhshs.Value, Spin_Stoixeia_Tim_Pwlhshs.Value)
            ' Quantity, price and amount are written as absolute values. Both v105a and v105b
            ' receive the VAT amount, |total| × VAT% / 100 formatted to 2 places; for example,
            ' 50.00 at 24% gives 12.00. The merge query later reads v107 and v105a as the line's
            ' net and VAT.
            DATABASE_UPDATE("INSERT INTO [PEG_DB].a58 (v108, timh2, timh3, timh4, timh1, nr01, p00, v101, v102, v160, v103, v104, v105, v106, v107, vd100, v106a, v1042, v309, v308, vapc1, vapcl1, p703, v105a, v105b, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Κωδ. Φ.Π.Α").ToString & "', 
'" & CDbl(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Είδος Τιμή Λιανικής")).ToString("F3", US_Culture.NumberFormat) & "', 
'" & CDbl(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Είδος Τιμή Χονδρικής")).ToString("F3", US_Culture.NumberFormat) & "', 
'" & CDbl(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Είδος Τιμή Υπερχονδρικής")).ToString("F3", US_Culture.NumberFormat) & "', 
'" & CDbl(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Είδος Τιμή Κόστους")).ToString("F3", US_Culture.NumberFormat) & "', 
'" & NR01 & "', 
'" & A57_Nr01 & "', 
'" & TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Είδος Κωδικός").ToString & "', 
'" & EscapeSTR(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Είδος Περιγραφή").ToString) & "', 
'" & EscapeSTR(String_Limit(Aitiologia, 100)) & "', 
'" & Math.Abs(SPIN_Posothta.Value).ToString("F2", US_Culture.NumberFormat) & "', 
'" & Math.Abs(Epilegmenh_Timh_Pwlhshs).ToString("F5", US_Culture.NumberFormat) & "', 
'" & CDbl(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Φ.Π.Α (%)")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & Pososto_Ekptwshs.ToString("F3", US_Culture.NumberFormat) & "', 
'" & Math.Abs(SPIN_Synolo_Pwlhshs.Value).ToString("F2", US_Culture.NumberFormat) & "', 
'" & Sira.ToString & "', 
'0', 
'" & Epipleon_Aksia.ToString("F3", US_Culture.NumberFormat) & "', 
'0', 
'" & TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Είδος Κωδ. Συσκευασίας").ToString & "', 
'" & TMP_DataSet.Tables("Proepiloges").Rows(0)("Αποθήκη").ToString & "', 
'1', 
'" & TMP_DataSet.Tables("Proepiloges").Rows(0)("Αποθήκη").ToString & "', 
'" & (Math.Abs(SPIN_Synolo_Pwlhshs.Value) * CDec(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Φ.Π.Α (%)")) / 100).ToString("F2", US_Culture.NumberFormat) & "', 
'" & (Math.Abs(SPIN_Synolo_Pwlhshs.Value) * CDec(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Φ.Π.Α (%)")) / 100).ToString("F2", US_Culture.NumberFormat) & "', 
" & GET_REM_For_ERP_Insert() & ")")

        Catch em As Exception

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_To_A58_And_I32)." & vbCrLf &
                     "Σφάλμα: " & em.Message & " " & If(em.InnerException IsNot Nothing, em.InnerException.ToString, ""),
                     "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Rethrowing lets Fr_Add_New_Paraggelia delete the header it just created and lets
            ' Fr_Do_Merge report the failure.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Sums net and VAT per VAT code 1–9 over the order lines, then returns them as 18 quoted
    ''' values for an INSERT (For_Add True) or as p20x/p30x assignments for an UPDATE. Both forms
    ''' end with a comma, since the callers append more SQL directly after.
    ''' </summary>
    Private Function Fr_Construct_FPA_Values(ByVal For_Add As Boolean) As String

        ' The first index is the VAT code, 0 to 9, and the second selects net (0) or VAT (1). Code
        ' 0 is summed but never output, and a code above 9 throws.
        Dim fpa_calc_arr(9, 1) As Double
        Dim sSql As String = ""

        ' A58_Merge exists only during Fr_Do_Merge, which removes it at the end. In that case
        ' every line of the target order is summed; otherwise one line is built from this renewal.
        If TMP_DataSet.Tables.Contains("A58_Merge") Then

            For Each dr As DataRow In TMP_DataSet.Tables("A58_Merge").Rows

                TMP_DataSet.Tables("Eidh_Paraggelias").Rows.Add(CDbl(dr("Κωδ. Φ.Π.Α")), CDbl(dr("Καθαρό")), CDbl(dr("Φ.Π.Α (€)")))

            Next

        Else

            ' The single line carries the subscription's VAT code, the absolute sale total as net,
            ' and its unrounded VAT. Rounding to 2 places happens only when the sums are
            ' formatted.
            TMP_DataSet.Tables("Eidh_Paraggelias").Rows.Clear()
            TMP_DataSet.Tables("Eidh_Paraggelias").Rows.Add(
             CDbl(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Κωδ. Φ.Π.Α")), Math.Abs(SPIN_Synolo_Pwlhshs.Value), CDbl(Math.Abs(SPIN_Synolo_Pwlhshs.Value)) * CDbl(TMP_DataSet.Tables("Stoixeia_Syndromhs").Rows(0)("Φ.Π.Α (%)")) / 100)

        End If

        ' Lines sharing a code are added together. For example, code 2 lines of 100/24 and 50/12
        ' give arr(2,0) = 150 and arr(2,1) = 36.
        For i = 0 To TMP_DataSet.Tables("Eidh_Paraggelias").Rows.Count - 1
            fpa_calc_arr(CInt(TMP_DataSet.Tables("Eidh_Paraggelias").Rows(i)("Κωδ. Φ.Π.Α")), 0) += CDbl(TMP_DataSet.Tables("Eidh_Paraggelias").Rows(i)("Καθαρό"))
            fpa_calc_arr(CInt(TMP_DataSet.Tables("Eidh_Paraggelias").Rows(i)("Κωδ. Φ.Π.Α")), 1) += CDbl(TMP_DataSet.Tables("Eidh_Paraggelias").Rows(i)("Φ.Π.Α (€)"))
        Next


        Select Case For_Add
            Case True

                ' Net then VAT for each code, matching the p201, p301, p202, p302 … order of the
                ' INSERT column list.
                For j = 1 To 9
                    sSql &= "'" & fpa_calc_arr(j, 0).ToString("F2", US_Culture.NumberFormat) & "', '" & fpa_calc_arr(j, 1).ToString("F2", US_Culture.NumberFormat) & "', "
                Next

                Return sSql

            Case Else

                Dim FPA_Fields_1_List As New List(Of String) From {
                    "p201", "p202", "p203", "p204", "p205", "p206", "p207", "p208", "p209"}
                Dim FPA_Fields_2_List As New List(Of String) From {
                    "p301", "p302", "p303", "p304", "p305", "p306", "p307", "p308", "p309"}

                ' The field lists are zero-based, hence j - 1. The tab and line break only lay out
                ' the SQL text.
                For j = 1 To 9
                    sSql &= FPA_Fields_1_List(j - 1) & " = '" & fpa_calc_arr(j, 0).ToString("F2", US_Culture.NumberFormat) & "', " & Chr(9) &
                        FPA_Fields_2_List(j - 1) & " = '" & fpa_calc_arr(j, 1).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine
                Next

                Return sSql

        End Select

    End Function

End Class
