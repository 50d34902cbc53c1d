' Handles two actions on a warehouse inventory form: changing the unit cost of the focused grid
' row, and finding an item from typed or scanned text. The cost change reads a value from a
' numeric input box and writes it with a concatenated UPDATE statement. It then refreshes only
' that record and copies the edited row back into the cached main table. The search trims the
' input and can strip or add a configured prefix or suffix. It then runs barcode, code and list
' lookups in that order, each only if its checkbox is ticked. Both actions first clear the result
' text boxes and report status through them and through beeps.
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.Utils
Imports DevExpress.XtraGrid

Partial Public Class Apografh_Apothikhs_Start_Online
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows an input box prefilled with the focused row's current unit cost. A Nothing result from
    ''' the box ends the method without any change.
    ''' </summary>
    Private Sub OnSet_Kostos_ItemClick(sender As Object, e As EventArgs)

        Try
            Fr_Arxikopoihsh_Result_Textboxes()
            Dim DX_Input_Box As DevExpress.XtraEditors.XtraInputBoxArgs
            DX_Input_Box = New DevExpress.XtraEditors.XtraInputBoxArgs
            DX_Input_Box.Caption = "Αλλαγή Κόστους"
            DX_Input_Box.Prompt = "Euro"
            DX_Input_Box.DefaultButtonIndex = 2
            AddHandler DX_Input_Box.Showing, AddressOf Args_Showing
            Dim Num_Spin As New DevExpress.XtraEditors.SpinEdit()   ' declare a SpinEdit
            Num_Spin.Properties.Mask.EditMask = "f2"
            ' The spin editor is limited to the range 0 to 1,000,000 with two decimals, and the
            ' mask stores the value as a Double.
            Num_Spin.Properties.MinValue = 0
            Num_Spin.Properties.MaxValue = 1000000
            Num_Spin.Properties.DisplayFormat.FormatType = FormatType.Numeric
            Num_Spin.Properties.DisplayFormat.FormatString = "####,0.00 €"
            Num_Spin.Properties.MaskSettings.Configure(Of MaskSettings.Numeric)(Sub(settings)
                                                                                    settings.MaskExpression = "####,0.00 €"
                                                                                    settings.ValueType = GetType(Double)
                                                                                End Sub)
            DX_Input_Box.Editor = Num_Spin
            ' If the cost cell is Nothing, this ToString throws, and the Catch below reports the
            ' error.
            DX_Input_Box.DefaultResponse = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Κόστος Τεμαχίου")).ToString
            Dim DX_Input_Box_Result = DevExpress.XtraEditors.XtraInputBox.Show(DX_Input_Box)

            If DX_Input_Box_Result Is Nothing Then
                Exit Sub
            End If
            ' The value is read from the editor itself, not from the returned result, and CDbl
            ' parses it with the current culture.
            Dim Result_Value As Double = CDbl(DX_Input_Box.Editor.EditValue.ToString)
            ' This negative check guards the value a second time, on top of the spin editor's
            ' MinValue.
            If Result_Value < 0 Then
                Console.Beep(400, 800)
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν επιτρέπονται αρνητικές ποσότητες.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The cost column gets US formatting and the comment column gets Greek formatting, so
            ' 12.5 is stored as '12.50' and commented as '12,50'. The row is matched on nr01 equal
            ' to the grid's record key, and the GET_REM_For_ERP_Update text is placed inside the
            ' SET list.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh_eidh SET
                    kostos = '" & Result_Value.ToString("F2", US_Culture.NumberFormat) & "', 
                    sxolia = 'Αλλαγή Κόστους => " & Result_Value.ToString("F2", GR_Culture.NumberFormat) & "', " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("ΜΚ Εγγραφής")).ToString & "'")
            TXT_Dedomena_Eisodou.Text = "(Επιλογή από Λίστα)"
            TXT_Stoixeia_Eidous.Text = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Περιγραφή")).ToString
            TXT_Stoixeia_Eidous.BackColor = System.Drawing.Color.LightGreen
            TXT_Katastash_1.Text = "Αλλαγή Κόστους"
            TXT_Katastash_1.BackColor = System.Drawing.Color.LightGreen
            ' The old cost is read from the grid before the refresh below, so this line shows
            ' previous => new, for example 10.00€ => 12,50€.
            TXT_Katastash_2.Text = CDbl(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Κόστος Τεμαχίου"))).ToString("N2") & "€  =>  " & Result_Value.ToString("F2", GR_Culture.NumberFormat) & "€"
            TXT_Katastash_2.BackColor = System.Drawing.Color.LightGreen
            ' Ανανεώνει ΜΟΝΟ Αυτή την εγγραφή
            Dim MK_Grammhs_Read As Integer = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("ΜΚ Εγγραφής")).ToString)
            Fr_Search_After_Add_Edit_GV_List(MK_Grammhs_Read)

            ' Every row in View_Main_Edited_Rows overwrites all View_Main rows with the same key
            ' through ItemArray, which needs the two tables to have the same column order. If
            ' several edited rows exist, the last one copied wins.
            For Each Grammh_Tropop As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                Dim Rows_Apo_TMP() As DataRow = TMP_DataSet.Tables("View_Main").Select("[ΜΚ Εγγραφής] = " & MK_Grammhs_Read)
                For Each Grammh_Main As DataRow In Rows_Apo_TMP
                    ' IndexOf returns -1 for a row not in the collection, and the check skips that
                    ' case.
                    Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(Grammh_Main)
                    If RowIndex >= 0 Then TMP_DataSet.Tables("View_Main").Rows(RowIndex).ItemArray = Grammh_Tropop.ItemArray
                Next
            Next

            ' A short high beep signals that the update succeeded.
            Console.Beep(1600, 250)
        Catch ex As Exception
            Console.Beep(400, 800)
            ' The wait form is closed here in case an error happened while it was showing.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnSet_Kostos_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Restores every result box to empty text on a light grey (240,240,240) background, and resets
    ''' the location box to "-".
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_Result_Textboxes()
        ' Arxikopoihsh TextBoxes
        TXT_Dedomena_Eisodou.Text = ""
        TXT_Stoixeia_Eidous.Text = ""
        TXT_Stoixeia_Eidous.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        TXT_Info_Pos_Apothikh.Text = "-"
        TXT_Katastash_1.Text = ""
        TXT_Katastash_1.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        TXT_Katastash_2.Text = ""
        TXT_Katastash_2.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        TXT_Katastash_3.Text = ""
        TXT_Katastash_3.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
    End Sub

    ''' <summary>
    ''' Checks the minimum length both before and after the prefix and suffix changes, then runs the
    ''' enabled lookups in a fixed order.
    ''' </summary>
    Private Sub BTN_Eidos_Search_Click(sender As Object, e As EventArgs) Handles BTN_Eidos_Search.Click

        Try
            ' A trimmed working copy is used, and the raw TXT_Input.Text stays unchanged for the
            ' comparison further down.
            Dim String_Eisagwghs As String = TXT_Input.Text.Trim
            Fr_Arxikopoihsh_Result_Textboxes()
            If String_Eisagwghs.Length < 3 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Για την Αναζήτηση απαιτείται λεκτικό από 3 χαρκτήρες και άνω.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                TXT_Dedomena_Eisodou.Text = "Λεκτικό = " & TXT_Input.Text
                If CHK_Crop_Remove.Checked = True Then
                    ' The removal length comes from the configured removal text, so an empty
                    ' EditValue gives length 0 and nothing is stripped.
                    Dim Arithmos_Xaraxtirwn As Integer = TXT_Crop_Remove.EditValue.ToString.Length
                    ' When the input is shorter than the removal text, only a message appears; the
                    ' search still continues with the uncropped input.
                    If String_Eisagwghs.Length >= Arithmos_Xaraxtirwn Then
                        Select Case COMBO_Crop_Remove.EditValue.ToString
                            Case "Πρόθεμα"
                                ' With prefix "ABC", the input "ABC12345" becomes "12345"; the
                                ' text is removed only on an exact, case-sensitive match.
                                If String_Eisagwghs.Substring(0, Arithmos_Xaraxtirwn) = TXT_Crop_Remove.EditValue.ToString Then
                                    String_Eisagwghs = String_Eisagwghs.Substring(Arithmos_Xaraxtirwn, String_Eisagwghs.Length - Arithmos_Xaraxtirwn)
                                    TXT_Dedomena_Eisodou.Text &= " -> " & String_Eisagwghs
                                End If
                            Case "Επίθεμα"
                                ' With suffix "-X", the input "1234-X" becomes "1234".
                                If String_Eisagwghs.Substring(String_Eisagwghs.Length - Arithmos_Xaraxtirwn, Arithmos_Xaraxtirwn) = TXT_Crop_Remove.EditValue.ToString Then
                                    String_Eisagwghs = String_Eisagwghs.Substring(0, String_Eisagwghs.Length - Arithmos_Xaraxtirwn)
                                    TXT_Dedomena_Eisodou.Text &= " -> " & String_Eisagwghs
                                End If
                            Case Else
                        End Select
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Το λεκτικό που ορίσατε για αυτόματη αφαίρεση έχει μικρότερο πλήθος χαρακτήρων από το λεκτικό αναζήτησης.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
                ' Adding happens only when the add text is non-empty; for example, prefix "00"
                ' turns "123" into "00123".
                If CHK_Crop_Add.Checked = True AndAlso TXT_Crop_Add.EditValue.ToString.Length > 0 Then
                    Select Case COMBO_Crop_Add.EditValue.ToString
                        Case "Πρόθεμα"
                            String_Eisagwghs = TXT_Crop_Add.EditValue.ToString & String_Eisagwghs
                        Case "Επίθεμα"
                            String_Eisagwghs &= TXT_Crop_Add.EditValue.ToString
                        Case Else
                    End Select
                    TXT_Dedomena_Eisodou.Text &= " -> " & String_Eisagwghs
                End If
                String_Eisagwghs = String_Eisagwghs.Trim
                ' The crop box stays empty when the final string equals the raw input. Input that
                ' only had surrounding spaces still shows here, because the comparison uses the
                ' untrimmed text.
                TXT_Input_Crop.Text = If(String_Eisagwghs = TXT_Input.Text, "", String_Eisagwghs)
                ' The length is checked again because stripping can bring a valid input below 3
                ' characters.
                If String_Eisagwghs.Length < 3 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Για την Αναζήτηση απαιτείται λεκτικό από 3 χαρκτήρες και άνω." & " Το λεκτικό που προκύπτει από την αυτόματη αφαίρεση είναι μικρότερο.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    If CHK_Search_Barcode.Checked = True Then
                        ' A barcode lookup runs first. A "Stop" answer from the add routine ends
                        ' the search; any other answer falls through to the code lookup.
                        Fr_Psakse_gia_Barcode_Or_Code("i00.p01", String_Eisagwghs)
                        If Fr_Add_New_Record_To_Apografh(-1) = "Stop" Then Exit Sub
                    End If
                    If CHK_Search_Code.Checked = True Then
                        ' The second lookup uses the same text against the item code column.
                        Fr_Psakse_gia_Barcode_Or_Code("i00.pno", String_Eisagwghs)
                        If Fr_Add_New_Record_To_Apografh(-1) = "Stop" Then Exit Sub
                    End If
                    If CHK_Search_ETC.Checked = True Then
                        ' The wait form and the yellow "not found" status are shown. DoEvents lets
                        ' them paint before the blocking list search starts.
                        If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
                        SplashScreenManager1.SetWaitFormDescription("Αναζήτηση σε εξέλιξη...")
                        Windows.Forms.Application.DoEvents()
                        TXT_Stoixeia_Eidous.Text = "Δεν Βρέθηκε" & " -> " & "Αναζήτηση σε Λίστα"
                        TXT_Stoixeia_Eidous.BackColor = System.Drawing.Color.Yellow
                        Windows.Forms.Application.DoEvents()
                        ' The search form's inputs are set before Fr_Call_Me_Before_Load, which
                        ' runs before the form is shown as a dialog.
                        Apografh_Apothikhs_Search_Form.Input_String = String_Eisagwghs
                        Apografh_Apothikhs_Search_Form.Apografh_ID = Me.Apografh_ID
                        Apografh_Apothikhs_Search_Form.Mh_Apografomena = CHK_Search_Mh_Apografomena.Checked
                        Apografh_Apothikhs_Search_Form.Fr_Call_Me_Before_Load()
                        Console.Beep(500, 300)
                        Console.Beep(500, 300)
                        If SplashScreenManager1.IsSplashFormVisible Then
                            SplashScreenManager1.CloseWaitForm()
                        End If
                        Apografh_Apothikhs_Search_Form.ShowDialog()
                        ' Return_PNO is read before Dispose, and an empty value means no item was
                        ' chosen from the list.
                        String_Eisagwghs = Apografh_Apothikhs_Search_Form.Return_PNO
                        Apografh_Apothikhs_Search_Form.Dispose()
                        If String_Eisagwghs = "" Then Exit Sub
                        TXT_Dedomena_Eisodou.Text &= " -> " & String_Eisagwghs & " " & "(Κωδικός από Λίστα)"
                        ' The item code picked from the list is looked up as a code, and the
                        ' method always ends after this branch.
                        Fr_Psakse_gia_Barcode_Or_Code("i00.pno", String_Eisagwghs)
                        If Fr_Add_New_Record_To_Apografh(-1) = "Stop" Then Exit Sub
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any error closes a visible wait form before the message, so it does not stay over
            ' the dialog.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Eidos_Search_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally runs even after Exit Sub and leaves the input focused and selected, so the
            ' next scan replaces the old text.
            TXT_Input.Focus()
            TXT_Input.SelectAll()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

End Class
