' Grid behaviour and list actions for an inventory count form built on the GV_List view of
' Grid_List. Cell styling paints cells red that still need attention. Double-click, Ctrl shortcuts
' and menu handlers each collect the selected row handles and then work row by row: loading an
' item into the entry panel, recording a zero count, reverting a count, or deleting the item. The
' revert and delete actions update the database, rewrite or remove the matching rows in the
' in-memory TMP_DataSet table "View_Main", and report progress in the TXT_Katastash boxes. They
' open the SplashScreenManager1 wait form, and every catch or finally closes it again if it is
' still visible.
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class Apografh_Apothikhs_Start_Online
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs for every painted cell, so it exits early for non-data rows (negative handles), hidden
    ''' columns and columns other than the three checked ones. Any conversion failure, such as a
    ''' null or non-numeric cell, is swallowed, so that cell keeps its default look.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            If e.RowHandle < 0 Then Exit Sub
            If e.Column.Visible = False Then Exit Sub
            ' Each Case below repeats one of these names, so this check only lets the method exit
            ' before the Select for every other column.
            If Not {"Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)", "Κόστος Τεμαχίου"}.Contains(e.Column.FieldName) Then Exit Sub
            Select Case e.Column.FieldName
                ' A non-zero difference is flagged. For example, -3.00 turns red and 0.00 keeps
                ' its default colour.
                Case "Ποσότητα (Διαφορά)"
                    If CType(e.CellValue, Double) = 0.0 Then Exit Sub
                    e.Appearance.BackColor = Color.Red
                ' A zero unit cost is flagged. Any other value, including a negative one, keeps
                ' its default colour.
                Case "Κόστος Τεμαχίου"
                    If CType(e.CellValue, Double) = 0.0 Then
                        e.Appearance.BackColor = Color.Red
                    End If
                ' The physical quantity cell is red until the row's "Έγινε Απογραφή Είδους" value
                ' reads exactly "1" as text. That column must exist in GV_List, and a null value
                ' lands in the catch, so no colour is set.
                Case "Ποσότητα (Φυσικής Απογραφής)"
                    If GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Έγινε Απογραφή Είδους")).ToString <> "1" Then
                        e.Appearance.BackColor = Color.Red
                    End If
            End Select
        Catch ex As Exception
            'Tip: Για περισότερες πληροφορίες σχετικά με την χρήση των εντολών Try Catch, ανατρέξτε στο σύνδεσμο 
            '     http://msdn.microsoft.com/en-us/library/0yd65esw.aspx
        End Try
    End Sub

    ''' <summary>
    ''' Uses a hit test so only double-clicks on a row or one of its cells open the item. Clicks on
    ''' headers or empty space do nothing. If the event args are not mouse args, EA is Nothing and
    ''' the exception is swallowed.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim EA As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim View As GridView = TryCast(sender, GridView)
            Dim info As GridHitInfo = View.CalcHitInfo(EA.Location)
            If info.InRow OrElse info.InRowCell Then
                OnApografh_ItemClick(Nothing, Nothing)
            End If
        Catch ex As Exception
            'Tip: Για περισότερες πληροφορίες σχετικά με την χρήση των εντολών Try Catch, ανατρέξτε στο σύνδεσμο 
            '     http://msdn.microsoft.com/en-us/library/0yd65esw.aspx            
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the form-level Copy_Headers_Enabled flag and the grid's clipboard header option in
    ''' step. The sender must be a DXMenuCheckItem, because the cast result is used without a null
    ''' check.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As System.Object, e As System.EventArgs)
        Dim Check_Item_Now As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If Check_Item_Now.Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Sets the copy mode on the focused view just before copying. The mode stays set afterwards,
    ''' so later copies use whichever mode was chosen last.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Tip: Για περισότερες πληροφορίες σχετικά με την χρήση των εντολών Try Catch, ανατρέξτε στο σύνδεσμο 
            '     http://msdn.microsoft.com/en-us/library/0yd65esw.aspx            
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain-text copy, but in Formatted mode, so the clipboard carries the grid's
    ''' display formatting.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Tip: Για περισότερες πληροφορίες σχετικά με την χρήση των εντολών Try Catch, ανατρέξτε στο σύνδεσμο 
            '     http://msdn.microsoft.com/en-us/library/0yd65esw.aspx                        
        End Try
    End Sub

    ''' <summary>
    ''' Shortcuts work only with Ctrl held: Ctrl+K cost, Ctrl+E revert, Ctrl+Delete delete, and
    ''' Ctrl+0 on either the main row or the numeric pad for a zero count. Other keys pass through
    ''' untouched.
    ''' </summary>
    Private Sub Grid_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid_List.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.K
                    OnSet_Kostos_ItemClick(Nothing, Nothing)
                Case Keys.E
                    Epanafora_Arxikhs_Posothtas()
                Case Keys.Delete
                    OnDelete_Eidos_ItemClick(Nothing, Nothing)
                Case Keys.D0, Keys.NumPad0
                    OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "0")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads the first selected item into the entry panel by filling TXT_Input with its code and
    ''' clicking the search button, the same path a typed code takes.
    ''' </summary>
    Private Sub OnApografh_ItemClick(sender As Object, e As EventArgs)

        ' The crop checkboxes are saved and cleared so the programmatic search runs with both off.
        ' The Finally block restores them even when the lookup throws.
        Dim Tmp_Crop_Add_State As Boolean = CHK_Crop_Add.Checked
        Dim Tmp_Crop_Remove_State As Boolean = CHK_Crop_Remove.Checked

        Try

            CHK_Crop_Add.Checked = False
            CHK_Crop_Remove.Checked = False

            ' Stays -1 when neither selection source yields a row, so nothing is loaded.
            Dim RowHandle As Int32 = -1
            ' Whole-row selection is checked first. Cell selection is used only when
            ' GetSelectedRows returns Nothing, and then the first cell's row is taken.
            If GV_List.GetSelectedRows IsNot Nothing Then
                RowHandle = GV_List.GetSelectedRows(0)
            ElseIf GV_List.GetSelectedCells IsNot Nothing Then
                RowHandle = GV_List.GetSelectedCells(0).RowHandle
            End If
            If RowHandle > -1 Then
                TXT_Input.Text = GV_List.GetRowCellValue(RowHandle, GV_List.Columns("Κωδικός Είδους")).ToString
                BTN_Eidos_Search.PerformClick()
                ' Set after the search so the input box records that the item came from the list.
                TXT_Dedomena_Eisodou.Text = "(Επιλογή από Λίστα)"
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Tip: Για περισότερες πληροφορίες σχετικά με την χρήση των εντολών Try Catch, ανατρέξτε στο σύνδεσμο 
            '     http://msdn.microsoft.com/en-us/library/0yd65esw.aspx                        
        Finally
            CHK_Crop_Add.Checked = Tmp_Crop_Add_State
            CHK_Crop_Remove.Checked = Tmp_Crop_Remove_State
        End Try

    End Sub

    ''' <summary>
    ''' Removing a count is the zero-count action under another menu entry.
    ''' </summary>
    Private Sub OnRemove_Posotha_Apografhs_ItemClick(sender As Object, e As EventArgs)
        OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "0")
    End Sub

    Private Sub OnEpannafora_Posotha_Apografhs_ItemClick(sender As Object, e As EventArgs)
        Epanafora_Arxikhs_Posothtas()
    End Sub

    ''' <summary>
    ''' Records a count of 0 for every selected row. Input boxes and result boxes are cleared first
    ''' so each row starts from an empty entry state.
    ''' </summary>
    Private Sub OnOrismos_Posotha_Apografhs_ItemClick(sender As Object, e As EventArgs, Input As String)

        Try

            TXT_Input.Text = ""
            TXT_Input_Crop.Text = ""
            Fr_Arxikopoihsh_Result_Textboxes()

            ' With cell selection, several cells can share a row. Handles are added only once, so
            ' cells on rows 5, 5 and 7 give the list [5, 7].
            Dim SelRowHandles_List As New List(Of Int32)
            'Επιλογή γραμμής από το πληκτρολόγιο 
            If GV_List.GetSelectedRows IsNot Nothing Then
                SelRowHandles_List = GV_List.GetSelectedRows.ToList
            ElseIf GV_List.GetSelectedCells IsNot Nothing Then
                For Each Item As DevExpress.XtraGrid.Views.Base.GridCell In GV_List.GetSelectedCells
                    If Not SelRowHandles_List.Contains(Item.RowHandle) Then SelRowHandles_List.Add(Item.RowHandle)
                Next
            End If

            ' Each row is looked up by code through the "i00.pno" search, then a record with
            ' quantity 0 is added. DoEvents lets the form repaint between rows.
            For X = 0 To SelRowHandles_List.Count - 1
                Fr_Psakse_gia_Barcode_Or_Code("i00.pno", GV_List.GetRowCellValue(SelRowHandles_List(X), GV_List.Columns("Κωδικός Είδους")).ToString)
                Fr_Add_New_Record_To_Apografh(0)
                Application.DoEvents()
            Next

        Catch ex As Exception

            ' Closes a wait form opened by any of the calls above, so an error message is never
            ' hidden behind it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnOrismos_Posotha_Apografhs_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Tip: Για περισότερες πληροφορίες σχετικά με την χρήση των εντολών Try Catch, ανατρέξτε στο σύνδεσμο 
            '     http://msdn.microsoft.com/en-us/library/0yd65esw.aspx                        

        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' Reverts counted rows: it resets the stored quantities in m0_apografh_eidh to the warehouse
    ''' figure with a zero physical count, then refreshes the grid row and status boxes. It asks
    ''' first and does nothing unless the answer is Yes.
    ''' </summary>
    Private Sub Epanafora_Arxikhs_Posothtas()

        Try

            If XtraMessageBox.Show("Θέλετε να ακυρώσετε τις απογραφικές κινήσεις των επιλεγμένων ειδών και να υπολογιστεί ξανά η ποσότητα αποθήκης ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Ποσοτήτων σε εξέλιξη...")

            TXT_Input.Text = ""
            TXT_Input_Crop.Text = ""
            Fr_Arxikopoihsh_Result_Textboxes()

            Dim SelRowHandles_List As New List(Of Int32)
            'Επιλογή γραμμής από το πληκτρολόγιο 
            If GV_List.GetSelectedRows IsNot Nothing Then
                SelRowHandles_List = GV_List.GetSelectedRows.ToList
            ElseIf GV_List.GetSelectedCells IsNot Nothing Then
                For Each Item As DevExpress.XtraGrid.Views.Base.GridCell In GV_List.GetSelectedCells
                    If Not SelRowHandles_List.Contains(Item.RowHandle) Then SelRowHandles_List.Add(Item.RowHandle)
                Next
            End If

            For X = 0 To SelRowHandles_List.Count - 1

                ' Rows whose count flag is "0" were never counted, so there is nothing to revert.
                If GV_List.GetRowCellValue(SelRowHandles_List(X), GV_List.Columns("Έγινε Απογραφή Είδους")).ToString = "0" Then Continue For

                Dim Map_State As Int32 = CType(GV_List.GetRowCellValue(SelRowHandles_List(X), GV_List.Columns("ΜΚ i01")), Int32)
                Dim Eidos_Code As String = GV_List.GetRowCellValue(SelRowHandles_List(X), GV_List.Columns("Κωδικός Είδους")).ToString
                Dim ID_Apografhs As Int32 = CType(GV_List.GetRowCellValue(SelRowHandles_List(X), GV_List.Columns("ΜΚ Εγγραφής")), Int32)

                ' A value of -1 means the row has no i01 record to move. The update below sets
                ' i01_nr01 back to '-1' for the same reason. A failed move skips the row, so its link
                ' and quantities stay as they are.
                If Map_State > -1 AndAlso Not Move_From_i01_To_Dels(Map_State) Then Continue For 'Move the item from Item_Master to Item_Delete_Master

                ' The next line reads Rows(0) of "Eidos_On_Pegasus", so it relies on this search
                ' leaving at least one row there for Eidos_Code.
                Fr_Psakse_gia_Barcode_Or_Code("i00.pno", Eidos_Code)
                Dim POS_PEGASOS As Double = TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Ποσότητα (Αποθήκης)")
                ' Values are written with US_Culture so the decimal separator is a point whatever
                ' the UI culture. A warehouse quantity of 12.5 stores '12.50', '0.00' and '-12.50'
                ' for the three quantities. The line before the helper call ends with a comma, so
                ' the text from GET_REM_For_ERP_Update must add at least one assignment and end
                ' without a comma for the statement to stay valid.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh_eidh SET 
pos_pegasus = '" & POS_PEGASOS.ToString("F2", US_Culture.NumberFormat) & "', 
pos_fysikh  = '" & 0.0.ToString("F2", US_Culture.NumberFormat) & "', 
pos_diafora = '" & (POS_PEGASOS * -1).ToString("F2", US_Culture.NumberFormat) & "', 
sxolia      = 'Επαναφορά Ποσότητας', 
Changed     = '0', 
finished    = '0', 
i01_nr01    = '-1', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & ID_Apografhs & "'")

                ' After this refresh, every row in "View_Main_Edited_Rows" is copied onto each
                ' "View_Main" row with the same record id. If there is more than one edited row,
                ' each overwrites the same target in turn, and the last one stays.
                Fr_Search_After_Add_Edit_GV_List(ID_Apografhs)

                For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    For Each results As DataRow In TMP_DataSet.Tables("View_Main").Select("[ΜΚ Εγγραφής] = " & ID_Apografhs)
                        Dim rowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(results)
                        If rowIndex >= 0 Then TMP_DataSet.Tables("View_Main").Rows(rowIndex).ItemArray = row.ItemArray
                    Next
                Next

                ' Status boxes show the result for the row just processed. Zeros are formatted
                ' with GR_Culture here, unlike the SQL values above.
                TXT_Katastash_1.Text = "Επαναφορά Ποσότητας"
                Fr_Markarisma_Eggrafhs(ID_Apografhs)
                TXT_Katastash_1.BackColor = Color.LightGreen

                TXT_Katastash_2.Text = 0.0.ToString("F2", GR_Culture.NumberFormat)
                TXT_Katastash_2.BackColor = Color.LightGreen

                TXT_Katastash_3.Text = 0.0.ToString("F2", GR_Culture.NumberFormat)
                TXT_Katastash_3.BackColor = Color.LightGreen
                Application.DoEvents()

            Next

        Catch ex As Exception

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Epanafora_Arxikhs_Posothtas)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Tip: Για περισότερες πληροφορίες σχετικά με την χρήση των εντολών Try Catch, ανατρέξτε στο σύνδεσμο 
            '     http://msdn.microsoft.com/en-us/library/0yd65esw.aspx

        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected items from the count list and the database. It exits when nothing is
    ''' selected and needs two Yes answers before changing anything.
    ''' </summary>
    Private Sub OnDelete_Eidos_ItemClick(sender As Object, e As EventArgs)

        Try

            TXT_Input.Text = ""
            TXT_Input_Crop.Text = ""
            Fr_Arxikopoihsh_Result_Textboxes()

            Dim SelRowHandles_List As New List(Of Int32)
            'Επιλογή γραμμής από το πληκτρολόγιο 
            If GV_List.GetSelectedRows IsNot Nothing Then
                SelRowHandles_List = GV_List.GetSelectedRows.ToList
            ElseIf GV_List.GetSelectedCells IsNot Nothing Then
                For Each Item As DevExpress.XtraGrid.Views.Base.GridCell In GV_List.GetSelectedCells
                    If Not SelRowHandles_List.Contains(Item.RowHandle) Then SelRowHandles_List.Add(Item.RowHandle)
                Next
            End If

            If SelRowHandles_List.Count = 0 Then Exit Sub

            If XtraMessageBox.Show("Θέλετε να διαγράψετε από την λίστα απογραφής τα επιλεγμένα είδη ?" & vbNewLine & vbNewLine &
                                   "Οι κινήσεις απογραφής των επιλεγμένων ειδών, θα διαγραφούν από το ERP με αποτέλεσμα οι ποσότητες να επιστρέψουν στις αρχικές τιμές.", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If XtraMessageBox.Show("Προσοχή. Η κίνηση είναι οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Διαγραφή Ειδών σε εξέλιξη...")

            ' Counts rows whose i01 move failed, so one summary message can be shown after the
            ' loop instead of stopping on the first failure.
            Dim Tmp_Error As Int32 = 0
            ' Rows are removed from View_Main inside this loop, and that can shift the row handles
            ' of rows after them. Sorting the selection and walking it from last to first keeps the
            ' handles still to be read pointing at the rows they were taken from.
            SelRowHandles_List.Sort()
            For X = SelRowHandles_List.Count - 1 To 0 Step -1

                TXT_Dedomena_Eisodou.Text = "(Επιλογή από Λίστα)"
                TXT_Stoixeia_Eidous.Text = GV_List.GetRowCellValue(SelRowHandles_List(X), GV_List.Columns("Περιγραφή")).ToString

                Dim Map_State As Int32 = CType(GV_List.GetRowCellValue(SelRowHandles_List(X), GV_List.Columns("ΜΚ i01")), Int32)
                Dim ID_Apografhs As Int32 = CType(GV_List.GetRowCellValue(SelRowHandles_List(X), GV_List.Columns("ΜΚ Εγγραφής")), Int32)
                ' The DataTable index is found by record id before any change. Select(...)(0)
                ' requires exactly such a row in "View_Main", or the catch below ends the whole
                ' loop.
                Dim MK_Index_Table_View_Main As Int32 = TMP_DataSet.Tables("View_Main").Rows.IndexOf(TMP_DataSet.Tables("View_Main").Select("[ΜΚ Εγγραφής]='" & ID_Apografhs & "'")(0))

                ' The database row and the in-memory row are removed only after the move succeeds.
                ' On failure the row stays in both, and a note is written to its sxolia column.
                If Move_From_i01_To_Dels(Map_State) Then 'Move the item from Item_Master to Item_Delete_Master
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_apografh_eidh WHERE nr01 = '" & ID_Apografhs & "'")
                    Dim Selected_Row As DataRow = TMP_DataSet.Tables("View_Main").Rows(MK_Index_Table_View_Main)
                    ' Removing by the DataRow found above keeps the removal tied to this record
                    ' id, even though earlier removals changed the table's indexes.
                    TMP_DataSet.Tables("View_Main").Rows.Remove(Selected_Row)
                    TXT_Stoixeia_Eidous.BackColor = Color.LightGreen

                    TXT_Katastash_1.Text = "Διαγραφή Είδους"
                    TXT_Katastash_1.BackColor = Color.LightGreen
                    TXT_Katastash_2.Text = "-"
                    TXT_Katastash_3.Text = "-"
                Else
                    Tmp_Error += 1
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh_eidh SET sxolia = 'Αδύνατη Διαγραφή / Πρόβλημα μεταφοράς i01 -> i01_dels' WHERE nr01 = '" & ID_Apografhs & "'")
                End If

            Next

            ' The wait form is closed before the message box so the warning is visible. Rows that
            ' succeeded stay deleted either way.
            If Tmp_Error > 0 Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnDelete_Posotha_Apografhs_ItemClick)." & vbNewLine & "Σφάλμα: Αδύνατη διαγραφή κάποιων εγγραφών. Εξετάστε τα σφάλματα που έχουν καταγραφεί στα χόλια των εγγραφών και ενημερώστε τον κατασκευαστή!!", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                'Tip: Για περισότερες πληροφορίες σχετικά με την χρήση των εντολών Try Catch, ανατρέξτε στο σύνδεσμο 
                '     http://msdn.microsoft.com/en-us/library/0yd65esw.aspx                        
            End If

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnDelete_Posotha_Apografhs_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Tip: Για περισότερες πληροφορίες σχετικά με την χρήση των εντολών Try Catch, ανατρέξτε στο σύνδεσμο 
            '     http://msdn.microsoft.com/en-us/library/0yd65esw.aspx                        
        End Try

    End Sub


End Class
