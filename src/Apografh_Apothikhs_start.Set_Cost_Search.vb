Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraSpreadsheet.Commands

Partial Public Class Apografh_Apothikhs_start
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub OnSet_Kostos_ItemClick(sender As Object, e As EventArgs)

        Try
            ' Clearing the result boxes first means a cancelled prompt or an error leaves no
            ' status from an earlier action on screen.
            Call Fr_Arxikopoihsh_Result_Textboxes()

            Dim InputArgs As DevExpress.XtraEditors.XtraInputBoxArgs
            InputArgs = New DevExpress.XtraEditors.XtraInputBoxArgs()

            InputArgs.Caption = "Αλλαγή Κόστους"
            InputArgs.Prompt = "Euro"
            InputArgs.DefaultButtonIndex = 2

            ' Event raised immediately after the form is shown. Create an input mask.
            AddHandler InputArgs.Showing, AddressOf Args_Showing

            ' Create a SpinEdit editor to be used as a prompt form's Editor.
            Dim Editor As New SpinEdit()
            ' The "f2" mask shows two decimals, and MinValue 0 with MaxValue 1000000 bound the
            ' spin editor; the negative check below is a second guard on the value read back.
            Editor.Properties.Mask.EditMask = "f2"
            Editor.Properties.MinValue = 0
            Editor.Properties.MaxValue = 1000000

            InputArgs.Editor = Editor

            ' The prompt opens with the focused row's current unit cost; a Nothing cell value
            ' makes ToString throw, which ends in the Catch block.
            InputArgs.DefaultResponse = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Κόστος Τεμαχίου")).ToString

            Dim result As Object
            result = XtraInputBox.Show(InputArgs)

            ' XtraInputBox.Show returns Nothing when the user cancels, so a cancel changes
            ' nothing.
            If result Is Nothing Then
                ' Do nothing than close the form
            Else
                ' The value is taken from the editor's EditValue rather than from result; ToString
                ' and CDbl both use the current culture, so 12.5 round-trips as 12.5.
                Dim value As Double = CDbl(InputArgs.Editor.EditValue.ToString)

                ' Negative costs are refused before any update is sent.
                If value < 0 Then
                    Console.Beep(400, 800)
                    XtraMessageBox.Show("Δεν επιτρέπονται αρνητικές ποσότητες.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                '######################################
                'Αλλαγή Κόστους στα raw data της Λίστας
                '######################################
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh_eidh SET
                    kostos = '" & value.ToString("F2", US_Culture.NumberFormat) & "', 
                    sxolia = 'Αλλαγή Κόστους => " & value.ToString("F2", GR_Culture.NumberFormat) & "', " & GET_REM_For_ERP_Update() & " WHERE mk_eidous = '" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("ΜΚ Είδους")).ToString & "'
                        AND list_id = '" & Apografh_ID & "'")

                ' The update above writes kostos with US_Culture, so the separator is a point
                ' (12.5 becomes '12.50'). sxolia records the same value with GR_Culture formatting
                ' ('12,50'). Rows are matched by the focused row's mk_eidous together with
                ' Apografh_ID, so every list record of that item in this inventory gets the new
                ' cost.
                TXT_Dedomena_Eisodou.Text = "(Επιλογή από Λίστα)"
                TXT_Stoixeia_Eidous.Text = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Περιγραφή")).ToString
                TXT_Stoixeia_Eidous.BackColor = Color.LightGreen

                TXT_Katastash_1.Text = "Αλλαγή Κόστους"
                TXT_Katastash_1.BackColor = Color.LightGreen

                ' The old cost still comes from the grid row, which has not been refreshed yet. It
                ' is formatted N2 with the current culture, while the new value uses GR_Culture;
                ' for example, 10 then 12.5 gives "10.00€  =>  12,50€" when the current culture is
                ' en-US.
                TXT_Katastash_2.Text = CDbl(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Κόστος Τεμαχίου"))).ToString("N2") & "€  =>  " & value.ToString("F2", GR_Culture.NumberFormat) & "€"
                TXT_Katastash_2.BackColor = Color.LightGreen

                '##################################################################
                'Φόρτωμα Ένημερωμένης Εγγραφής στο Dataset Των Εισαγμένων Εγγραφών
                '##################################################################
                Dim MK_Eidous As Integer = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "ΜΚ Είδους"))
                ' The item key goes through CInt first, so a non-numeric ΜΚ Είδους throws before
                ' the reload. The reload puts every record of this item in this list into
                ' View_Main_Edited_Rows.
                Call Fr_Search_After_Add_Edit_GV_List(Apografh_ID, MK_Eidous.ToString)

                ' Each reloaded row overwrites, through its whole ItemArray, the View_Main rows
                ' with the same ΜΚ Εγγραφής. This relies on both tables having the same columns in
                ' the same order. The Select filter is unquoted, so ΜΚ Εγγραφής must be numeric.
                For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    Dim rowsToUpdate() As DataRow = TMP_DataSet.Tables("View_Main").Select("[ΜΚ Εγγραφής] = " & row("ΜΚ Εγγραφής").ToString)

                    For Each existingRow In rowsToUpdate
                        ' IndexOf gives -1 for a row no longer in the table's collection, and such
                        ' rows are skipped.
                        Dim rowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(existingRow)

                        If rowIndex >= 0 Then
                            TMP_DataSet.Tables("View_Main").Rows(rowIndex).ItemArray = row.ItemArray
                        End If
                    Next
                Next

                ' More than one reloaded row means the item appears on several list records, and
                ' all of them took the new cost because the UPDATE matched on mk_eidous; the user
                ' is told the total only in that case.
                Dim Count_Edited_Rows As Integer = TMP_DataSet.Tables("View_Main_Edited_Rows").Rows.Count
                If Count_Edited_Rows > 1 Then
                    XtraMessageBox.Show(Me, "Ενημερώθηκαν συνολικά [" & Count_Edited_Rows & "] είδη.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                Console.Beep(1600, 250)
            End If

        Catch ex As Exception
            ' Errors can arrive while a wait form is shown, so it is closed before the message box
            ' appears.
            Console.Beep(400, 800)

            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnSet_Kostos_ItemClick)." & vbNewLine &
                                 "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a single-item query from the Query_GV_List template by filling its placeholders.
    ''' WHERE limits it to this inventory list and item, HAVING and GROUP are emptied, and rows are
    ''' ordered by i00.pno then nr01. A placeholder missing from the template is simply left
    ''' untouched by Replace.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID_Apografhs As String, MK_Eidous As String)

        Dim TMP_SQL_QUERY As String
        TMP_SQL_QUERY = Query_GV_List
        TMP_SQL_QUERY = TMP_SQL_QUERY.Replace("[%%WHERE%%]", "WHERE m0_apografh_eidh.list_id = '" & ID_Apografhs & "' AND m0_apografh_eidh.mk_eidous = '" & MK_Eidous & "'")
        TMP_SQL_QUERY = TMP_SQL_QUERY.Replace("[%%HAVING%%]", "")
        TMP_SQL_QUERY = TMP_SQL_QUERY.Replace("[%%GROUP%%]", "")
        TMP_SQL_QUERY = TMP_SQL_QUERY.Replace("[%%ORDER%%]", "ORDER BY i00.pno, m0_apografh_eidh.nr01")

        ' DataSet.Tables.Add throws if a table with the same name already exists, so the previous
        ' result is removed before each reload.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") = True Then
            TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        End If

        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL_QUERY, "View_Main_Edited_Rows"))

    End Sub

    ''' <summary>
    ''' Resets every result box to empty text on the neutral grey (240,240,240), and the two
    ''' quantity info boxes to "-". Both entry points call this first.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_Result_Textboxes()

        TXT_Dedomena_Eisodou.Text = ""

        TXT_Stoixeia_Eidous.Text = ""
        TXT_Stoixeia_Eidous.BackColor = Color.FromArgb(240, 240, 240)

        TXT_Info_Pos_Apothikh.Text = "-"
        TXT_Info_Pos_Fysikh.Text = "-"

        TXT_Katastash_1.Text = ""
        TXT_Katastash_1.BackColor = Color.FromArgb(240, 240, 240)

        TXT_Katastash_2.Text = ""
        TXT_Katastash_2.BackColor = Color.FromArgb(240, 240, 240)

        TXT_Katastash_3.Text = ""
        TXT_Katastash_3.BackColor = Color.FromArgb(240, 240, 240)

    End Sub

    ''' <summary>
    ''' Runs one scan or typed search. The input must be at least 3 characters; a prefix or suffix
    ''' can then be stripped and another added. Serial, barcode, code and list search are then tried
    ''' in that order, each only if its checkbox is set. The first mode that finds exactly one item
    ''' looks it up in this inventory list. With 0 matching records it adds a new one, with 1 it
    ''' adds quantity, then it re-queries, updates the dataset and highlights the record, and exits
    ''' so later modes never run on the same input.
    ''' </summary>
    Private Sub BTN_Eidos_Search_Click(sender As Object, e As EventArgs) Handles BTN_Eidos_Search.Click

        Try
            ' Cleared so a type from a previous search cannot leak into this one.
            Found_On_Type = ""
            Call Fr_Arxikopoihsh_Result_Textboxes()

            ' Έλεγχος για το μήκος του TXT_Input
            Dim Input As String = TXT_Input.Text.Trim

            ' This first length check is on the trimmed raw text; a second check after the
            ' transforms catches input that became too short.
            If Input.Length < 3 Then
                XtraMessageBox.Show("Για την Αναζήτηση απαιτείται λεκτικό από 3 χαρκτήρες και άνω.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' TXT_Dedomena_Eisodou keeps the chain of transforms, each step appended as " ->
            ' value".
            TXT_Dedomena_Eisodou.Text = "Λεκτικό = " & TXT_Input.Text

            '##################################
            'Αν είναι τσεκαρισμένο το CheckBox
            'Κόμψο πρόγραμμα 
            'Αφαίρεση Χαρακτήρων (remove first)
            '##################################
            If CHK_Crop_Remove.Checked = True Then
                Dim Remove_Text As String = TXT_Crop_Remove.EditValue.ToString
                Dim Remove_Text_Length As Integer = Remove_Text.Length

                ' When the input is shorter than the removal text, only a message is shown and the
                ' search continues with the input unchanged.
                If Input.Length >= Remove_Text_Length Then
                    Select Case COMBO_Crop_Remove.EditValue.ToString
                        Case "Πρόθεμα"
                            ' Prefix case: input "XX12345" with removal text "XX" matches its
                            ' first 2 characters and becomes "12345".
                            If Input.Substring(0, Remove_Text_Length) = TXT_Crop_Remove.EditValue.ToString Then
                                Input = Input.Substring(Remove_Text_Length, Input.Length - Remove_Text_Length)
                                TXT_Dedomena_Eisodou.Text &= " -> " & Input
                            End If
                        Case "Επίθεμα"
                            ' Suffix case: input "12345-A" with removal text "-A" matches its last
                            ' 2 characters and becomes "12345".
                            If Input.Substring(Input.Length - Remove_Text_Length, Remove_Text_Length) = TXT_Crop_Remove.EditValue.ToString Then
                                Input = Input.Substring(0, Input.Length - Remove_Text_Length)
                                TXT_Dedomena_Eisodou.Text &= " -> " & Input
                            End If
                    End Select
                Else
                    XtraMessageBox.Show(Me, "Το λεκτικό που ορίσατε για αυτόματη αφαίρεση έχει μικρότερο πλήθος χαρακτήρων από το λεκτικό αναζήτησης.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

            '############################
            'Αν είναι τσεκαρισμένο το CheckBox
            'Κόμψο πρόγραμμα 
            ' Προσθήκη Χαρακτήρων (append)
            '############################
            If CHK_Crop_Add.Checked = True Then
                ' An empty addition text is skipped, so the trace gets no redundant step.
                If TXT_Crop_Add.EditValue.ToString.Length > 0 Then
                    Select Case COMBO_Crop_Add.EditValue.ToString
                        Case "Πρόθεμα"
                            Input = TXT_Crop_Add.EditValue.ToString & Input
                        Case "Επίθεμα"
                            Input = Input & TXT_Crop_Add.EditValue.ToString
                    End Select
                    TXT_Dedomena_Eisodou.Text &= " -> " & Input
                End If
            End If

            ' Καθαρισμός spaces πριν και μετά το αλφαριθμητικό εισόδου.
            Input = Input.Trim

            ' TXT_Input_Crop shows the final search text only when it differs from the untrimmed
            ' box text; raw " ABC " becomes "ABC", which differs, so it is shown.
            TXT_Input_Crop.Text = If(Input <> TXT_Input.Text, Input, "")

            ' Έλεγχος για το μήκος του TXT_Input_Crop
            If Input.Length < 3 Then
                XtraMessageBox.Show(Me, "Για την Αναζήτηση απαιτείται λεκτικό από 3 χαρκτήρες και άνω. Το λεκτικό που προκύπτει από την αυτόματη αφαίρεση είναι μικρότερο.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Only exactly one serial match is handled here; zero or several matches fall through
            ' to the barcode and code modes.
            If CHK_Search_SN.Checked = True Then
                Call Fr_Psakse_gia_Serial(Input)

                If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count = 1 Then
                    Found_On_Type = "Serial Number"
                    ' Doubling apostrophes keeps them inside the SQL string literal.
                    Dim Filter As String = " AND sn = '" & Input.Replace("'", "''") & "'"

                    Call Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs(Filter)

                    ' With 0 list records a new one is added, and with 1 the quantity is updated;
                    ' counts above 1 do neither but still go on to the refresh below.
                    Select Case TMP_DataSet.Tables("Eidos_On_Apografh").Rows.Count
                        Case 0
                            ' Εισαγωγή της εγγραφής στα raw data της λίστας με Nr01_Eidos_On_Apografh = 0
                            Call Fr_Add_New_Record_To_Apografh("Serial Number")

                        Case 1
                            '! (Διαδικασία προσθήκης ποσότητας ή επιστροφής πληροφοριών αν ήδη έχει απογραφεί)
                            '! Βάσει SN με Nr01_Eidos_On_Apografh = Nr01 από Eidos_On_Apografh.

                            Dim Nr01_Eidos_On_Apografh As Integer = CInt(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0)("ΜΚ Εγγραφής"))

                            ' A serial counts as one unit, so a record whose physical quantity is
                            ' already above 0 was counted before and is rejected; otherwise one
                            ' unit is added.
                            If CInt(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0)("Ποσότητα (Φυσικής Απογραφής)")) > 0 Then
                                Console.Beep(400, 800)
                                XtraMessageBox.Show(Me, "Έχετε ήδη απογράψει το Serial Number [" & Input & "]", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            Else
                                '! Η εγγραφή είναι "μαρκαρισμένη" αλλά δεν έχει απογραφεί.
                                Call Fr_Give_Posothta_And_Update_The_Record(Found_On_Type, Nr01_Eidos_On_Apografh)
                            End If

                    End Select

                    ' The record is queried again after the insert or update so Eidos_On_Apografh
                    ' holds its current values. The index returned by the dataset update is then
                    ' used to highlight it.
                    Call Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs(Filter)
                    If TMP_DataSet.Tables("Eidos_On_Apografh").Rows.Count > 0 Then
                        Dim dgvIndex As Integer = Fr_Enhmerwsh_Dataset_List_From_Eidos_On_Apografh()
                        Call Fr_Markarisma_Eggrafhs(dgvIndex)
                    End If

                    ' Leaving here stops the later search modes from running on the same input.
                    Exit Sub
                End If
            End If

            ' Barcode mode searches on i00.p01. If the first match tracks serial numbers (flag
            ' "1"), that record is highlighted and the scan is refused, so such items can only be
            ' counted by serial.
            If CHK_Search_Barcode.Checked Then
                Call Fr_Psakse_gia_Barcode_Or_Code("i00.p01", Input)

                If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count > 0 Then
                    If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Παρακολουθεί Serial Number").ToString = "1" Then
                        Call Fr_Markarisma_Eggrafhs(CInt(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("ΜΚ Εγγραφής")))
                        Console.Beep(400, 800)
                        XtraMessageBox.Show("Το επιλεγμένο είδος παρακολουθεί Serial Number. Θα πρέπει να απογράψετε με το Serial Number", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                ' Several barcode matches are ambiguous and fall through to the next mode; only a
                ' single match is handled.
                If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count = 1 Then
                    Found_On_Type = "Barcode"
                    Dim Filter As String = " AND mk_eidous = '" & TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("ΜΚ Είδους").ToString & "'"

                    Call Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs(Filter)

                    Select Case TMP_DataSet.Tables("Eidos_On_Apografh").Rows.Count
                        Case 0
                            ' Εισαγωγή της εγγραφής στα raw data της λίστας με Nr01_Eidos_On_Apografh = 0,
                            ' Π.χ όταν σκανάρουμε το 1ο αντικείμενο του ίδιου είδους.
                            Call Fr_Add_New_Record_To_Apografh("Barcode")

                        Case 1
                            Dim Nr01_Eidos_On_Apografh As Integer = CInt(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0)("ΜΚ Εγγραφής"))

                            ' Unlike the serial path, there is no "already counted" check here, so
                            ' each scan adds to the existing physical quantity.
                            Call Fr_Give_Posothta_And_Update_The_Record(Found_On_Type, Nr01_Eidos_On_Apografh)

                    End Select

                    Call Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs(Filter)
                    If TMP_DataSet.Tables("Eidos_On_Apografh").Rows.Count > 0 Then
                        Dim dgvIndex As Integer = Fr_Enhmerwsh_Dataset_List_From_Eidos_On_Apografh()
                        Call Fr_Markarisma_Eggrafhs(dgvIndex)
                    End If

                    Exit Sub
                End If
            End If

            ' Code mode repeats the barcode logic but searches on i00.pno.
            If CHK_Search_Code.Checked Then
                Call Fr_Psakse_gia_Barcode_Or_Code("i00.pno", Input)

                If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count > 0 Then
                    If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Παρακολουθεί Serial Number").ToString = "1" Then
                        Call Fr_Markarisma_Eggrafhs(CInt(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("ΜΚ Εγγραφής")))
                        Console.Beep(400, 800)
                        XtraMessageBox.Show("Το επιλεγμένο είδος παρακολουθεί Serial Number. Θα πρέπει να απογράψετε με το Serial Number", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count = 1 Then
                    Found_On_Type = "Code"
                    Dim Filter As String = " AND mk_eidous = '" & TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("ΜΚ Είδους").ToString & "'"

                    Call Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs(Filter)

                    Select Case TMP_DataSet.Tables("Eidos_On_Apografh").Rows.Count
                        Case 0
                            ' Εισαγωγή της εγγραφής στα raw data της λίστας με Nr01_Eidos_On_Apografh = 0,
                            ' Π.χ όταν σκανάρουμε το 1ο αντικείμενο του ίδιου είδους.
                            Call Fr_Add_New_Record_To_Apografh("Code")

                        Case 1
                            Dim Nr01_Eidos_On_Apografh As Integer = CInt(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0)("ΜΚ Εγγραφής"))

                            Call Fr_Give_Posothta_And_Update_The_Record(Found_On_Type, Nr01_Eidos_On_Apografh)

                    End Select

                    Call Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs(Filter)
                    If TMP_DataSet.Tables("Eidos_On_Apografh").Rows.Count > 0 Then
                        Dim dgvIndex As Integer = Fr_Enhmerwsh_Dataset_List_From_Eidos_On_Apografh()
                        Call Fr_Markarisma_Eggrafhs(dgvIndex)
                    End If

                    Exit Sub ' Εμφάνιση του είδους και έξοδος από την μέθοδο.
                End If
            End If

            ' List search is the fallback when no direct match ended the method. It shows a wait
            ' form, opens the search form modally and continues with the code or serial the user
            ' picked.
            If CHK_Search_ETC.Checked = True Then

                If Not SplashScreenManager1.IsSplashFormVisible Then
                    SplashScreenManager1.ShowWaitForm()
                End If

                SplashScreenManager1.SetWaitFormDescription("Αναζήτηση σε εξέλιξη...")
                ' DoEvents lets the wait form and the yellow status paint before the search form's
                ' loading starts.
                Application.DoEvents()

                TXT_Stoixeia_Eidous.Text = "Δεν Βρέθηκε -> Αναζήτηση σε Λίστα"
                TXT_Stoixeia_Eidous.BackColor = Color.Yellow

                Application.DoEvents()

                ' Εκκίνηση της φόρμας Apografh_Apothikhs_Search_Form
                Apografh_Apothikhs_Search_Form.Input_String = Input
                ' These values are set before Fr_Call_Me_Before_Load, which has to run before
                ' ShowDialog.
                Apografh_Apothikhs_Search_Form.Apografh_ID = Apografh_ID
                Apografh_Apothikhs_Search_Form.Mh_Apografomena = CHK_Search_Mh_Apografomena.Checked

                Call Apografh_Apothikhs_Search_Form.Fr_Call_Me_Before_Load()

                ' The wait form is closed before the modal dialog opens so it does not stay over
                ' it.
                If SplashScreenManager1.IsSplashFormVisible = True Then
                    SplashScreenManager1.CloseWaitForm()
                End If

                Console.Beep(500, 300)
                Console.Beep(500, 300)

                Apografh_Apothikhs_Search_Form.ShowDialog()

                ' The return values are read before Dispose below.
                Dim Filtered_PNO As String = Apografh_Apothikhs_Search_Form.Return_PNO
                Dim Filtered_MK As String = Apografh_Apothikhs_Search_Form.Return_MK
                Dim Filtered_SN As String = Apografh_Apothikhs_Search_Form.Return_SN

                ' A returned serial takes priority over the code. If both are empty, Input is ""
                ' and the method exits after the trace line is updated.
                Input = If(Filtered_SN = "", Filtered_PNO, Filtered_SN)

                TXT_Dedomena_Eisodou.Text &= " -> " & Input & If(Filtered_SN = "", " (Κωδικός από Λίστα)", " (SN από Λίστα)")

                ' Disposing the default form instance lets the next access to
                ' Apografh_Apothikhs_Search_Form create a fresh one with empty return values.
                Apografh_Apothikhs_Search_Form.Dispose()

                If Input = "" Then
                    Exit Sub
                End If

                ' A picked code gets the same serial-tracking refusal as the code mode, while a
                ' picked serial is searched as a serial.
                If Filtered_SN = "" Then
                    Call Fr_Psakse_gia_Barcode_Or_Code("i00.pno", Input)
                    If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count > 0 Then
                        If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Παρακολουθεί Serial Number").ToString = "1" Then
                            Call Fr_Markarisma_Eggrafhs(CInt(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("ΜΚ Εγγραφής")))
                            Console.Beep(400, 800)
                            XtraMessageBox.Show("Το επιλεγμένο είδος παρακολουθεί Serial Number. Θα πρέπει να απογράψετε με το Serial Number", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    End If
                Else
                    Call Fr_Psakse_gia_Serial(Input)
                End If

                ' Found_On_Type and the filter follow whichever of serial or code the user picked,
                ' so the insert and the update receive the right type.
                If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count = 1 Then
                    Found_On_Type = If(Filtered_SN = "", "Code", "Serial Number")
                    Dim Filter As String = If(Filtered_SN = "", " AND mk_eidous = '" & TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("ΜΚ Είδους").ToString & "'", " AND sn = '" & Input.Replace("'", "''") & "'")

                    Call Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs(Filter)

                    Select Case TMP_DataSet.Tables("Eidos_On_Apografh").Rows.Count
                        Case 0
                            ' Εισαγωγή της εγγραφής στα raw data της λίστας με Nr01_Eidos_On_Apografh = 0
                            Call Fr_Add_New_Record_To_Apografh(Found_On_Type)

                        Case 1
                            '! (Διαδικασία προσθήκης ποσότητας ή επιστροφής πληροφοριών αν ήδη έχει απογραφεί)
                            '! Βάσει SN με Nr01_Eidos_On_Apografh = Nr01 από Eidos_On_Apografh.

                            Dim Nr01_Eidos_On_Apografh As Integer = CInt(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0)("ΜΚ Εγγραφής"))

                            ' The "already counted" refusal applies only to a picked serial; a
                            ' picked code always goes on to add quantity.
                            If Filtered_SN <> "" AndAlso CInt(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0)("Ποσότητα (Φυσικής Απογραφής)")) > 0 Then
                                Console.Beep(400, 800)
                                XtraMessageBox.Show("Έχετε ήδη απογράψει το Serial Number [" & Input & "]", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            Call Fr_Give_Posothta_And_Update_The_Record(Found_On_Type, Nr01_Eidos_On_Apografh)

                    End Select

                    Call Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs(Filter)
                    If TMP_DataSet.Tables("Eidos_On_Apografh").Rows.Count > 0 Then
                        Dim dgvIndex As Integer = Fr_Enhmerwsh_Dataset_List_From_Eidos_On_Apografh()
                        Call Fr_Markarisma_Eggrafhs(dgvIndex)
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Eidos_Search_Click)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally runs on every exit, including each Exit Sub above. The input box therefore
            ' always regains focus with its text selected for the next scan, and any wait form is
            ' closed.
            TXT_Input.Focus()
            TXT_Input.SelectAll()
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Adds a quantity to the physical count of the record with this nr01 and recomputes its
    ''' difference from the warehouse quantity. Serial numbers always add 1, and other types ask for
    ''' the quantity through Fr_Posothta. It reads row 0 of Eidos_On_Apografh, so the caller must
    ''' have just loaded that record.
    ''' </summary>
    Private Sub Fr_Give_Posothta_And_Update_The_Record(Type As String, Nr01_Eidos_On_Apografh As Integer)

        Try
            Dim Input_Value As Double

            ' Λήψη ποσότητας ανάλογα με τον τύπο
            If Type = "Serial Number" Then
                Input_Value = 1
            Else
                Input_Value = Fr_Posothta()
            End If

            ' A quantity of 0 leaves silently without an update. Negative values pass this check
            ' and lower the count.
            If Input_Value = 0 Then Exit Sub

            '###################################
            'Εισαγωγή ποσότητας απογραφής
            '###################################
            Dim POS_Apothiki As Double = CDbl(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0)("Ποσότητα (Αποθήκης)"))
            ' Example: warehouse 10, old physical 4 and input 3 give new physical 7 and a
            ' difference of -3.
            Dim POS_Fysikh_Old As Double = CDbl(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0)("Ποσότητα (Φυσικής Απογραφής)"))
            Dim POS_Fysikh_New = Input_Value + POS_Fysikh_Old
            ' The subtraction is done in Decimal so 0.3 - 0.1 gives 0.2 rather than the Double
            ' result 0.19999999999999998. The UPDATE then writes both values with two decimals and
            ' a point separator. sxolia gets the old and new values with default formatting.
            Dim POS_Diafora As Double = CDec(POS_Fysikh_New) - CDec(POS_Apothiki) ' Θετικός ή αρνητικός αριθμός

            ' SQL update ποσότητας απογραφής.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh_eidh SET
                    pos_fysikh = '" & POS_Fysikh_New.ToString("F2", US_Culture.NumberFormat) & "', 
                    pos_diafora = '" & POS_Diafora.ToString("F2", US_Culture.NumberFormat) & "', 
                    sxolia = 'Τροποποίηση Ποσότητας / " & POS_Fysikh_Old & " => " & POS_Fysikh_New & "', " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & Nr01_Eidos_On_Apografh.ToString & "'")

            '#########################
            'Αποτελέσματα στα Results
            '#########################
            TXT_Katastash_1.Text = "Αλλαγή Ποσότητας"
            TXT_Katastash_1.BackColor = Color.LightGreen

            ' A positive quantity gets a "+ " prefix, so 3 shows as "+ 3,00"; a negative one keeps
            ' its own sign, so -2 shows as " -2,00".
            TXT_Katastash_2.Text = If(Input_Value > 0, "+ ", " ") & Input_Value.ToString("F2", GR_Culture.NumberFormat)
            TXT_Katastash_2.BackColor = Color.LightGreen

            ' The running total uses N2 with the current culture, unlike the GR_Culture line
            ' above.
            TXT_Katastash_3.Text = POS_Fysikh_New.ToString("N2")
            TXT_Katastash_3.BackColor = Color.LightGreen

            Console.Beep(1600, 250)

        Catch ex As Exception
            ' Errors are handled here and not rethrown, so the calling search still re-queries and
            ' highlights the record afterward.
            Console.Beep(400, 800)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Give_Posothta_And_Update_The_Record)." & vbNewLine &
                                  "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
