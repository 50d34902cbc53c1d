Imports DevExpress.XtraEditors

Partial Public Class Paraggelies_Add_Edit
    Inherits XtraForm

    ''' <summary>
    ''' Marks the focused item as removed without deleting it: every View_Main row whose "Α/Α"
    ''' equals the focused row's value gets "-1". BTN_OK_Click later reads "-1" as "do not insert"
    ''' for a new order and "delete from the database" for an edited one. Fr_Recall_Record_GV_List
    ''' undoes the mark.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        'Διαγραφή από GV_list
        'Parameters: Loops
        'Activities/Usage: Είδη
        Dim ItID As Integer = -1

        ' ItID is declared outside the Try so the error message can include it. It is still -1 if
        ' the failure happens before the value is read.
        Try

            'Έλεγχοι αν μπορούμε να συνεχίσουμε
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse
                GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Α/Α").ToString = "" Then
                ' The guard covers an empty query, an empty grid, a focused handle below zero (no
                ' data row focused) and a blank "Α/Α". Each case returns before any data is
                ' touched.
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub

            End If

            'Στα Εμφανιζόμενα στο GV_List Είδη
            Dim rHandle As Integer = GV_List.FocusedRowHandle
            ' The grid cell is assigned to an Integer through an implicit conversion, so the cell
            ' must hold something convertible to a whole number.
            ItID = GV_List.GetRowCellValue(rHandle, "Α/Α")
            Dim bsFoundRows() As Data.DataRow
            ' The brackets are needed because the column name contains a slash. The filter is
            ' plain text, so a value of 3 becomes "[Α/Α] = 3" and returns every row with that
            ' value, not just the focused one.
            bsFoundRows = TMP_DataSet.Tables("View_Main").Select("[Α/Α] = " & ItID)

            'Καθαρισμός του param "Α/Α"
            For Each MyRowItem As Data.DataRow In bsFoundRows
                ' The row stays in the table so the save step can still find it. The "[Α/Α] > -1"
                ' filter in Chk_Show_Deleted_CheckedChanged hides it while deleted items are not
                ' shown.
                MyRowItem.Item("Α/Α") = "-1"
            Next

            'Πάμε κανονικά
            Fr_Manage_List_Buttons()
            Fr_Arxikopoihsh()

        Catch ex As Exception
            ' The wait form is closed first, so the error box is not shown while the wait form is
            ' still open.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & ItID & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' Brings a removed item back by giving the focused row a fresh "Α/Α" equal to the current
    ''' maximum plus one. For example, values 1, 2 and -1 give MAX 2, so the row gets 3. The maximum
    ''' also counts rows marked -1: if every row is marked, MAX is -1 and the recalled row gets 0.
    ''' </summary>
    Private Sub Fr_Recall_Record_GV_List()
        Try

            ' Εύρεση του μεγαλύτερου υπάρχοντος Α/Α
            Dim currentMaxIDObj As Object = TMP_DataSet.Tables("View_Main").Compute("MAX([Α/Α])", "")

            ' Ελέγχουμε αν υπάρχει τιμή (δηλαδή αν ο πίνακας έχει τουλάχιστον μία εγγραφή)
            Dim currentMaxID As Integer
            ' Compute returns DBNull when the table has no rows, which is why the start value is 1
            ' in that case.
            If IsDBNull(currentMaxIDObj) Then
                ' Αν δεν υπάρχουν εγγραφές, ορίζουμε αρχική τιμή 1
                currentMaxID = 1
            Else
                ' Μετατροπή της τιμής σε Integer και αύξηση κατά 1
                currentMaxID = CInt(currentMaxIDObj) + 1
            End If

            ' The value is written to the focused row's underlying DataRow as text. The button for
            ' this is enabled by Fr_Manage_List_Buttons when that row holds "-1".
            GV_List.GetDataRow(GV_List.FocusedRowHandle).Item("Α/Α") = currentMaxID.ToString

            Fr_Manage_List_Buttons()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Showing deleted items clears the whole active filter. Hiding them puts back a column filter
    ''' on "Α/Α" that drops the -1 marker.
    ''' </summary>
    Private Sub Chk_Show_Deleted_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Show_Deleted.CheckedChanged
        If Chk_Show_Deleted.Checked Then
            GV_List.ActiveFilterString = Nothing
        Else
            ' Only the value -1 is used as the removal marker, so "> -1" keeps every live row,
            ' including one recalled with 0.
            GV_List.Columns("Α/Α").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo("[Α/Α] > -1")
        End If
    End Sub

    ''' <summary>
    ''' Leaves per-row edit mode. It hides the inline edit controls, turns searching and reset back
    ''' on, and resets On_Row_Edit_RowHandle to the -1 "no row" value. BTN_Add_To_List stays
    ''' disabled.
    ''' </summary>
    Private Sub BTN_On_Row_Edit_Click(sender As Object, e As EventArgs) Handles BTN_On_Row_Edit.Click
        TXT_On_Row_Edit.Visible = False
        BTN_On_Row_Edit.Visible = False
        TXT_Search.Enabled = True
        BTN_Anazhthsh.Enabled = True
        BTN_Arxikopoihsh.Enabled = True
        On_Row_Edit = False
        On_Row_Edit_RowHandle = -1
        BTN_Add_To_List.Enabled = False
        Fr_Manage_List_Buttons()
        Fr_Arxikopoihsh()
    End Sub

    ''' <summary>
    ''' Picks which list buttons to enable from the focused row's marker: "-1" enables recall,
    ''' anything else enables edit and remove. It only ever sets Enabled to True; nothing here turns
    ''' a button off.
    ''' </summary>
    Private Sub Fr_Manage_List_Buttons()
        If GV_List.FocusedRowHandle < 0 Then Exit Sub
        ' The value is compared as text, so a numeric -1 and the string "-1" both give "-1".
        Dim strFound As String = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Α/Α")).ToString
        If strFound = "-1" Then
            BTN_Recall_Record.Enabled = True
        Else
            BTN_Edit_Record.Enabled = True
            BTN_Remove_Record.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the three "_A" totals (net, VAT, grand total) into the totals used by BTN_OK_Click
    ''' whenever the "_A" grand total changes. The copies run in order. If one throws, the exception
    ''' is ignored and the later ones are skipped.
    ''' </summary>
    Private Sub SPIN_Teliko_Synolo_A_EditValueChanged(sender As Object, e As EventArgs) Handles SPIN_Teliko_Synolo_A.EditValueChanged
        Try
            SPIN_Teliko_Synolo_Kathara.Value = SPIN_Teliko_Synolo_Kathara_A.Value
            SPIN_Teliko_Synolo_FPA.Value = SPIN_Teliko_Synolo_FPA_A.Value
            SPIN_Teliko_Synolo.Value = SPIN_Teliko_Synolo_A.Value
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try

            'Έλεγχοι
            'Υπάρχει Είδος
            If TMP_DataSet.Tables("View_main").Rows.Count = 0 Then
                XtraMessageBox.Show(Me, "Η Παραγγελία δεν έχει κανένα Είδος.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Έλεγχος Βασικά Στοιχεία είναι δοσμένα
            If LUE_Pelaths.EditValue Is Nothing OrElse LUE_Parastatiko.EditValue Is Nothing OrElse LUE_Kathestws_FPA.EditValue Is Nothing OrElse
                LUE_Tropos_Eisprakshs.EditValue Is Nothing OrElse LUE_Katastash.EditValue Is Nothing OrElse LUE_Pwlhths.EditValue Is Nothing OrElse
                LUE_Skopos_Diakinhshs.EditValue Is Nothing OrElse LUE_Oxhma.EditValue Is Nothing OrElse LUE_Apo.EditValue Is Nothing OrElse
                LUE_Pros.EditValue Is Nothing OrElse LUE_Katasthma.EditValue Is Nothing OrElse TXT_Eidos_Apothikh_Kwd.Text = "" OrElse
                LUE_Timokatalogos.EditValue Is Nothing Then

                ' Reached when any required lookup is empty or TXT_Eidos_Apothikh_Kwd is blank.
                ' LUE_Ypokatasthma is not required and is saved as "0" when empty.
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα βασικά στοιχεία Παραγγελίας",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Any answer other than Yes returns before the show-deleted checkbox is changed and
            ' before any database write.
            If XtraMessageBox.Show("Να γίνει καταχώρηση παραγγελίας ?",
                              "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            'Ενέργειες
            Chk_Show_Deleted.Checked = True

            'Αν βρισκόμαστε σε Mode Καταχώρησης Νέας Παραγγελίας
            If Do_Edit = False Then
                ' Gets a new key for the a57 header. It becomes the first value of the INSERT
                ' (column nr01), the m1_paraggelies link and the parent key for each line.
                Dim p01 As Long = Find_New_NR01("a57")
                ' The values must match the column list in order and count. Dates are written as
                ' yyyy-MM-dd and HH:mm. Amounts use US_Culture's number format with fixed decimals
                ' (F8 for the discount percentage). CHK_Times_Me_FPA.Checked is written unquoted
                ' as True or False. Fr_Construct_FPA_Values(True) fills p201 through p309, and the
                ' nine empty strings fill p401 through p409.
                DATABASE_UPDATE("INSERT INTO [PEG_DB].a57 (nr01, p01, p02, p03, p04, p05, p09, p07, p015, p010, p011, p012, p013, p014, p702, p017, p016, p0100, p0101, p0102, p0105, p0108, p0109, p703, p0121, p201, p301, p202, p302, p203, p303, p204, p304, p205, p305, p206, p306, p207, p307, p208, p308, p209, p309, p401, p402, p403, p404, p405, p406, p407, p408, p409, p30, p501, p502, p590, p591, p0110, pn02, p415, p416, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & p01 & "', " & vbCrLf &
                "'" & Date.Today.ToString("yyyy-MM-dd") & "', " & vbCrLf &
                "'" & DateTime.Now.ToString("HH:mm") & "', " & vbCrLf &
                "'" & EscapeSTR(LUE_Pelaths.EditValue.ToString) & "', " & vbCrLf &
                "'" & If(LUE_Ypokatasthma.EditValue Is Nothing, "0", EscapeSTR(LUE_Ypokatasthma.EditValue.ToString)) & "', " & vbCrLf &
                "'" & EscapeSTR(LUE_Parastatiko.EditValue.ToString) & "', " & vbCrLf &
                "'" & EscapeSTR(LUE_Kathestws_FPA.EditValue.ToString) & "', " & vbCrLf &
                " " & CHK_Times_Me_FPA.Checked & ", " & vbCrLf &
                "'" & EscapeSTR(LUE_Tropos_Eisprakshs.EditValue.ToString) & "', " & vbCrLf &
                "'" & "" & "', " & vbCrLf &
                "'" & EscapeSTR(String_Limit(Memo_Parathrhseis.Text, 40)) & "', " & vbCrLf &
                "'" & EscapeSTR(String_Limit(LUE_Skopos_Diakinhshs.GetColumnValue("Περιγραφή").ToString, 40)) & "', " & vbCrLf &
                "'" & EscapeSTR(String_Limit(LUE_Apo.GetColumnValue("Περιγραφή").ToString, 40)) & "', " & vbCrLf &
                "'" & EscapeSTR(String_Limit(LUE_Pros.GetColumnValue("Περιγραφή").ToString, 40)) & "', " & vbCrLf &
                "'" & EscapeSTR(String_Limit(LUE_Oxhma.GetColumnValue("Περιγραφή").ToString, 10)) & "', " & vbCrLf &
                "'0', " & vbCrLf &
                "'" & EscapeSTR(LUE_Pwlhths.EditValue.ToString) & "', " & vbCrLf &
                "'" & SPIN_Teliko_Synolo_Kathara.Value.ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                "'" & SPIN_Ekptwsh_Synoloy_Pososto.Value.ToString("F8", US_Culture.NumberFormat) & "', " & vbCrLf &
                "'" & SPIN_Ekptwsh_Synoloy_Poso.Value.ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                "'" & SPIN_Teliko_Synolo_FPA.Value.ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                "'0', " & vbCrLf &
                "'" & SPIN_Teliko_Synolo.Value.ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                "'" & EscapeSTR(LUE_Apothikh.EditValue.ToString) & "', " & vbCrLf &
                "'" & EscapeSTR(LUE_Katasthma.EditValue.ToString) & "', " & vbCrLf &
                Fr_Construct_FPA_Values(True) & vbCrLf &
                "'', '', '', '', '', '', '', '', '', " & vbCrLf &
                "'" & EscapeSTR(String_Limit(Memo_Shmeiwseis.Text, 40)) & "', " & vbCrLf &
                "'0', " & vbCrLf &
                "'0', " & vbCrLf &
                "'" & EscapeSTR(LUE_Katastash.EditValue.ToString) & "', " & vbCrLf &
                "'0', " & vbCrLf &
                "'0', " & vbCrLf &
                "'1', " & vbCrLf &
                "'0', " & vbCrLf &
                "'99999', " & vbCrLf &
                GET_REM_For_ERP_Insert() & ")")
                ' The new header key is stored in Last_Inserted_ID once the a57 insert has run.
                Last_Inserted_ID = p01

                'm1
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m1_paraggelies (mk_a57, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (" & vbCrLf &
                "'" & p01 & "', " & vbCrLf &
                GET_REM_For_ERP_Insert() & ")")

                ' Setting Chk_Show_Deleted to True just before this cleared the grid filter, so
                ' DataRowCount and the row indexes cover every line. Lines marked -1 are skipped,
                ' so an item removed before the first save is never written.
                For iRow As Integer = 0 To GV_List.DataRowCount - 1
                    If GV_List.GetRowCellValue(iRow, "Α/Α").ToString <> "-1" Then
                        Fr_Add_To_A58_And_I32(p01, iRow)
                    End If
                Next
            ElseIf Do_Edit = True Then

                'a57
                DATABASE_UPDATE("UPDATE [PEG_DB].a57 SET " & vbCrLf &
                            "p015   = '" & EscapeSTR(LUE_Tropos_Eisprakshs.EditValue.ToString) & "', " & vbCrLf &
                            "p010   = '" & "" & "', " & vbCrLf &
                            "p011   = '" & EscapeSTR(String_Limit(Memo_Parathrhseis.Text, 40)) & "', " & vbCrLf &
                            "p702   = '" & EscapeSTR(String_Limit(LUE_Oxhma.GetColumnValue("Περιγραφή").ToString, 10)) & "', " & vbCrLf &
                            "p0100  = '" & SPIN_Teliko_Synolo_Kathara.Value.ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                            "p0101  = '" & SPIN_Ekptwsh_Synoloy_Pososto.Value.ToString("F8", US_Culture.NumberFormat) & "', " & vbCrLf &
                            "p0102  = '" & SPIN_Ekptwsh_Synoloy_Poso.Value.ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                            "p0105  = '" & SPIN_Teliko_Synolo_FPA.Value.ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                            "p0109  = '" & SPIN_Teliko_Synolo.Value.ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                            vbCrLf &
                            Fr_Construct_FPA_Values(False) & vbCrLf &
                            "p30    = '" & EscapeSTR(String_Limit(Memo_Shmeiwseis.Text, 40)) & "', " & vbCrLf &
                            "p590   = '" & EscapeSTR(LUE_Katastash.EditValue.ToString) & "', " & vbCrLf &
                            "p017   = '0', " & vbCrLf &
                            GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")

                ' Edit mode goes through every line, including those marked -1, which the
                ' show-deleted switch above made visible. Each line is removed, inserted or
                ' updated according to its marker and its stored record key.
                For iRow As Integer = 0 To GV_List.DataRowCount - 1
                    Dim Line_AA As String = GV_List.GetRowCellValue(iRow, "Α/Α").ToString
                    If Line_AA = "-1" Then
                        ' A removed line passes its a58 record key to Move_From_Table_To_Dels, and
                        ' its m1_paraggelies_eggrafes row is deleted by the same key.
                        Move_From_Table_To_Dels("a58", CInt(GV_List.GetRowCellValue(iRow, "Κωδ. Εγγραφής Είδους")))

                        'delete m1_paraggelies_eggrafes
                        DATABASE_DELETE("DELETE FROM [DEM_DB].m1_paraggelies_eggrafes WHERE mk_a58 = '" & EscapeSTR(GV_List.GetRowCellValue(iRow, "Κωδ. Εγγραφής Είδους").ToString) & "'")

                        ' A serial-number key above 0 means the line has an i32 record to move as
                        ' well. A key of 0 means it has none.
                        If CInt(GV_List.GetRowCellValue(iRow, "Κωδ. Εγγραφής Serial Number")) > 0 Then
                            Move_From_Table_To_Dels("i32", CInt(GV_List.GetRowCellValue(iRow, "Κωδ. Εγγραφής Serial Number")))
                        End If

                    Else
                        ' A record key of 0 marks a line added during this edit that has no a58
                        ' row yet.
                        Dim a58_nr01 As Integer = CInt(GV_List.GetRowCellValue(iRow, "Κωδ. Εγγραφής Είδους"))
                        ' Existing lines are updated in place. Percentages are stored times 100,
                        ' so 0.15 becomes "15.000". v107 takes the gross "Σύνολο" when prices
                        ' include VAT, otherwise the net "Καθαρό". vapcl1 is "0" when the line's
                        ' warehouse equals TXT_Apothikh_Kwd and "1" otherwise. v105a and v105b
                        ' both receive the line VAT.
                        If a58_nr01 = 0 Then
                            ' New lines in edit mode take their parent key from TXT_Kwdikos.Text,
                            ' not from Do_Edit_ID.
                            Fr_Add_To_A58_And_I32(CInt(TXT_Kwdikos.Text), iRow)
                        Else

                            'a58
                            DATABASE_UPDATE("UPDATE [PEG_DB].a58 SET " & vbCrLf &
                                "v103   = '" & CDec(GV_List.GetRowCellValue(iRow, "Ποσότητα")).ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                                "v104   = '" & CDbl(GV_List.GetRowCellValue(iRow, "Τιμή")).ToString("F5", US_Culture.NumberFormat) & "', " & vbCrLf &
                                "v106   = '" & (CDbl(GV_List.GetRowCellValue(iRow, "Έκπτωση (%)")) * 100).ToString("F3", US_Culture.NumberFormat) & "', " & vbCrLf &
                                "v107   = '" & If(CHK_Times_Me_FPA.Checked, CDbl(GV_List.GetRowCellValue(iRow, "Σύνολο")).ToString("F2", US_Culture.NumberFormat), CDbl(GV_List.GetRowCellValue(iRow, "Καθαρό")).ToString("F2", US_Culture.NumberFormat)) & "', " & vbCrLf &
                                "v106a  = '" & (CDbl(GV_List.GetRowCellValue(iRow, "Επιδότηση ΕΟΠΥΥ (%)")) * 100).ToString("F3", US_Culture.NumberFormat) & "', " & vbCrLf &
                                "v1042  = '" & CDbl(GV_List.GetRowCellValue(iRow, "Επιπλέον Αξία")).ToString("F5", US_Culture.NumberFormat) & "', " & vbCrLf &
                                "v309   = '" & EscapeSTR(GV_List.GetRowCellValue(iRow, "Τύπος Επιδότησης").ToString) & "', " & vbCrLf &
                                "vapc1  = '" & EscapeSTR(GV_List.GetRowCellValue(iRow, "Κωδ. Αποθήκης Κίνησης").ToString) & "', " & vbCrLf &
                                "vapcl1 = '" & If(GV_List.GetRowCellValue(iRow, "Κωδ. Αποθήκης Κίνησης").ToString = TXT_Apothikh_Kwd.Text, "0", "1") & "', " & vbCrLf &
                                "p703   = '" & EscapeSTR(GV_List.GetRowCellValue(iRow, "Κωδ. Αποθήκης Κίνησης").ToString) & "', " & vbCrLf &
                                "v105a  = '" & CDbl(GV_List.GetRowCellValue(iRow, "Φ.Π.Α (€)")).ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                                "v105b  = '" & CDbl(GV_List.GetRowCellValue(iRow, "Φ.Π.Α (€)")).ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                                GET_REM_For_ERP_Update() & "WHERE nr01 = '" & EscapeSTR(GV_List.GetRowCellValue(iRow, "Κωδ. Εγγραφής Είδους").ToString) & "'")

                            'm1
                            DATABASE_UPDATE("UPDATE [DEM_DB].m1_paraggelies_eggrafes SET " & vbCrLf &
                                "ekp1_poso   = '" & CDec(GV_List.GetRowCellValue(iRow, "Έκπτωση (€)")).ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                                "ekp2_poso   = '" & CDbl(GV_List.GetRowCellValue(iRow, "Επιδότηση ΕΟΠΥΥ (€)")).ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                                GET_REM_For_ERP_Update() & "WHERE mk_a58 = '" & EscapeSTR(GV_List.GetRowCellValue(iRow, "Κωδ. Εγγραφής Είδους").ToString) & "'")
                        End If
                    End If
                Next
            End If

            'Πάμε κανονικά
            DialogResult = Windows.Forms.DialogResult.OK


        Catch ex As Exception
            ' On any failure DialogResult is not set to OK, so the form stays open. Statements
            ' already run before the failure are not reversed here.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Totals net and VAT per VAT code, after the whole-order discount, and returns them as SQL
    ''' text. For_Add True gives 18 quoted values for the INSERT. False gives "column = 'value',"
    ''' pairs for the UPDATE. Both forms end with a comma so the caller's next fragment follows
    ''' directly.
    ''' </summary>
    Private Function Fr_Construct_FPA_Values(For_Add As Boolean) As String

        ' The first index is the "Κωδ. Φ.Π.Α" code, 0 to 9; the second is 0 for net and 1 for VAT.
        ' A code outside 0 to 9 throws. Code 0 is added up but never output.
        Dim Totals(9, 1) As Double

        For i As Integer = 0 To GV_List.DataRowCount - 1
            ' The order discount fraction is taken off each line before adding. For example, a net
            ' of 100 with a discount of 0.1 adds 100 - 10 = 90 to that code's net total. Every
            ' grid row is included, because the caller cleared the filter.
            Totals(CInt(GV_List.GetRowCellValue(i, "Κωδ. Φ.Π.Α")), 0) += CDbl(GV_List.GetRowCellValue(i, "Καθαρό")) - (CDbl(GV_List.GetRowCellValue(i, "Καθαρό")) * Convert.ToDouble(SPIN_Ekptwsh_Synoloy_Pososto.Value))
            ' The same reduction applies to VAT: 24 with 0.1 adds 21.6.
            Totals(CInt(GV_List.GetRowCellValue(i, "Κωδ. Φ.Π.Α")), 1) += CDbl(GV_List.GetRowCellValue(i, "Φ.Π.Α (€)")) - (CDbl(GV_List.GetRowCellValue(i, "Φ.Π.Α (€)")) * Convert.ToDouble(SPIN_Ekptwsh_Synoloy_Pososto.Value))
        Next

        ' Text is built up by appending, so both branches start from an empty string.
        Dim Temp_str As String = ""
        Select Case For_Add

            Case True
                ' Each code emits net then VAT, matching the p201, p301, p202, p302… order of the
                ' INSERT column list.
                For i As Integer = 1 To 9
                    'p201, p301, p202, p302, p203, p303, p204, p304, p205, p305, p206, p306, p207, p307, p208, p308, p209, p309
                    Temp_str &= "'" & Totals(i, 0).ToString("F2", US_Culture.NumberFormat) & "', " &
                    "'" & Totals(i, 1).ToString("F2", US_Culture.NumberFormat) & "', "
                Next

                Return Temp_str
            Case Else
                ' The list is zero-based while the codes start at 1, hence i - 1. Code 3 yields
                ' "p203 = '…', " followed by a tab and "p303 = '…', ".
                Dim List_pxx As New List(Of String) From {
                    "p201", "p202", "p203", "p204", "p205", "p206", "p207", "p208", "p209"}
                Dim List_pxx_Selector As New List(Of String) From {
                    "p301", "p302", "p303", "p304", "p305", "p306", "p307", "p308", "p309"}

                ' The tab and line break are only layout inside the SQL text; each pair still ends
                ' with a comma before the caller's p30 assignment.
                For i As Integer = 1 To 9
                    'p201, p301, p202, p302, p203, p303, p204, p304, p205, p305, p206, p306, p207, p307, p208, p308, p209, p309
                    Temp_str &= List_pxx(i - 1) & " = '" & Totals(i, 0).ToString("F2", US_Culture.NumberFormat) & "', " & vbTab &
                        List_pxx_Selector(i - 1) & " = '" & Totals(i, 1).ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf
                Next

                Return Temp_str
        End Select

    End Function

End Class
