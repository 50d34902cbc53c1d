' Handles the rebate, CSV export and order-posting actions of the invoicing form, working only on
' grid rows whose "Επιλογή" cell is "T". The rebate refresh turns the rebate amount into a
' percentage and writes the after-rebate net, VAT and total into the second set of bar fields. The
' order handler reads those fields and that percentage as they stand and does not recompute them,
' so the refresh has to run after any change for the stored order to match. The export writes two
' semicolon-separated lines per selected row, and posting inserts an a57 header, one a58 line per
' selected row and an i32 record for lines with a serial movement code. Closing the form saves
' every grid view layout, keyed by the current state selection.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Derives the rebate percentage from the typed rebate amount against the first net total, then
    ''' writes the reduced net, VAT and their sum into the BAR_TXT_2 fields.
    ''' BTN_Add_Paraggelia_ItemClick later stores these fields and Spin_Rebate_Pososto directly.
    ''' </summary>
    Private Sub BTN_Rebate_Refresh_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rebate_Refresh.ItemClick
        Try
            ' A negative rebate, or one that reaches or exceeds the net total, zeroes the
            ' percentage and all second totals. A zero or negative net total also lands here,
            ' because any non-negative amount is >= it, so the division below only ever sees a net
            ' greater than the rebate amount and greater than zero.
            If CDbl(Spin_Rebate_Poso.EditValue) < 0 OrElse CDbl(Spin_Rebate_Poso.EditValue) >= CDbl(BAR_TXT_1_Kathara.EditValue) Then

                Spin_Rebate_Pososto.EditValue = 0

                BAR_TXT_2_Kathara.EditValue = 0
                BAR_TXT_2_FPA.EditValue = 0
                BAR_TXT_2_Synolo.EditValue = 0

                Exit Sub

            End If

            ' A zero rebate clears the percentage and copies the totals unchanged.
            If CDbl(Spin_Rebate_Poso.EditValue) = 0 Then

                Spin_Rebate_Pososto.EditValue = 0
                BAR_TXT_2_Kathara.EditValue = BAR_TXT_1_Kathara.EditValue
                BAR_TXT_2_FPA.EditValue = BAR_TXT_1_FPA.EditValue
                BAR_TXT_2_Synolo.EditValue = BAR_TXT_1_Synolo.EditValue

                Exit Sub

            End If

            ' Fraction of the net, kept to 7 decimals and shown as a percentage. Example: net 1000
            ' and rebate 50 give 0.05, so the spin shows 5.
            Dim Pososto_Rebate As Double = Math.Round(CDbl(Spin_Rebate_Poso.EditValue) / CDbl(BAR_TXT_1_Kathara.EditValue), 7)

            Spin_Rebate_Pososto.EditValue = Pososto_Rebate * 100

            ' Net and VAT are each reduced by the same fraction and rounded to cents on their own,
            ' and the total is the sum of the two rounded parts. With net 1000, VAT 240 and
            ' fraction 0.05, this gives 950 + 228 = 1178.
            Dim Rebate_Kathara As Double = Math.Round(CDbl(BAR_TXT_1_Kathara.EditValue) - CDbl(BAR_TXT_1_Kathara.EditValue) * Pososto_Rebate, 2)
            Dim Rebate_FPA As Double = Math.Round(CDbl(BAR_TXT_1_FPA.EditValue) - CDbl(BAR_TXT_1_FPA.EditValue) * Pososto_Rebate, 2)

            BAR_TXT_2_Kathara.EditValue = Rebate_Kathara
            BAR_TXT_2_FPA.EditValue = Rebate_FPA
            BAR_TXT_2_Synolo.EditValue = Rebate_Kathara + Rebate_FPA

        Catch ex As Exception
            ' The message names the handler and appends the inner exception text when there is
            ' one. Nothing is rethrown, so the fields keep whatever values were written before the
            ' failure.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rebate_Refresh_ItemClick)." + Chr(13) + Chr(10) + "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the text in memory first, then asks for a file name only after all rows are
    ''' formatted. Cancelling the confirmation or the save dialog writes nothing.
    ''' </summary>
    Private Sub BTN_Export_CSV_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_CSV.ItemClick
        Try
            If XtraMessageBox.Show("Να γίνει εξαγωγή σε γραμμικό αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then

                Exit Sub

            End If

            Dim Total_File_Cols As Integer = 0

            ' Each selected row produces two file lines, so 2 * DataRowCount rows are always
            ' enough. Total_File_Cols counts file lines, not columns.
            Dim Temp_Export_Data(2 * GV_List.DataRowCount, 100) As String

            For i As Integer = 0 To GV_List.DataRowCount - 1 Step 1

                ' The selection cell is compared as text, so only the exact value "T" counts as
                ' selected.
                If GV_List.GetRowCellValue(i, "Επιλογή").ToString = "T" Then


                    ' Type "1" line: separators are stored as their own cells, so even indexes
                    ' hold values and odd indexes hold ";". A row reads as
                    ' "1;code;description;1;net;0;0;0;0;0;0;SN: serial
                    ' eopyy-serial;0;0;0;0;;movement-code;", ending with a trailing semicolon.
                    Temp_Export_Data(Total_File_Cols, 0) = "1"
                    Temp_Export_Data(Total_File_Cols, 1) = ";"
                    Temp_Export_Data(Total_File_Cols, 2) = GV_List.GetRowCellValue(i, "Κωδικός Είδους").ToString
                    Temp_Export_Data(Total_File_Cols, 3) = ";"
                    Temp_Export_Data(Total_File_Cols, 4) = GV_List.GetRowCellValue(i, "Περιγραφή Είδους").ToString
                    Temp_Export_Data(Total_File_Cols, 5) = ";"
                    Temp_Export_Data(Total_File_Cols, 6) = "1"
                    Temp_Export_Data(Total_File_Cols, 7) = ";"
                    Temp_Export_Data(Total_File_Cols, 8) = GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Καθαρά)").ToString
                    Temp_Export_Data(Total_File_Cols, 9) = ";"
                    Temp_Export_Data(Total_File_Cols, 10) = "0"

                    Temp_Export_Data(Total_File_Cols, 11) = ";"
                    Temp_Export_Data(Total_File_Cols, 12) = "0"

                    Temp_Export_Data(Total_File_Cols, 13) = ";"
                    Temp_Export_Data(Total_File_Cols, 14) = "0"

                    Temp_Export_Data(Total_File_Cols, 15) = ";"
                    Temp_Export_Data(Total_File_Cols, 16) = "0"

                    Temp_Export_Data(Total_File_Cols, 17) = ";"
                    Temp_Export_Data(Total_File_Cols, 18) = "0"

                    Temp_Export_Data(Total_File_Cols, 19) = ";"
                    Temp_Export_Data(Total_File_Cols, 20) = "0"

                    Temp_Export_Data(Total_File_Cols, 21) = ";"
                    ' Serial and EOPYY serial are joined with one space behind a "SN: " prefix,
                    ' even when either one is empty.
                    Temp_Export_Data(Total_File_Cols, 22) = "SN: " + GV_List.GetRowCellValue(i, "Serial Number").ToString + " " + GV_List.GetRowCellValue(i, "ΕΟΠΥΥ Serial Number").ToString

                    Temp_Export_Data(Total_File_Cols, 23) = ";"
                    Temp_Export_Data(Total_File_Cols, 24) = "0"

                    Temp_Export_Data(Total_File_Cols, 25) = ";"
                    Temp_Export_Data(Total_File_Cols, 26) = "0"

                    Temp_Export_Data(Total_File_Cols, 27) = ";"
                    Temp_Export_Data(Total_File_Cols, 28) = "0"

                    Temp_Export_Data(Total_File_Cols, 29) = ";"
                    Temp_Export_Data(Total_File_Cols, 30) = "0"

                    Temp_Export_Data(Total_File_Cols, 31) = ";"
                    Temp_Export_Data(Total_File_Cols, 32) = ""

                    Temp_Export_Data(Total_File_Cols, 33) = ";"
                    Temp_Export_Data(Total_File_Cols, 34) = GV_List.GetRowCellValue(i, "ΜΚ Κίνησης Είδους").ToString
                    Temp_Export_Data(Total_File_Cols, 35) = ";"

                    Total_File_Cols += 1

                    ' Type "2" line right after its item line, carrying the two serial values,
                    ' e.g. "2;serial;eopyy-serial;".
                    Temp_Export_Data(Total_File_Cols, 0) = "2"
                    Temp_Export_Data(Total_File_Cols, 1) = ";"
                    Temp_Export_Data(Total_File_Cols, 2) = GV_List.GetRowCellValue(i, "Serial Number").ToString
                    Temp_Export_Data(Total_File_Cols, 3) = ";"
                    Temp_Export_Data(Total_File_Cols, 4) = GV_List.GetRowCellValue(i, "ΕΟΠΥΥ Serial Number").ToString
                    Temp_Export_Data(Total_File_Cols, 5) = ";"

                    Total_File_Cols += 1

                End If

            Next

            ' The TextBox only serves as a string buffer, and because it starts with a newline the
            ' file always begins with an empty line. With no selected rows, that newline is the
            ' whole file.
            Dim Complete_File_Text As New TextBox With {
                .Text = Environment.NewLine
            }

            For i As Integer = 0 To Total_File_Cols - 1 Step 1

                For j As Integer = 0 To 35 Step 1

                    ' Only cells 0 to 35 are joined. Unset cells are Nothing and are skipped, so a
                    ' type "2" line stops after its sixth cell.
                    If Not IsNothing(Temp_Export_Data(i, j)) Then Complete_File_Text.Text += Temp_Export_Data(i, j)

                Next

                Complete_File_Text.Text += Environment.NewLine

            Next

            Dim CSV_File As New SaveFileDialog With {
                .Filter = "CSV|*.csv",
                .Title = "Αποθήκευση Αρχείου"}

            If (CSV_File.ShowDialog() = DialogResult.OK) Then

                ' Overwrites any existing file (append is False) and encodes the text with code
                ' page 1253.
                My.Computer.FileSystem.WriteAllText(CSV_File.FileName, Complete_File_Text.Text, False, System.Text.Encoding.GetEncoding(1253))

                MsgBox("Η μετατροπή και αποθήκευση του αρχείου, ολοκληρώθηκαν επιτυχώς.")

                XtraMessageBox.Show("Η μετατροπή και αποθήκευση του αρχείου, ολοκληρώθηκαν επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Export_CSV_ItemClick)." + Chr(13) + Chr(10) + "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the order in steps: header first, then each selected row as a line, with its serial
    ''' record directly after it. Each insert is a separate DATABASE_UPDATE call, and the steps run
    ''' in grid order.
    ''' </summary>
    Private Sub BTN_Add_Paraggelia_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Paraggelia.ItemClick
        Try
            If XtraMessageBox.Show("Να γίνει καταχώρηση νέα παραγγελίας ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then

                Exit Sub

            End If

            ' The header number is fetched before the insert because every a58 line stores it in
            ' p00 to link back to this header.
            Dim New_NR01_a57 As Long = Find_New_NR01("a57")

            ' Header values come from row 0 of the "Proepiloges" table, so that table must have a
            ' row. Branch code "-1" is stored as "0", the price-includes-VAT flag goes in
            ' unquoted, and text fields are cut to 40 characters where String_Limit is used.
            ' Fr_Construct_FPA_Values supplies the 18 values for p201 to p309, and the nine empty
            ' strings after it fill p401 to p409.
            DATABASE_UPDATE("INSERT INTO [PEG_DB].a57 (nr01, p01, p02, p03, p04, p05, p09, p07, p015, p010, p011, p012, p013, p014, p702, p017, p016, p0100, p0101, p0102, p0105, p0108, p0109, p703, p0121, p201, p301, p202, p302, p203, p303, p204, p304, p205, p305, p206, p306, p207, p307, p208, p308, p209, p309, p401, p402, p403, p404, p405, p406, p407, p408, p409, p30, p501, p502, p590, p591, p0110, pn02, p415, p416, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (" &
                            "'" & CStr(New_NR01_a57) & "', " &
                            vbCrLf & "'" & Date.Today.ToString("yyyy-MM-dd") & "', " &
                            vbCrLf & "'" & Date.Now.ToString("HH:mm") & "', " &
                            vbCrLf & "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Πελάτη").ToString) & "', " &
                            vbCrLf & "'" & EscapeSTR(If(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Υποκαταστήματος").ToString = "-1", "0", TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Υποκαταστήματος").ToString)) & "', " &
                            vbCrLf & "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Παραστατικού").ToString) & "', " &
                            vbCrLf & "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Καθεστώτος Φ.Π.Α").ToString) & "', " &
                            vbCrLf & " " & CBool(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Τιμές με Φ.Π.Α")) & ", " &
                            vbCrLf & "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Τρόπου Είσπραξης").ToString) & "', " &
                            vbCrLf & "'" & "', " &
                            vbCrLf & "'" & "', " &
                            vbCrLf & "'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Σκοπός Διακίνησης").ToString, 40)) & "', " &
                            vbCrLf & "'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Από").ToString, 40)) & "', " &
                            vbCrLf & "'" & EscapeSTR(String_Limit(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Προς").ToString, 40)) & "', " &
                            vbCrLf & "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Όχημα").ToString) & "', " &
                            vbCrLf & "'0', " &
                            vbCrLf & "'" & EscapeSTR(MainForm.Username) & "', " &
                            vbCrLf & "'" & CDbl(BAR_TXT_1_Kathara.EditValue).ToString("F2", US_Culture.NumberFormat) & "', " &
                            vbCrLf & "'" & CDbl(Spin_Rebate_Pososto.EditValue).ToString("F8", US_Culture.NumberFormat) & "', " &
                            vbCrLf & "'" & CDbl(Spin_Rebate_Poso.EditValue).ToString("F2", US_Culture.NumberFormat) & "', " &
                            vbCrLf & "'" & CDbl(BAR_TXT_2_FPA.EditValue).ToString("F2", US_Culture.NumberFormat) & "', " &
                            vbCrLf & "'0', " &
                            vbCrLf & "'" & CDbl(BAR_TXT_2_Synolo.EditValue).ToString("F2", US_Culture.NumberFormat) & "', " &
                            vbCrLf & "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Αποθήκης").ToString) & "', " &
                            vbCrLf & "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Καταστήματος").ToString) & "', " &
                            vbCrLf & Fr_Construct_FPA_Values() &
                            vbCrLf & "'', '', '', '', '', '', '', '', '', " &
                            vbCrLf & "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Σημειώσεις").ToString) & "', " &
                            vbCrLf & "'0', " &
                            vbCrLf & "'0', " &
                            vbCrLf & "'" & EscapeSTR(TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Κατάστασης").ToString) & "', " &
                            vbCrLf & "'0', " &
                            vbCrLf & "'0', " &
                            vbCrLf & "'1', " &
                            vbCrLf & "'0', " &
                            vbCrLf & "'99999', " &
                            vbCrLf & GET_REM_For_ERP_Insert() & ")")

            ' Position number of each line within the order, starting at 1 and rising only for
            ' selected rows, so gaps from unselected grid rows do not show.
            Dim Line_Count As Integer = 1

            For i As Integer = 0 To GV_List.DataRowCount - 1 Step 1

                If GV_List.GetRowCellValue(i, "Επιλογή").ToString = "T" Then

                    ' Every line gets its own number, which the i32 insert below needs as its p00.
                    Dim New_NR01_a58 As Long = Find_New_NR01("a58")

                    ' VAT on the net after the percentage rebate, rounded to cents. Example: net
                    ' 100, rebate 5% and VAT 24% give (100 - 5) * 24 / 100 = 22.80.
                    Dim FPA_After_Rebate As Decimal = Math.Round((CDec(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Καθαρά)")) - ((CDec(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Καθαρά)")) * CDec(Spin_Rebate_Pososto.EditValue)) / 100)) * CDec(GV_List.GetRowCellValue(i, "Φ.Π.Α (%)")) / 100, 2)

                    DATABASE_UPDATE("INSERT INTO [PEG_DB].a58 (v108, timh2, timh3, timh4, timh1, nr01, p00, v101, v102, v160, v103, v104, v105, v106, v107, vd100, v306, v308, vapc1, vapcl1, p703, v105a, v105b, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (" &
                                    vbCrLf & "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Φ.Π.Α").ToString) & "', " &
                                    vbCrLf & "'" & CDbl(GV_List.GetRowCellValue(i, "Τιμή Λιανικής")).ToString("F3", US_Culture.NumberFormat) & "', " &
                                    vbCrLf & "'" & CDbl(GV_List.GetRowCellValue(i, "Τιμή Χονδρικής")).ToString("F3", US_Culture.NumberFormat) & "', " &
                                    vbCrLf & "'" & CDbl(GV_List.GetRowCellValue(i, "Τιμή Υπερχονδρικής")).ToString("F3", US_Culture.NumberFormat) & "', " &
                                    vbCrLf & "'" & CDbl(GV_List.GetRowCellValue(i, "Τιμή Κόστους")).ToString("F3", US_Culture.NumberFormat) & "', " &
                                    vbCrLf & "'" & CStr(New_NR01_a58) & "', " &
                                    vbCrLf & "'" & CStr(New_NR01_a57) & "', " &
                                    vbCrLf & "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδικός Είδους").ToString) & "', " &
                                    vbCrLf & "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Περιγραφή Είδους").ToString) & "', " &
                                    vbCrLf & "'" & EscapeSTR(If(GV_List.GetRowCellValue(i, "ΜΚ Κίνησης SN").ToString <> "", "SN: " + GV_List.GetRowCellValue(i, "Serial Number").ToString + " " + GV_List.GetRowCellValue(i, "ΕΟΠΥΥ Serial Number").ToString, "")) & "', " &
                                    vbCrLf & "'1', " &
                                    vbCrLf & "'" & CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Καθαρά)")).ToString("F5", US_Culture.NumberFormat) & "', " &
                                    vbCrLf & "'" & CDbl(GV_List.GetRowCellValue(i, "Φ.Π.Α (%)")).ToString("F2", US_Culture.NumberFormat) & "', " &
                                    vbCrLf & "'0', " &
                                    vbCrLf & "'" & CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Καθαρά)")).ToString("F2", US_Culture.NumberFormat) & "', " &
                                    vbCrLf & "'" & CStr(Line_Count) & "', " &
                                    vbCrLf & "'" & EscapeSTR(GV_List.GetRowCellValue(i, "ΜΚ Κίνησης Είδους").ToString) & "', " &
                                    vbCrLf & "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Συσκευασίας Είδους").ToString) & "', " &
                                    vbCrLf & "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Αποθήκης Εξαγωγής").ToString) & "', " &
                                    vbCrLf & "'1', " &
                                    vbCrLf & "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδ. Αποθήκης Εξαγωγής").ToString) & "', " &
                                    vbCrLf & "'" & CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Φ.Π.Α)")).ToString("F2", US_Culture.NumberFormat) & "', " &
                                    vbCrLf & "'" & FPA_After_Rebate.ToString("F2", US_Culture.NumberFormat) & "', " &
                                    vbCrLf & GET_REM_For_ERP_Insert() & ")")

                    ' A serial record is written only when the row has a serial movement code. The
                    ' same test decides whether the line's SN text above is filled.
                    If GV_List.GetRowCellValue(i, "ΜΚ Κίνησης SN").ToString <> "" Then

                        Dim New_NR01_i32 As Long = Find_New_NR01("i32")

                        DATABASE_UPDATE("INSERT INTO [PEG_DB].i32 (nr01, p01, p02, p00, p010, pnr01, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (" &
                                    vbCrLf & "'" & CStr(New_NR01_i32) & "', " &
                                    vbCrLf & "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Κωδικός Είδους").ToString) & "', " &
                                    vbCrLf & "'" & EscapeSTR(GV_List.GetRowCellValue(i, "Serial Number").ToString) & "', " &
                                    vbCrLf & "'" & CStr(New_NR01_a58) & "', " &
                                    vbCrLf & "'2', " &
                                    vbCrLf & "'0', " &
                                    vbCrLf & GET_REM_For_ERP_Insert() & ")")

                    End If

                    Line_Count += 1

                End If

            Next

            ' This success message appears only if every insert above returned without an
            ' exception.
            XtraMessageBox.Show("Η παραγγέλια καταχωρήθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Add_Paraggelia_ItemClick)." + Chr(13) + Chr(10) + "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the per-VAT-code totals of the selected rows after the rebate, as a fragment of
    ''' quoted values spliced into the a57 insert. It reads Spin_Rebate_Pososto, so it reflects the
    ''' last refresh.
    ''' </summary>
    Private Function Fr_Construct_FPA_Values() As String

        Dim FPA_Totals(9, 1) As Double
        Dim FPA_Tisi As Double = CDbl(Spin_Rebate_Pososto.EditValue)

        For i As Integer = 0 To GV_List.DataRowCount - 1 Step 1

            If GV_List.GetRowCellValue(i, "Επιλογή").ToString = "T" Then

                ' The VAT code cell is used as the array index. Codes outside 0 to 9 raise an
                ' exception, which the calling handler's Catch reports. Net and VAT are each
                ' reduced by the rebate percentage before they are summed.
                FPA_Totals(CInt(GV_List.GetRowCellValue(i, "Κωδ. Φ.Π.Α")), 0) += CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Καθαρά)")) - (CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Καθαρά)")) * FPA_Tisi / 100)

                FPA_Totals(CInt(GV_List.GetRowCellValue(i, "Κωδ. Φ.Π.Α")), 1) += CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Φ.Π.Α)")) - (CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Φ.Π.Α)")) * FPA_Tisi / 100)

            End If

        Next

        Fr_Construct_FPA_Values = ""

        ' Emits codes 1 to 9 as net/VAT pairs, 18 quoted values in all. Each value ends with ", "
        ' so the next literal in the insert can follow directly.
        For i As Integer = 1 To 9 Step 1

            Fr_Construct_FPA_Values += "'" & FPA_Totals(i, 0).ToString("F2", US_Culture.NumberFormat) & "', " & "'" & FPA_Totals(i, 1).ToString("F2", US_Culture.NumberFormat) & "', "

        Next

    End Function

    ''' <summary>
    ''' The layout is saved before Dispose, while the grid views still exist. Chk_Show_Find is
    ''' unchecked first, so the saved layouts are stored with it off.
    ''' </summary>
    Private Sub Timologhsh_EOPYY_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Chk_Show_Find.Checked = False

        Fr_Save_Layout()

        Dispose()

    End Sub

    Private Sub Fr_Save_Layout()

        ' Each view has its own Try, so a failure is reported for that view and the others are
        ' still saved.
        For Each Grid_View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection

            Try

                Dim LayoutStream As New IO.MemoryStream()
                Grid_View.SaveLayoutToStream(LayoutStream)

                ' The key joins the view name with the current RDG_Katastash value, so each state
                ' selection keeps its own saved layout.
                Save_Grid_Layout(Name, Grid_View.Name & "_" & RDG_Katastash.EditValue.ToString, LayoutStream.ToArray())

            Catch ex As Exception
                XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Save_Layout). // Αδύνατη αποθήκευση View Layout [" & Grid_View.Name & "]" + Chr(13) + Chr(10) + "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Next

    End Sub

    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

    End Class

End Class
