' Matches serial numbers in a chosen column of the active spreadsheet against the grid's "Serial
' Number" column, copies each match's barcode from a second chosen column into the grid, and
' paints unmatched serial cells red. The update handler then reads those grid values and runs an
' UPDATE statement for each qualifying row, writing the outcome back into the grid, so matching
' has to run before updating. Closing the form saves every banded view's layout and disposes the
' form. A nested user control asks for one of two options and returns the choice as a string.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient

Partial Public Class Barcode_EOPYY_Import
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Nothing happens unless Elegxoi_Before_Sysxetish returns True, and the refresh button's
    ''' handler runs before any matching starts.
    ''' </summary>
    Private Sub BTN_Check_Data_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Check_Data.ItemClick
        Try
            If Not Elegxoi_Before_Sysxetish() Then Exit Sub
            BTN_Refresh_Grid.PerformClick()

            Dim Selected_Worksheet = Excel_Control.ActiveWorksheet
            Dim Excel_Rows = 0
            Dim Find_Rows = 0
            ' Resets the whole sheet to white so only the cells left unmatched by this run end up
            ' red.
            Selected_Worksheet.Cells.FillColor = Color.White
            Application.DoEvents()

            ' The combo value is used as a column letter, so "C" becomes the whole-column range
            ' "C:C".
            Dim Col_Name_Serial As String = Combo_Sthlh_Serial.EditValue.ToString & ":" & Combo_Sthlh_Serial.EditValue.ToString
            Dim Serial_Cell_Range As CellRange = Selected_Worksheet(Col_Name_Serial)

            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(SplashScreen_ProcessCommand.WaitForm_Progress), True, True, False)
            ' The progress maximum is the bottom row index of the data region around the serial
            ' column, which is a zero-based index.
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SendCommand(SplashScreen_ProcessCommand.WaitForm_Progress.SplashScreenCommand.SetMaximum, Serial_Cell_Range.CurrentRegion.BottomRowIndex)
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SendCommand(SplashScreen_ProcessCommand.WaitForm_Progress.SplashScreenCommand.SetDescription, "Συσχέτιση Δεδομένων σε εξέλιξη...")
            Threading.Thread.Sleep(25)
            ' Only cells that exist are visited, and Excel_Rows counts every visited cell,
            ' including a header cell if the column has one.
            For Each Serial_Cell In Serial_Cell_Range.ExistingCells
                Excel_Rows = Excel_Rows + 1
                ' The search starts at row 0 and returns the first row whose displayed serial
                ' equals the trimmed cell text, or -1. If the grid holds duplicate serials, only
                ' the first one receives the barcode.
                Dim Found_Row = GV_List.LocateByDisplayText(0, GV_List.Columns("Serial Number"), Serial_Cell.Value.ToString.Trim)
                If Found_Row > -1 Then
                    Find_Rows = Find_Rows + 1
                    ' RowIndex is zero-based while A1 addresses are one-based. For example, a
                    ' serial at RowIndex 4 with barcode column "D" reads cell "D5".
                    Dim Barcode_Col_Name = Selected_Worksheet.Cells(Combo_Sthlh_Barcode.EditValue.ToString & (Serial_Cell.RowIndex + 1).ToString)
                    GV_List.SetRowCellValue(Found_Row, "Νέο Barcode ΕΟΠΥΥ", Barcode_Col_Name.Value.ToString.Trim)
                Else
                    Serial_Cell.Fill.BackgroundColor = Color.Red
                End If
                DevExpress.XtraSplashScreen.SplashScreenManager.Default.SendCommand(SplashScreen_ProcessCommand.WaitForm_Progress.SplashScreenCommand.SetProgress, 0)
            Next
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

            XtraMessageBox.Show(Me, "Βρέθηκαν:" & ControlChars.NewLine &
                                "[" & Excel_Rows & "] " & " Εγγραφές στο αρχείο Excel." & ControlChars.NewLine &
                                "[" & Find_Rows & "] " & " Serial Numbers του ERP που ταιριάζουν.", "Μήνυμα Ενημέρωσης",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' The wait form is closed first so the error box is not left behind it.
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Check_Data_ItemClick)." &
                                    ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Update_Data_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Data.ItemClick
        ' Declared outside the Try so the Finally block can still report how many rows were stored
        ' after an error.
        Dim Progress_Count As Integer = 0
        Try
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(SplashScreen_ProcessCommand.WaitForm_Progress), True, True, False)
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SendCommand(SplashScreen_ProcessCommand.WaitForm_Progress.SplashScreenCommand.SetMaximum, GV_List.RowCount - 1)
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SendCommand(SplashScreen_ProcessCommand.WaitForm_Progress.SplashScreenCommand.SetDescription, "Ενημέρωση ERP σε εξέλιξη...")
            Threading.Thread.Sleep(25)
            ' Any exception outside the inner Try, such as a null cell value reaching ToString,
            ' ends the whole loop and goes to the outer Catch. Rows that were already updated stay
            ' updated.
            For i = 0 To GV_List.RowCount - 1
                Dim New_Eopyy_Barcode As String = GV_List.GetRowCellValue(i, "Νέο Barcode ΕΟΠΥΥ").ToString
                Dim Old_Eopyy_Barcode As String = GV_List.GetRowCellValue(i, "Υφιστάμενο Barcode ΕΟΠΥΥ").ToString
                Dim MK_Value As String = GV_List.GetRowCellValue(i, "ΜΚ").ToString
                ' Text of any kind in either check column blocks the database write for that row.
                Dim Check_Convert_Value As Boolean = GV_List.GetRowCellValue(i, "Έλεγχος Συσχέτισης Δεδομένων").ToString <> ""
                Dim Check_Input_Value As Boolean = GV_List.GetRowCellValue(i, "Έλεγχος Εισαγωγής Δεδομένων").ToString <> ""

                ' Rows whose new barcode equals the existing one, including rows where both are
                ' empty, are skipped and get no status text.
                Select Case New_Eopyy_Barcode = Old_Eopyy_Barcode
                    Case False
                        Select Case Check_Convert_Value Or Check_Input_Value
                            Case False
                                Try
                                    ' Single quotes are doubled so both values stay inside their
                                    ' SQL literals. The text from GET_REM_For_ERP_Update is
                                    ' spliced directly before WHERE, so it has to complete the SET
                                    ' list and end with a space.
                                    DATABASE_UPDATE("UPDATE [PEG_DB].i31 SET p015 = '" & New_Eopyy_Barcode.Replace("'", "''") & "', " & GET_REM_For_ERP_Update() &
                                                    "WHERE nr01 = '" & MK_Value.Replace("'", "''") & "'")
                                    GV_List.SetRowCellValue(i, "Έλεγχος Εισαγωγής Δεδομένων", "Καταχωρήθηκε")
                                    Progress_Count = Progress_Count + 1
                                Catch ex As Exception
                                    GV_List.SetRowCellValue(i, "Έλεγχος Εισαγωγής Δεδομένων", "Δεν Καταχωρήθηκε")
                                End Try
                            Case True
                                GV_List.SetRowCellValue(i, "Έλεγχος Εισαγωγής Δεδομένων", "Δεν Καταχωρήθηκε")
                        End Select
                End Select
                DevExpress.XtraSplashScreen.SplashScreenManager.Default.SendCommand(SplashScreen_ProcessCommand.WaitForm_Progress.SplashScreenCommand.SetProgress, 0)
            Next
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
        Catch ex As Exception
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Data_ItemClick)." &
                                    ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally runs on both success and failure, so the count summary always appears, after
            ' the error box when something failed.
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            XtraMessageBox.Show(Me, "Καταχωρήθηκαν" & " [" & Progress_Count & "] " & "Νέα Barcodes.",
                                "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub Barcode_EOPPY_Import_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        For Each VW As BandedGridView In Grid_List.ViewCollection
            Try
                ' Each view's layout is written to memory, and the bytes are stored under this
                ' form's name and the view's name. A failure on one view is reported, and the loop
                ' continues with the remaining views.
                Dim LO_Stream As New MemoryStream()
                VW.SaveLayoutToStream(LO_Stream)
                Save_Grid_Layout(Me.Name, VW.Name, LO_Stream.ToArray)
            Catch ex As Exception
                XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Barcode_EOPPY_Import_FormClosing). // Αδύνατη αποθήκευση View Layout [" & VW.Name & "]" &
                                    vbNewLine & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
        ' The form is disposed from inside its own closing event once all layouts have been
        ' handled.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A fixed-size panel that lays out a question, a two-option radio group and a blue note in one
    ''' column. The two empty labels act only as spacers.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        ''' <summary>
        ''' The ReadOnly fields are reassigned here, which the language allows inside a constructor.
        ''' The final size scales with MainForm's ratios, so an X_Ratio of 1.5 gives a width of 750.
        ''' </summary>
        Public Sub New()
            Dim LayoutControl1 As New DevExpress.XtraLayout.LayoutControl With {
                                                                      .Dock = DockStyle.Fill}
            Question_Label1 = New DevExpress.XtraEditors.LabelControl With {
                                                                  .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & ControlChars.NewLine,
                                                                  .AutoSizeMode = LabelAutoSizeMode.Vertical}

            Question_Label2 = New DevExpress.XtraEditors.LabelControl With {
                                                                  .Text = ""}

            ' EditValue "1" preselects the first option before the items are even added.
            RDG_Type = New RadioGroup With {
                                                                  .EditValue = "1"}

            Question_Label3 = New DevExpress.XtraEditors.LabelControl With {
                                                                  .Text = ""}

            Question_Label4 = New DevExpress.XtraEditors.LabelControl With {
                                                                  .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & ControlChars.NewLine &
                                                                          "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & ControlChars.NewLine,
                                                                  .AutoSizeMode = LabelAutoSizeMode.Vertical,
                                                                  .ForeColor = Color.Blue}

            Dim Item1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                                                                               .Description = "Γονική Λίστα",
                                                                               .Value = "1"}

            Dim Item2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                                                                               .Description = "Γονική και Θυγατρικές Λίστες",
                                                                               .Value = "2"}

            ' The item values "1" and "2" are the only strings RDG_Value can normally return, so
            ' callers compare against these.
            RDG_Type.Properties.Items.AddRange({Item1, Item2})
            RDG_Type.Properties.Columns = 1

            LayoutControl1.AddItem(String.Empty, Question_Label1)
            LayoutControl1.AddItem(String.Empty, Question_Label2)
            LayoutControl1.AddItem(" ", RDG_Type)
            LayoutControl1.AddItem(String.Empty, Question_Label3)
            LayoutControl1.AddItem("  ", Question_Label4)

            Me.Controls.Add(LayoutControl1)
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)
        End Sub
        ''' <summary>
        ''' Returns the selected item's Value as text, which is "1" by default until the user picks
        ''' the other option.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class
End Class
