' Handles the grid of counted items: it colours cells that need attention, copies the selection to
' the clipboard, maps keyboard shortcuts to actions, loads a selected row into the search input,
' and changes or deletes the counted quantity of the selected rows. Rows are picked from GV_List's
' selected rows, or else from its selected cells, and each one is found again in the DataTable
' "View_Main" of TMP_DataSet by its "ΜΚ Εγγραφής" value. Each change is written to the database
' first, then copied into "View_Main" so the grid shows it without a reload. The result textboxes
' (TXT_Katastash_1..3, TXT_Stoixeia_Eidous) end up showing the last row handled.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraBars.Controls
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraExport
Imports DevExpress.Export
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Tile
Imports DevExpress.XtraGrid

Partial Public Class Apografh_Apothikhs_start

    Inherits DevExpress.XtraEditors.XtraForm

    ' Main Data

#Region "Form Initialization"

#End Region

#Region "Table - Row Coloring"
    ''' <summary>
    ''' Paints a cell red in three cases only: "Ποσότητα (Διαφορά)" is not zero, "Κόστος Τεμαχίου"
    ''' is zero, or "Ποσότητα (Φυσικής Απογραφής)" is zero. Any conversion error, such as CDbl on a
    ''' DBNull value, is swallowed, so that cell keeps its default look.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            ' DevExpress uses negative row handles for rows that are not data rows, such as group
            ' rows, so those rows are never coloured.
            If e.RowHandle < 0 Then Exit Sub
            If Not e.Column.Visible Then Exit Sub
            ' Returns early on every other column so that only these three field names reach the
            ' Select Case.
            If Not {"Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)", "Κόστος Τεμαχίου"}.Contains(e.Column.FieldName) Then Exit Sub

            Select Case e.Column.FieldName
                Case "Ποσότητα (Διαφορά)"
                    ' Any non-zero difference is coloured, in either direction: 2 and -1 both turn
                    ' red, while 0 keeps the default colour.
                    If CDbl(e.CellValue) <> 0 Then
                        e.Appearance.BackColor = Color.Red
                    End If
                Case "Κόστος Τεμαχίου"
                    If CDbl(e.CellValue) = 0 Then
                        e.Appearance.BackColor = Color.Red
                    End If
                Case "Ποσότητα (Φυσικής Απογραφής)"
                    If CDbl(e.CellValue) = 0 Then
                        e.Appearance.BackColor = Color.Red
                    End If
            End Select

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the clicked row only when the double-click lands on a row or a row cell; clicks on
    ''' headers or empty space do nothing. Any error, including a failed cast of the event args, is
    ''' swallowed.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim EventLocation As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
            ' The location comes from the DXMouseEventArgs cast above and is hit-tested against
            ' the sending GridView.
            Dim Hit_Grid As GridHitInfo = (TryCast(sender, GridView)).CalcHitInfo(EventLocation.Location)
            If Hit_Grid.InRow OrElse Hit_Grid.InRowCell Then
                Call OnApografh_ItemClick(Nothing, Nothing)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Table - Mouse Right Click Menu"
    ''' <summary>
    ''' Keeps the Copy_Headers_Enabled flag and the grid's CopyColumnHeaders option in step, so
    ''' later copies include headers exactly when the menu item is checked.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub
    ''' <summary>
    ''' Sets the clipboard mode before every copy, because the formatted-copy handler changes the
    ''' same view option and that mode would otherwise still be in force.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' TryCast gives Nothing when the focused view is not a GridView; the next line then
            ' throws, and the Catch shows the error message.
            Dim GV As GridView = TryCast(Grid_List.FocusedView, GridView)
            GV.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            GV.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." + vbNewLine +
                                    "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the plain-text copy, but with the Formatted mode, so the clipboard receives the
    ''' grid's formatted output.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim GV As GridView = TryCast(Grid_List.FocusedView, GridView)
            GV.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            GV.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." + vbNewLine +
                                    "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Table - KeyDown Management"
    ''' <summary>
    ''' With Ctrl held, a digit sets the counted quantity of every selected row to that digit, Add
    ''' or Up adds one, Subtract or Down takes one away, Delete removes the rows, and K calls
    ''' OnSet_Kostos_ItemClick. Without Ctrl, only Enter is handled.
    ''' </summary>
    Private Sub Grid_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid_List.KeyDown

        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.D0, Keys.NumPad0
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "0")
                Case Keys.D1, Keys.NumPad1
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "1")
                Case Keys.D2, Keys.NumPad2
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "2")
                Case Keys.D3, Keys.NumPad3
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "3")
                Case Keys.D4, Keys.NumPad4
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "4")
                Case Keys.D5, Keys.NumPad5
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "5")
                Case Keys.D6, Keys.NumPad6
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "6")
                Case Keys.D7, Keys.NumPad7
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "7")
                Case Keys.D8, Keys.NumPad8
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "8")
                Case Keys.D9, Keys.NumPad9
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "9")
                ' Ctrl+Up and Ctrl+Down are arrow-key aliases for the same +1 and -1 steps.
                Case Keys.Add, Keys.Up
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "+")
                Case Keys.Subtract, Keys.Down
                    Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "-")
                Case Keys.Delete
                    Call OnDelete_Eidos_ItemClick(Nothing, Nothing)
                Case Keys.K
                    Call OnSet_Kostos_ItemClick(Nothing, Nothing)
            End Select
        End If

        If e.Control = False Then
            Select Case e.KeyCode
                Case Keys.Enter
                    Call OnApografh_ItemClick(Nothing, Nothing)
                    ' Focus goes back to the grid after the search runs, so the next shortcut
                    ' reaches this KeyDown handler again.
                    Grid_List.Focus()
            End Select
        End If
    End Sub

#End Region

#Region "Table - Open Item"
    ''' <summary>
    ''' Loads the first selected row into the search: the row's serial number, or its item code when
    ''' the serial is empty, goes into TXT_Input, and the search button is clicked. The two CHK_Crop
    ''' checkboxes are cleared for that search, and Finally restores the user's choices even if an
    ''' error occurs.
    ''' </summary>
    Private Sub OnApografh_ItemClick(sender As Object, e As EventArgs)
        Dim ChkOption_1 As Boolean = CHK_Crop_Add.Checked
        Dim ChkOption_2 As Boolean = CHK_Crop_Remove.Checked
        Try
            CHK_Crop_Add.Checked = False
            CHK_Crop_Remove.Checked = False

            Dim SelectedRowIndex As Integer = -1
            ' Selected rows take precedence over selected cells, and only the first entry is used,
            ' even when several rows are selected.
            If GV_List.GetSelectedRows IsNot Nothing Then
                SelectedRowIndex = GV_List.GetSelectedRows()(0)
            ElseIf GV_List.GetSelectedCells IsNot Nothing Then
                SelectedRowIndex = GV_List.GetSelectedCells()(0).RowHandle
            End If

            If SelectedRowIndex > -1 Then
                ' For example, a row with an empty "Serial Number" and an item code puts the item
                ' code in TXT_Input; a row with a serial puts the serial there instead.
                TXT_Input.Text = If(GV_List.GetRowCellValue(SelectedRowIndex, GV_List.Columns("Serial Number")).ToString <> "", GV_List.GetRowCellValue(SelectedRowIndex, GV_List.Columns("Serial Number")).ToString, GV_List.GetRowCellValue(SelectedRowIndex, GV_List.Columns("Κωδικός Είδους")).ToString)
                BTN_Eidos_Search.PerformClick()
                ' Marks the input source as a pick from the list, after the search has run.
                TXT_Dedomena_Eisodou.Text = "(Επιλογή από Λίστα)"
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." + vbNewLine +
                                    "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            CHK_Crop_Add.Checked = ChkOption_1
            CHK_Crop_Remove.Checked = ChkOption_2
        End Try
    End Sub

#End Region

#Region "Table - Edit Item"
    ''' <summary>
    ''' Shortcut that sets the counted quantity of the selected rows to zero. As a decrease, it is
    ''' subject to the Chk_Allow_Negative check.
    ''' </summary>
    Private Sub OnRemove_Posotha_Apografhs_ItemClick(sender As Object, e As EventArgs)
        Call OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "0")
    End Sub
    ''' <summary>
    ''' Applies Input to each distinct selected row. A numeric Input sets the quantity outright, "+"
    ''' and "-" move it by one from the current value, and "" negates it. A row is skipped if the
    ''' result is negative, unchanged, a decrease while Chk_Allow_Negative is off, or above 1 on a
    ''' row that has a serial number. Each remaining row is updated in the database, its user times
    ''' are read back, and the change is mirrored into "View_Main".
    ''' </summary>
    Private Sub OnOrismos_Posotha_Apografhs_ItemClick(sender As Object, e As EventArgs, Input As String)
        Try
            TXT_Input.Text = ""
            TXT_Input_Crop.Text = ""

            Dim SelectedRowsIndex As List(Of Integer) = New List(Of Integer)

            ' When only cells are selected, their row handles are collected without duplicates, so
            ' a row with three selected cells is processed once.
            If GV_List.GetSelectedRows IsNot Nothing Then
                SelectedRowsIndex = GV_List.GetSelectedRows.ToList
            ElseIf GV_List.GetSelectedCells IsNot Nothing Then
                Dim GridCells() As GridCell = GV_List.GetSelectedCells
                For i = 0 To GridCells.Count - 1 Step 1
                    If SelectedRowsIndex.Contains(GridCells(i).RowHandle) = False Then
                        SelectedRowsIndex.Add(GridCells(i).RowHandle)
                    End If
                Next
            End If

            ' The result textboxes are reset at the start of each pass, so after the loop they
            ' describe only the last row that was changed.
            For i = 0 To SelectedRowsIndex.Count - 1 Step 1

                ' Initialize Result Textboxes
                Call Fr_Arxikopoihsh_Result_Textboxes()

                ' Init Variables
                Dim Posotita_Fysikhs_Aporgafhs_Old As Double = GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("Ποσότητα (Φυσικής Απογραφής)"))
                ' Examples with an old value of 3: "+" gives 4, "-" gives 2, and "7" gives 7.
                Dim Posotita_Fysikhs_Aporgafhs_New As Double = 0
                If IsNumeric(Input) Then
                    Posotita_Fysikhs_Aporgafhs_New = CDbl(Input)
                Else
                    If Input = "+" Then Posotita_Fysikhs_Aporgafhs_New = Posotita_Fysikhs_Aporgafhs_Old + 1
                    If Input = "-" Then Posotita_Fysikhs_Aporgafhs_New = Posotita_Fysikhs_Aporgafhs_Old - 1
                    If Input = "" Then Posotita_Fysikhs_Aporgafhs_New = -Posotita_Fysikhs_Aporgafhs_Old
                End If

                ' Check if Quantity is negative
                If Posotita_Fysikhs_Aporgafhs_New < 0 Then
                    ' Jumping to the label just before Next skips only this row; the loop goes on
                    ' to the next selected row.
                    GoTo Cancel_This_Quantity_Set
                End If

                ' Check if Quantity changes
                If Posotita_Fysikhs_Aporgafhs_New = Posotita_Fysikhs_Aporgafhs_Old Then
                    ' For example, pressing Ctrl+2 on a row that already holds 2 writes nothing,
                    ' plays no beep and leaves the status unchanged.
                    GoTo Cancel_This_Quantity_Set
                End If

                ' Check if Negatives are allowed
                If Posotita_Fysikhs_Aporgafhs_New < Posotita_Fysikhs_Aporgafhs_Old Then
                    ' Every decrease needs this option, for example "-" taking 3 to 2 or "0" on a
                    ' row holding 4. The message is shown once per refused row and names that
                    ' row's "Περιγραφή".
                    If Chk_Allow_Negative.Checked = False Then
                        XtraMessageBox.Show(Me, "Η μείωση ποσότητας (χρήση αρνητικών τιμών) είναι απενεργοποιημένη. Για να χρησιμοποιήσετε αρνητικές τιμές, ενεργοποιείστε την αντίστοιχη επιλογή." + vbNewLine + vbNewLine +
                                            "Ακύρωση εντολής για το είδος: " + GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("Περιγραφή")).ToString, "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        GoTo Cancel_This_Quantity_Set
                    End If
                End If

                ' Check if Item has any Serials and Quantity change >1
                If Posotita_Fysikhs_Aporgafhs_New > 1 AndAlso GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("Serial Number")).ToString <> "" Then
                    ' Not Allowed
                    GoTo Cancel_This_Quantity_Set
                End If

                ' Set Quantity
                Dim Current_Warehouse_Quantity As Double = GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("Ποσότητα (Αποθήκης)"))

                ' Marks the input source as a pick from the list, as OnApografh_ItemClick does.
                TXT_Dedomena_Eisodou.Text = "(Επιλογή από Λίστα)"
                Dim CurrentItem_SN As String = GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("Serial Number")).ToString

                ' Item Info
                TXT_Stoixeia_Eidous.BackColor = Color.LightGreen
                ' Shows the description alone, or the description followed by " / SN: " and the
                ' serial when the row has one.
                TXT_Stoixeia_Eidous.Text = GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("Περιγραφή")).ToString + If(CurrentItem_SN <> "", " / SN: " + CurrentItem_SN, "")

                ' Details
                TXT_Info_Pos_Apothikh.Text = Current_Warehouse_Quantity.ToString("F2", Me.GR_Culture.NumberFormat)
                ' Display values use GR_Culture, while the SQL text below uses US_Culture, so the
                ' database always receives a point as the decimal separator.
                TXT_Info_Pos_Fysikh.Text = Posotita_Fysikhs_Aporgafhs_Old.ToString("F2", Me.GR_Culture.NumberFormat)

                ' MK Eggrafhs
                Dim MK_Eggrafhs As Integer = CInt(GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("ΜΚ Εγγραφής")))
                ' The grid row handle can differ from the DataTable index once the grid is sorted
                ' or filtered, so the row is found by its "ΜΚ Εγγραφής" key. If Select finds no
                ' match, indexing (0) throws, and the Catch ends the whole run.
                Dim MK_Index_Table_View_Main As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(TMP_DataSet.Tables("View_Main").Select("[ΜΚ Εγγραφής]='" + CStr(MK_Eggrafhs) + "'")(0))
                ' Difference = new counted quantity − warehouse quantity. For example, 5 counted
                ' against 7 in stock gives -2, which is stored as "-2.00" and turns the cell red.
                Dim Posotita_Diafora As Double = Posotita_Fysikhs_Aporgafhs_New - Current_Warehouse_Quantity

                ' Database Query (Update)
                Call DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh_eidh SET
                    pos_fysikh = '" + Posotita_Fysikhs_Aporgafhs_New.ToString("F2", Me.US_Culture.NumberFormat) + "', 
                    pos_diafora = '" + Posotita_Diafora.ToString("F2", Me.US_Culture.NumberFormat) + "', 
                    sxolia = 'Ορισμός Ποσότητας / " + Posotita_Fysikhs_Aporgafhs_Old.ToString + " => " + Posotita_Fysikhs_Aporgafhs_New.ToString + "', " + GET_REM_For_ERP_Update() + " WHERE nr01 = '" + MK_Eggrafhs.ToString + "'")

                ' Database Query (UserTimes)
                Dim SQL_Query As String = "SELECT
                        CAST(CONCAT(m0_apografh_eidh.remfdate, ' ', m0_apografh_eidh.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
				        m0_apografh_eidh.remfuser												    AS `Χρήστης Καταχώρησης`,
	                    CAST(CONCAT(m0_apografh_eidh.remdate, ' ', m0_apografh_eidh.remtime) AS DATETIME)	AS `Ημ. Τελευταίας Τροποποίησης`,
		                m0_apografh_eidh.remuser															AS `Χρήστης Τελευταίας Τροποποίησης`
                    FROM [DEM_DB].m0_apografh_eidh
                    WHERE nr01 = '" + MK_Eggrafhs.ToString + "'"

                ' A DataTableCollection refuses two tables with the same name, so the previous
                ' "TMP_UserTimes" is removed before this record's times are added.
                If TMP_DataSet.Tables.Contains("TMP_UserTimes") Then TMP_DataSet.Tables.Remove("TMP_UserTimes")
                ' Runs after the UPDATE, so it reads the creation and modification times as they
                ' are stored after this change.
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "TMP_UserTimes"))

                ' Update table View_Main
                TMP_DataSet.Tables("View_Main").Rows(MK_Index_Table_View_Main)("Ποσότητα (Φυσικής Απογραφής)") = Posotita_Fysikhs_Aporgafhs_New.ToString("F2", Me.GR_Culture.NumberFormat)
                ' Updating the local "View_Main" row lets the grid show the new values without
                ' reloading from the database.
                TMP_DataSet.Tables("View_Main").Rows(MK_Index_Table_View_Main)("Ποσότητα (Διαφορά)") = Posotita_Diafora
                ' Total = new quantity × unit cost; for example, 4 × 2.50 gives 10.00, formatted
                ' with the Greek separator.
                TMP_DataSet.Tables("View_Main").Rows(MK_Index_Table_View_Main)("Κόστος Συνόλου (Φυσικής Απογραφής)") = (Posotita_Fysikhs_Aporgafhs_New * CDbl(GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("Κόστος Τεμαχίου")))).ToString("F2", Me.GR_Culture.NumberFormat)
                ' The same text is written to sxolia in the UPDATE, so the grid comment matches
                ' the database.
                TMP_DataSet.Tables("View_Main").Rows(MK_Index_Table_View_Main)("Σχόλιο Τελευταίας Κίνησης") = "Ορισμός Ποσότητας / " + Posotita_Fysikhs_Aporgafhs_Old.ToString + " => " + Posotita_Fysikhs_Aporgafhs_New.ToString
                ' The times are copied only when exactly one record came back; otherwise the row
                ' keeps its previous values.
                If TMP_DataSet.Tables("TMP_UserTimes").Rows.Count = 1 Then
                    TMP_DataSet.Tables("View_Main").Rows(MK_Index_Table_View_Main)("Ημ. Καταχώρησης") = TMP_DataSet.Tables("TMP_UserTimes").Rows(0)("Ημ. Καταχώρησης").ToString
                    TMP_DataSet.Tables("View_Main").Rows(MK_Index_Table_View_Main)("Χρήστης Καταχώρησης") = TMP_DataSet.Tables("TMP_UserTimes").Rows(0)("Χρήστης Καταχώρησης")
                    TMP_DataSet.Tables("View_Main").Rows(MK_Index_Table_View_Main)("Ημ. Τελευταίας Τροποποίησης") = TMP_DataSet.Tables("TMP_UserTimes").Rows(0)("Ημ. Τελευταίας Τροποποίησης").ToString
                    TMP_DataSet.Tables("View_Main").Rows(MK_Index_Table_View_Main)("Χρήστης Τελευταίας Τροποποίησης") = TMP_DataSet.Tables("TMP_UserTimes").Rows(0)("Χρήστης Τελευταίας Τροποποίησης")
                End If

                ' Play Beep Sound
                Console.Beep(1600, 250)

                ' Results
                TXT_Katastash_1.Text = "Αλλαγή Ποσότητας"
                TXT_Katastash_1.BackColor = Color.LightGreen
                TXT_Katastash_2.Text = Posotita_Fysikhs_Aporgafhs_Old.ToString("N2") + "  =>  " + Posotita_Fysikhs_Aporgafhs_New.ToString("F2", Me.US_Culture.NumberFormat)
                TXT_Katastash_2.BackColor = Color.LightGreen
                TXT_Katastash_3.Text = Posotita_Fysikhs_Aporgafhs_New.ToString("F2", Me.US_Culture.NumberFormat)
                TXT_Katastash_3.BackColor = Color.LightGreen
                ' Lets the status boxes and the grid repaint after each row during a multi-row
                ' change.
                Application.DoEvents()

' The label sits just before Next, so every GoTo above still moves the loop on to the next row.
Cancel_This_Quantity_Set:
            Next

        Catch ex As Exception
            ' An exception stops the remaining rows; rows already processed stay changed in both
            ' the database and "View_Main".
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnDelete_Posotha_Apografhs_ItemClick)." + vbNewLine +
                               "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the selected rows after a Yes/No confirmation, showing a wait form while it works.
    ''' For each row, the database record is deleted first and then the matching "View_Main" row is
    ''' removed.
    ''' </summary>
    Private Sub OnDelete_Eidos_ItemClick(sender As Object, e As EventArgs)
        Try
            TXT_Input.Text = ""
            TXT_Input_Crop.Text = ""
            Call Fr_Arxikopoihsh_Result_Textboxes()

            Dim SelectedRowsIndex As List(Of Integer) = New List(Of Integer)

            If GV_List.GetSelectedRows IsNot Nothing Then
                SelectedRowsIndex = GV_List.GetSelectedRows.ToList
            ElseIf GV_List.GetSelectedCells IsNot Nothing Then
                Dim GridCells() As GridCell = GV_List.GetSelectedCells
                For i = 0 To GridCells.Count - 1 Step 1
                    If SelectedRowsIndex.Contains(GridCells(i).RowHandle) = False Then
                        SelectedRowsIndex.Add(GridCells(i).RowHandle)
                    End If
                Next
            End If

            ' An empty selection returns before any confirmation or wait form is shown.
            If SelectedRowsIndex.Count = 0 Then Exit Sub
            If XtraMessageBox.Show("Θέλετε να διαγράψετε από την λίστα απογραφής τα επιλεγμένα είδη ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            ' The wait form is opened only if none is already visible, so a second one is never
            ' requested.
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Διαγραφή Ειδών σε εξέλιξη...")

            ' The list is sorted in ascending order and rows are walked from last to first, so
            ' that removing one does not shift the handles still to be processed.
            SelectedRowsIndex.Sort()
            ' For example, handles 2, 5 and 9 are processed in the order 9, 5, 2.
            For i = SelectedRowsIndex.Count - 1 To 0 Step -1

                TXT_Dedomena_Eisodou.Text = "(Επιλογή από Λίστα)"
                Dim CurrentItem_SN As String = GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("Serial Number")).ToString
                TXT_Stoixeia_Eidous.Text = GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("Περιγραφή")).ToString + If(CurrentItem_SN <> "", " / SN: " + CurrentItem_SN, "")

                Dim Mk_Eggrafhs As Integer = CInt(GV_List.GetRowCellValue(SelectedRowsIndex(i), GV_List.Columns("ΜΚ Εγγραφής")))
                ' The DataTable index is looked up by key before anything is removed, for the same
                ' sort and filter reason as in the quantity update.
                Dim MK_Index_Table_View_Main As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(TMP_DataSet.Tables("View_Main").Select("[ΜΚ Εγγραφής]='" + CStr(Mk_Eggrafhs) + "'")(0))

                ' Database Query (Delete)
                Call DATABASE_DELETE("DELETE FROM [DEM_DB].m0_apografh_eidh WHERE nr01 = '" + CStr(Mk_Eggrafhs) + "'")

                ' Remove Row from table
                Dim Selected_Row As DataRow = TMP_DataSet.Tables("View_Main").Rows.Item(MK_Index_Table_View_Main)
                ' The database delete above runs first, so if it throws, the local row stays and
                ' the grid still matches the database for that item.
                TMP_DataSet.Tables("View_Main").Rows.Remove(Selected_Row)

                ' Results
                TXT_Stoixeia_Eidous.BackColor = Color.LightGreen
                TXT_Katastash_1.Text = "Διαγραφή Είδους"
                TXT_Katastash_1.BackColor = Color.LightGreen
                ' A deletion has no quantities to show, so both boxes show "-".
                TXT_Katastash_2.Text = "-"
                TXT_Katastash_3.Text = "-"
            Next

            ' Closes the wait form only after every row has been handled.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If

        Catch ex As Exception
            ' Closes the wait form on failure so it does not stay over the form; rows deleted
            ' before the error remain deleted.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnDelete_Posotha_Apografhs_ItemClick)." + vbNewLine +
                               "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
