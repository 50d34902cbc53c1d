Imports System.IO
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors

Public Class Apothikh_Eidh_Import


    ''' <summary>
    ''' Holds the document loaded by the Excel open button; the check handler treats Nothing, or a
    ''' workbook with no active worksheet, as "no file loaded" and stops before any other work.
    ''' </summary>
    Private Workbook As IWorkbook

    ''' <summary>
    ''' Set by the check handler from the auto-code format string, as the text before the counter
    ''' position; the check stops when it is not empty.
    ''' </summary>
    Private Peg_pno_prothema As String
    ''' <summary>
    ''' Set alongside the field above, as the text after the counter digits; the check also stops
    ''' when this one is not empty.
    ''' </summary>
    Private Peg_pno_epithema As String
    ''' <summary>
    ''' Counter width derived from the format, used by Find_New_PNO as the zero-padding width, so
    ''' the update depends on a check having run first. Example: format length 7, counter from 1
    ''' with 7 digits gives 7.
    ''' </summary>
    Private Peg_pno_Auto_Code_Len As Integer

    ''' <summary>
    ''' Filled by Fr_Load_Maketa for the selected template and read by the check, where CInt of it
    ''' above -1 selects the fixed-code branch. Converting an empty value throws, and the handler's
    ''' Catch reports it.
    ''' </summary>
    Private Omada_STX As String = ""

    ''' <summary>
    ''' Used only when numeric values are written into the INSERT, so the decimal separator is "."
    ''' whatever the current culture is.
    ''' </summary>
    ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Shared store for the named tables "Maketes List", "Pedia_Maketas", "Omades_STX" and
    ''' "Auto_Code_Settings". Each loader removes its table before adding it again, and the handlers
    ''' test for a table's presence to learn whether a step has run.
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' Stop request for the check loops. The stop button sets it. The loops call
    ''' Application.DoEvents, so the click is processed while a check runs, and each loop tests the
    ''' flag at its end. Both long handlers reset it in Finally.
    ''' </summary>
    Dim Stop_check As Boolean = False

    ''' <summary>
    ''' Form load runs the default setup, and any exception is shown in a message box instead of
    ''' ending the load.
    ''' </summary>
    Private Sub Apothikh_Eidh_Import_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Fr_Load_Default()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Apothikh_Eidh_Import_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the ribbon's toolbar-customize item and fills the template list.
    ''' </summary>
    Private Sub Fr_Load_Default()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            Fr_Load_Maketes_Eisagwghs()


        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the templates whose DBTable is 'i00' into the repository lookup used by LUE_Maketes,
    ''' showing the name and keeping nr01 as the value. It runs at load and again after the template
    ''' editor closes.
    ''' </summary>
    Private Sub Fr_Load_Maketes_Eisagwghs()
        Try

            Dim strSQLQuery As String =
                "SELECT
                    nr01       AS `Κωδικός`,
                    name       AS `Περιγραφή`
                FROM [DEM_DB].m0_Pegasus_import_sets
                WHERE DBTable = 'i00'"


            ' DataTableCollection.Add throws when a table of the same name already exists, so any
            ' previous copy is removed first.
            If TMP_DataSet.Tables.Contains("Maketes List") Then
                TMP_DataSet.Tables.Remove("Maketes List")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(strSQLQuery, "Maketes List"))

            ' The value member is the template code, which Fr_Load_Maketa later reads through
            ' LUE_Maketes.EditValue to filter fields and the STX code.
            REP_LUE_Maketes.DisplayMember = "Περιγραφή"
            REP_LUE_Maketes.ValueMember = "Κωδικός"
            REP_LUE_Maketes.DataSource = TMP_DataSet.Tables("Maketes List")


        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Maketes_Eisagwghs)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens an .xlsx file into the spreadsheet control and keeps its document as Workbook for the
    ''' check and update handlers.
    ''' </summary>
    Private Sub BTN_Excel_Open_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Excel_Open.ItemClick

        Try


            Dim XOFD As New XtraOpenFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αναζήτηση Αρχείου Excel"
            }

            ' The dialog is created with its settings first and then wrapped in Using, so it is
            ' disposed after the selection.
            Using Ffdlg As XtraOpenFileDialog = XOFD
                If Ffdlg.ShowDialog() = DialogResult.OK Then
                    ' Only the file name is shown; the full path is used just to open the stream.
                    TXT_Arxeio_Excel.EditValue = Path.GetFileName(Ffdlg.FileName)

                    ' FileShare.ReadWrite lets the file be read even while another program holds
                    ' it open for writing. The stream is closed after LoadDocument, because the
                    ' content by then lives in the control.
                    Using Stream As New System.IO.FileStream(Ffdlg.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
                        Excel_Control.LoadDocument(Stream, DevExpress.Spreadsheet.DocumentFormat.Xlsx)
                        ' Workbook and Excel_Control.ActiveWorksheet refer to the same document,
                        ' so the colours painted by the check show in the control.
                        Workbook = Excel_Control.Document
                    End Using
                End If
            End Using


        Catch ex As Exception
            ' On failure the file name box is cleared, but Workbook keeps whatever it held before.
            TXT_Arxeio_Excel.EditValue = ""
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Excel_Open_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success, failure and cancel alike: a new or failed load forces a new check
            ' before the update can be pressed, and old messages are cleared.
            BTN_Update_Data.Enabled = False
            Memo_Errors.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' When a template is chosen, its fields are loaded and the lookup of linked fields is rebuilt
    ''' from "Pedia_Maketas".
    ''' </summary>
    Private Sub LUE_Maketes_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Maketes.EditValueChanged
        Try

            ' An empty selection skips the reload, so the previous "Pedia_Maketas" table, if any,
            ' stays in use below.
            If LUE_Maketes.EditValue IsNot Nothing AndAlso LUE_Maketes.EditValue.ToString <> "" Then
                Fr_Load_Maketa()

            End If

            'Αν η φόρτωση της μακέτας απέτυχε, δεν μένουν πεδία στη λίστα
            If Not TMP_DataSet.Tables.Contains("Pedia_Maketas") Then
                ' Fr_Load_Maketa removes the table in its Catch, so its absence here means the
                ' load failed or never ran, and both lookups are emptied.
                LUE_Pinakes_Pediwn_Maketas.Properties.DataSource = Nothing
                LUE_Pinakes_Pediwn_Maketas.EditValue = Nothing
                Exit Sub
            End If

            ' Keeps only fields with a value-list query. That is the 'Table' fields whose source
            ' table is linked, plus every fixed-code field, since the second part of the template
            ' query always builds one. Rows are ordered by Sort_Order.
            Dim fldRows As DataRow() = TMP_DataSet.Tables("Pedia_Maketas").Select("Connected_Table <> ''", "Sort_Order ASC")
            ' CopyToDataTable throws on an empty row array, so when no rows match, an empty clone
            ' with the same columns is bound instead.
            Dim fldSu As DataTable = If(fldRows.Length > 0, fldRows.CopyToDataTable(), TMP_DataSet.Tables("Pedia_Maketas").Clone())

            'Φόρτωση των πεδίων της μακέτας που συνδέονται με πίνακες του ERP
            LUE_Pinakes_Pediwn_Maketas.Properties.DataSource = Nothing
            ' The source and value are cleared before the members change, so the old value is not
            ' looked up against the new columns.
            LUE_Pinakes_Pediwn_Maketas.EditValue = Nothing

            LUE_Pinakes_Pediwn_Maketas.Properties.DisplayMember = "Περιγραφή"
            ' NR01 is what LUE_Pinakes_Pediwn_Maketas_EditValueChanged uses to find the row and
            ' read its Connected_Table query.
            LUE_Pinakes_Pediwn_Maketas.Properties.ValueMember = "NR01"
            LUE_Pinakes_Pediwn_Maketas.Properties.DataSource = fldSu

            'Εμφάνιση μόνο ορισμένων στηλών
            LUE_Pinakes_Pediwn_Maketas.Properties.PopulateColumns()
            LUE_Pinakes_Pediwn_Maketas.Properties.ShowHeader = False
            ' PopulateColumns creates one column per field of the bound table; all columns except
            ' the description are hidden, so the drop-down shows a single plain list.
            For i As Integer = 0 To LUE_Pinakes_Pediwn_Maketas.Properties.Columns.Count - 1

                If LUE_Pinakes_Pediwn_Maketas.Properties.Columns(i).FieldName <> "Περιγραφή" Then
                    LUE_Pinakes_Pediwn_Maketas.Properties.Columns(i).Visible = False
                End If

            Next


        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Maketes_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' A new template invalidates any earlier check, so the update stays disabled until the
            ' check runs again.
            BTN_Update_Data.Enabled = False

        End Try
    End Sub

    ''' <summary>
    ''' Validates the sheet against the selected template in order: file and template present;
    ''' auto-code settings usable; headers match the template; then, for each template field,
    ''' required values, duplicates in the file and in i00, and type, length or lookup rules. Faulty
    ''' cells turn red and each finding is appended to Memo_Errors. Only a full pass enables the
    ''' update button.
    ''' </summary>
    Private Sub BTN_Check_Data_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Check_Data.ItemClick

        Dim trueIO As Boolean = True

        Try

            'Αδειάζω την κονσόλα προσοχής από προηγούμενους ελέγχους
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            ' The wait form stays open during the checks; every early exit closes it before
            ' showing its message.
            SplashScreenManager1.SetWaitFormDescription("Έλεγχος τιμών σε εξέλιξη...")

            ' Everything that could change the sheet or template is disabled during the check,
            ' leaving only the stop button active; Finally restores it all.
            RibbonPageGroup1.Enabled = False
            BTN_Check_Data.Enabled = False
            BTN_Update_Data.Enabled = False
            BTN_Maketes_Edit.Enabled = False

            BTN_Stop_Data_Check.Enabled = True
            Stop_check = False

            Memo_Errors.Text = ""

            ' Every early Exit Sub inside the Try still runs Finally, so the buttons come back
            ' enabled.
            If Workbook Is Nothing OrElse Workbook.Worksheets.ActiveWorksheet Is Nothing OrElse Workbook.Worksheets.ActiveWorksheet.ToString = "" Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε φορτώσει αρχείο Excel.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'Αδειάζω τα χρώματα στο Excel
            Workbook.Worksheets.ActiveWorksheet.Cells.FillColor = Color.White
            Application.DoEvents()


            ' "Pedia_Maketas" is produced by choosing a template; without it there is nothing to
            ' check against.
            If Not TMP_DataSet.Tables.Contains("Pedia_Maketas") Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει μακέτα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            'Γρήγορος Ελεγχος ύπαρξης ρύθμισης για αυτόματη παραγωγή κώδικα στο ERP

            Dim strAuto_Code_Feature As String =
                "SELECT
                    p01 As `Μορφή Κωδικού`,
                    p02 As `Αρίθμιση Από`,
                    p03 As `Ψηφία Αρίθμισης`
                FROM [PEG_DB].f01 LIMIT 1"

            ' The settings are read again on every check, so changes made in the other program
            ' between checks are picked up.
            If TMP_DataSet.Tables.Contains("Auto_Code_Settings") Then
                TMP_DataSet.Tables.Remove("Auto_Code_Settings")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(strAuto_Code_Feature, "Auto_Code_Settings"))

            ' Both the start position and the digit count must be at least 1. Rows(0) also
            ' requires the settings query to return a row; otherwise the Catch reports the
            ' exception.
            If CInt(TMP_DataSet.Tables("Auto_Code_Settings").Rows(0)("Αρίθμιση Από")) < 1 Or CInt(TMP_DataSet.Tables("Auto_Code_Settings").Rows(0)("Ψηφία Αρίθμισης")) < 1 Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε ορίσει αυτόματη παραγωγή κωδικών στο ERP. Διακοπή διαδικασίας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim strCode_Format As String = TMP_DataSet.Tables("Auto_Code_Settings").Rows(0)("Μορφή Κωδικού").ToString
            Dim intCounterFrom_Pos As Integer = CInt(TMP_DataSet.Tables("Auto_Code_Settings").Rows(0)("Αρίθμιση Από"))
            Dim intCounterLen_Pos As Integer = CInt(TMP_DataSet.Tables("Auto_Code_Settings").Rows(0)("Ψηφία Αρίθμισης"))
            ' Last counter position, 1-based. Example: a 10-character format with the counter from
            ' 3 and 5 digits gives 3+5-1 = 7.
            Dim intCounterTo_Pos As Integer = intCounterFrom_Pos + intCounterLen_Pos - 1

            ' Continuing the example: the prefix is Substring(0, 2), the first 2 characters; the
            ' suffix is Substring(7, 3), the last 3 characters; the counter length is 10-2-3 = 5.
            Peg_pno_prothema = strCode_Format.Substring(0, intCounterFrom_Pos - 1)
            Peg_pno_epithema = strCode_Format.Substring(intCounterTo_Pos, Len(strCode_Format) - intCounterTo_Pos)
            Peg_pno_Auto_Code_Len = Len(strCode_Format) - Len(Peg_pno_prothema) - Len(Peg_pno_epithema)

            ' Only a counter that starts at position 1 and runs to the end of the format passes.
            ' Peg_pno_Auto_Code_Len then equals the whole format length.
            If Peg_pno_prothema <> "" Or Peg_pno_epithema <> "" Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Η Version δεν δουλεύει με ρύθμιση παραγωγής κωδικού με πρόθεμα ή επίθεμα. Διορθώστε τις ρυθμίσεις αυτόματης παραγωγής κωδικού. Η διαδικασία διακόπτεται.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            'Ξεκινάω τους ελέγχους
            Dim xlSheet As Worksheet = Excel_Control.ActiveWorksheet
            ' Search by columns with whole-cell and case-sensitive matching, so a header matches a
            ' template field only when the texts are identical.
            Dim Search_Opts As New SearchOptions With {
                .SearchBy = DevExpress.Spreadsheet.SearchBy.Columns,
                .SearchIn = CType(2, DevExpress.Spreadsheet.SearchIn),
                .MatchEntireCellContents = True,
                .MatchCase = True
        }

            ' Zero-based index of the last used row. Row 0 holds the headers, so data rows run
            ' from 1 to this value in every loop below.
            Dim EXCEL_Last_Row_Index As Integer = xlSheet.GetUsedRange().BottomRowIndex
            ' Builds the header address from column A to the last used column. Example:
            ' RightColumnIndex 4 has the heading "E", giving "A1:E1".
            Dim Excel_Header_Range_String As String = "A1:" & xlSheet.[Columns](xlSheet.GetUsedRange().RightColumnIndex).Heading & "1"
            Dim Excel_Header_Range As CellRange = xlSheet(Excel_Header_Range_String)

            Dim X_Errors_Found As Boolean

            'Έλεγχος Στηλών Μακέτας
            Memo_Errors.Text &= "- Έλεγχος Μακέτας / Στήλες Αρχείου Excel... "
            X_Errors_Found = False

            ' Every non-empty header must name a template field. Quotes are doubled because the
            ' text is placed inside a DataTable.Select filter literal.
            For Each tmpCELL As DevExpress.Spreadsheet.Cell In Excel_Header_Range.ExistingCells
                If TMP_DataSet.Tables("Pedia_Maketas").Select("[Περιγραφή] = '" & tmpCELL.Value.ToString.Replace("'", "''") & "'").Length = 0 Then
                    Memo_Errors.Text &= vbCrLf & "Στο αρχείο εισαγωγής υπάρχει στήλη με όνομα [" & tmpCELL.Value.ToString & "], η οποία δεν υπάρχει στην μακέτα εισαγωγής. Αφαιρέστε τη στήλη."
                    X_Errors_Found = True

                End If

                ' An early stop leaves the header list incomplete; Finally still resets the
                ' buttons and the flag.
                If Stop_check Then
                    Exit Sub
                End If
            Next

            'Έλεγχος Ύπαρξης όλων των στηλών της μακέτας
            For Each tmpRW As DataRow In TMP_DataSet.Tables("Pedia_Maketas").Rows

                ' Counts the exact header matches for each template field.
                Select Case Excel_Header_Range.Search(tmpRW("Περιγραφή").ToString, Search_Opts).Count

                    Case 0 'Αν δεν υπάρχει στήλη
                        ' A missing column is an error only for required fields; optional columns
                        ' may be left out, and the update then skips them.
                        If CBool(tmpRW("Forced_Value")) = True Then
                            'Πρέπει να υπάρχει καθώς είναι υποχρεωτικό πεδίο
                            Memo_Errors.Text &= vbCrLf & "Η μακέτα περιλαμβάνει υποχρεωτικό πεδίο με όνομα [" & tmpRW("Περιγραφή").ToString & "] το οποίο δεν βρέθηκε στο Excel."
                            X_Errors_Found = True
                        End If

                    ' A repeated header would make the field's column ambiguous, so it is an error
                    ' whether or not the field is required.
                    Case Is > 1 'Αν βρεθεί παραπάνω από 1 φορές
                        Memo_Errors.Text &= vbCrLf & "Η μακέτα περιλαμβάνει πεδίο με όνομα [" & tmpRW("Περιγραφή").ToString & "] το οποίο βρέθηκε πολλές φορές στο Excel."
                        X_Errors_Found = True

                End Select
                If Stop_check Then
                    Exit Sub
                End If
            Next

            ' Header errors stop the check here, so no value checks run on a sheet whose columns
            ' do not fit the template.
            If X_Errors_Found Then
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                DevExpress.XtraEditors.XtraMessageBox.Show("Εντοπίστηκαν σφάλματα στις στήλες. Η διαδικασία διακόπτεται.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Υπάρχουν τα πεδία που πρέπει (Δεν ελέγχεται αν περιλαμβάνονται αποκλειστικά)
            Memo_Errors.Text &= "OK"

            ' Shared across fields: the column index, the non-blank values of that column, and the
            ' sheet row of each of those values.
            Dim temp_Excel_Column As Integer
            Dim LIST_of_Rows_Values As List(Of String)
            Dim LIST_of_Rows_Index As List(Of Integer)
            X_Errors_Found = False

            ' One pass per template field, in "Pedia_Maketas" order, running all the value checks
            ' for that field's column.
            For Each tmpRW As DataRow In TMP_DataSet.Tables("Pedia_Maketas").Rows

                'Find Column Letter

                SplashScreenManager1.SetWaitFormDescription("Έλεγχος τιμών σε εξέλιξη..." & vbCrLf & "Στήλη " & (TMP_DataSet.Tables("Pedia_Maketas").Rows.IndexOf(tmpRW) + 1).ToString & " από " & TMP_DataSet.Tables("Pedia_Maketas").Rows.Count)
                Application.DoEvents()

                ' The search is repeated here to get the header cell itself; the header pass above
                ' only counted the matches.
                Dim Cell_BCELL As IEnumerable(Of Cell) = Excel_Header_Range.Search(tmpRW("Περιγραφή").ToString, Search_Opts)
                If Not Cell_BCELL.Any() Then
                    ' "Excel Found" is kept as the string "False"; the update converts it with
                    ' CBool and skips this field for every row.
                    tmpRW("Excel Found") = "False"
                    Continue For
                End If

                ' Widens the column and colours its header, light blue for 'Table' fields and
                ' cadet blue for the others, so the matched columns stand out.
                xlSheet.Columns(Cell_BCELL(0).ColumnIndex).AutoFit()

                Cell_BCELL(0).FillColor = If(tmpRW("Save_Type").ToString = "Table", Color.LightBlue, Color.CadetBlue)
                Application.DoEvents()


                temp_Excel_Column = Cell_BCELL(0).ColumnIndex
                ' The letter and index are stored as strings in the template row. The hierarchy
                ' checks read the parent column by its letter, and the update reads cells by the
                ' index.
                tmpRW("Excel ColLetter") = xlSheet.Columns(temp_Excel_Column).Heading.ToString
                tmpRW("Excel ColIndex") = temp_Excel_Column.ToString
                tmpRW("Excel Found") = "True"

                'Φτιάχνει αποθήκη τιμών LIST OF VALUES
                LIST_of_Rows_Values = New List(Of String)
                ' Collects every data row's text in this column. Position r-1 of the list holds
                ' sheet row r, and blank cells give empty strings.
                For tmp_Row As Integer = 1 To EXCEL_Last_Row_Index           'Σε ποια γραμμή ξεκινά την αναζήτηση για Forced - Unique Values κτλ
                    LIST_of_Rows_Values.Add(xlSheet(tmp_Row, temp_Excel_Column).Value.ToString())
                Next


                'Forced Value Check

                If CBool(tmpRW("Forced_Value")) = True Then

                    ' Required-field check: every data row, including rows that are otherwise
                    ' empty, must have non-blank text in this column.
                    Memo_Errors.Text &= vbCrLf & vbCrLf & "- [" & tmpRW("Περιγραφή").ToString & "] " & "Έλεγχος Υποχρεωτικών Τιμών..."
                    Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                    Memo_Errors.ScrollToCaret()

                    Application.DoEvents()

                    For tmp_Row As Integer = 1 To EXCEL_Last_Row_Index
                        If xlSheet(tmp_Row, temp_Excel_Column).Value.ToString.Trim = "" Then
                            xlSheet(tmp_Row, temp_Excel_Column).FillColor = Color.Red
                            X_Errors_Found = True
                            ' Reported rows are 1-based sheet numbers padded to four digits.
                            ' Example: row index 4 is printed as "0005".
                            Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmp_Row + 1).ToString("D4") & " Δεν υπάρχει τιμή."
                            Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                            Memo_Errors.ScrollToCaret()
                            Application.DoEvents()
                        End If
                    Next

                    ' Prints " OK" when the step found nothing, otherwise ends the line. The flag
                    ' is reset so each step reports on its own.
                    Memo_Errors.Text &= If(X_Errors_Found = True, vbCrLf, " OK")
                    X_Errors_Found = False
                End If

                'Καθαρίζω έτσι και αλλιώς τις κενές τιμές
                LIST_of_Rows_Index = Enumerable.Range(1, EXCEL_Last_Row_Index).Where(Function(r) Not String.IsNullOrWhiteSpace(LIST_of_Rows_Values(r - 1))).ToList()
                LIST_of_Rows_Values.RemoveAll(Function(str) String.IsNullOrWhiteSpace(str))        ' ΔΕΝ ΠΕΙΡΑΖΕΙ Ο Ελεγχος Για TRIM [ΠΕΡΙΕΧΟΥΝ ΚΕΝΟ Η ΕΙΝΑΙ ΚΕΝΟ] ΓΙΑ ΤΟ ΕΠΟΜΕΝΟ ΒΗΜΑ (ΕΛΕΓΧΟΣ ΟΤΙ ΔΕΝ ΕΙΝΑΙ ΚΕΝΟ)

                'Ελεγχος Διπλοτύπου
                If CBool(tmpRW("Unique_Values")) And tmpRW("Save_Type").ToString = "Table" Then
                    Memo_Errors.Text &= vbCrLf & "- [" & tmpRW("Περιγραφή").ToString & "] " & "Έλεγχος Διπλότυπων Τιμών..."
                    Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                    Memo_Errors.ScrollToCaret()
                    Application.DoEvents()

                    ' Counts that differ mean at least one value repeats; Distinct is case- and
                    ' space-sensitive.
                    If LIST_of_Rows_Values.Count <> LIST_of_Rows_Values.Distinct().Count Then

                        ' For each repeated value, IndexOf finds its first position only, so just
                        ' the first occurrence is painted and reported. Example: "X" in rows 3 and
                        ' 8 marks row 3.
                        For Each Rp_item As String In LIST_of_Rows_Values.GroupBy(Function(j) j).Where(Function(g) g.Count > 1).Select(Function(h) h.Key)
                            xlSheet(LIST_of_Rows_Index(LIST_of_Rows_Values.IndexOf(Rp_item.ToString)), temp_Excel_Column).FillColor = Color.Red             'Να μην πετάει την αναδιάταξη γραμμών
                            Dim tmpC As DevExpress.Spreadsheet.Cell = xlSheet(LIST_of_Rows_Index(LIST_of_Rows_Values.IndexOf(Rp_item.ToString)), temp_Excel_Column)
                            X_Errors_Found = True
                            Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpC.RowIndex + 1).ToString("D4") & " Η τιμή [" & Rp_item.ToString & "] υπάρχει ξανά."
                            Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                            Memo_Errors.ScrollToCaret()
                            Application.DoEvents()
                        Next

                        ' Skips the " OK" line and the flag reset, so X_Errors_Found stays True
                        ' into the database step, and that step then ends with a line break
                        ' instead of " OK".
                        GoTo Unique_Okey_To_Continue_Before_DB
                    End If

                    Memo_Errors.Text &= If(X_Errors_Found = True, vbCrLf, " OK")
                    X_Errors_Found = False

Unique_Okey_To_Continue_Before_DB:


                    'Ελεγχος διπλοτύπου με την Βάση (Για Unique Values - Για μοναδικά πεδία όπως ονομασίες και κωδικοί κτλ). Δεν ελέγχονται τα STX
                    Memo_Errors.Text &= vbCrLf & "- [" & tmpRW("Περιγραφή").ToString & "] " & "Έλεγχος Διπλότυπων Τιμών στο ERP..."
                    Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                    Memo_Errors.ScrollToCaret()
                    Application.DoEvents()

                    ' Counts the i00 records holding each value in the field's column. The column
                    ' name comes straight from the template's DBCol, and any count above zero
                    ' marks the cell.
                    For tmp_Idx As Integer = 0 To LIST_of_Rows_Values.Count - 1
                        Dim tmp_Value As String = LIST_of_Rows_Values(tmp_Idx)
                        If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [PEG_DB].i00 WHERE " & tmpRW("DBCol").ToString & " = '" & EscapeSTR(tmp_Value.ToString) & "'") > 0 Then
                            xlSheet(LIST_of_Rows_Index(tmp_Idx), temp_Excel_Column).FillColor = Color.Red             'Να μην πετάει την αναδιάταξη γραμμών
                            Dim tmpC As DevExpress.Spreadsheet.Cell = xlSheet(LIST_of_Rows_Index(tmp_Idx), temp_Excel_Column)
                            X_Errors_Found = True
                            Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpC.RowIndex + 1).ToString("D4") & " Η τιμή [" & tmp_Value.ToString & "] βρέθηκε στο ERP."
                            Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                            Memo_Errors.ScrollToCaret()
                            Application.DoEvents()
                        End If
                        ' The database check can be long, since it runs one query per value, so
                        ' the stop flag is also tested inside this loop.
                        If Stop_check Then
                            Exit Sub
                        End If
                    Next

                    Memo_Errors.Text &= If(X_Errors_Found = True, vbCrLf, " OK")
                    X_Errors_Found = False

                End If

                'Type Check
                Memo_Errors.Text &= vbCrLf & "- [" & tmpRW("Περιγραφή").ToString & "] " & "Έλεγχος Τύπου Τιμής..."
                Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                Memo_Errors.ScrollToCaret()
                Application.DoEvents()

                ' Type check over the non-blank values only; blanks were already handled by the
                ' required check or are allowed.
                Dim tmpER_C As DevExpress.Spreadsheet.Cell


                For tmp_Idx As Integer = 0 To LIST_of_Rows_Values.Count - 1
                    Dim tmp_Value As String = LIST_of_Rows_Values(tmp_Idx)
                    tmpER_C = xlSheet(LIST_of_Rows_Index(tmp_Idx), temp_Excel_Column)

                    Select Case tmpRW("Var_Type").ToString
                        Case "D"
                            ' IsDate follows the current culture's date formats, so the same text
                            ' can pass on one machine and fail on another.
                            If Not IsDate(tmp_Value) Then
                                tmpER_C.FillColor = Color.Red
                                X_Errors_Found = True
                                Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Λανθασμένη Τιμή. Επιτρέπονται μόνο τιμές ημερομηνίας."
                                Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                Memo_Errors.ScrollToCaret()
                                Application.DoEvents()
                            End If

                        Case "B"
                            ' Exact, case-sensitive match against the six listed texts; for
                            ' example "true" or "ναι" is rejected.
                            If Not {"Ναι", "Όχι", "True", "False", "0", "1"}.Contains(tmp_Value) Then
                                tmpER_C.FillColor = Color.Red
                                X_Errors_Found = True
                                Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Λανθασμένη Τιμή. Επιτρεπτές τιμές [Ναι/Όχι], [True/False], [0/1]."
                                Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                Memo_Errors.ScrollToCaret()
                                Application.DoEvents()
                            End If

                        Case "N"
                            ' Three conditions in order: numeric text; no characters that change
                            ' case, which rejects "1E3" even though IsNumeric accepts it; and
                            ' digit counts within Var_Length.
                            If Not IsNumeric(tmp_Value) OrElse tmp_Value.ToUpper <> tmp_Value.ToLower OrElse Not Check_Numeric_Value_Length(tmp_Value, tmpRW("Var_Length").ToString, False) Then
                                tmpER_C.FillColor = Color.Red

                                X_Errors_Found = True
                                Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Μη αριθμητική τιμή ή υπέρβαση μήκους. [Επιτρεπτή τιμή (Ακέραιο,Δεκαδικό) = " & tmpRW("Var_Length").ToString & "]"
                                Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                Memo_Errors.ScrollToCaret()
                                Application.DoEvents()
                            End If

                        Case "S"
                            ' Free text applies when there is no lookup query and Var_Length is
                            ' positive. Example: Var_Length 20 rejects a 21-character value.
                            ' Fixed-code fields always take the lookup branch, since their
                            ' Var_Length is 0.
                            If tmpRW("Connection_Method").ToString = "" And CDbl(tmpRW("Var_Length")) > 0 Then

                                If Len(tmp_Value) > CDbl(tmpRW("Var_Length")) Then
                                    tmpER_C.FillColor = Color.Red

                                    X_Errors_Found = True
                                    Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Το μήκος της τιμής υπερβαίνει το όριο των " & tmpRW("Var_Length").ToString & " χαρακτήρων."
                                    Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                    Memo_Errors.ScrollToCaret()
                                    Application.DoEvents()
                                End If

                            Else
                                'Το sql που έχει προετοιμαστεί ελέγχει αν υπάρχει η συγκεκριμένη Τιμή ή όχι στην βάση

                                Dim tmpSQL As String = tmpRW("Connection_Method").ToString.Replace("[Value]", "'" & EscapeSTR(tmp_Value) & "'").ToString
                                ' [Value] in the template's lookup query is replaced by the quoted
                                ' value. Exactly one returned row is required: none means unknown,
                                ' and more than one means ambiguous.
                                Dim resulTable As DataTable = RETURN_TABLE(tmpSQL, "")

                                Select Case resulTable.Rows.Count
                                    Case 0
                                        tmpER_C.FillColor = Color.Red
                                        X_Errors_Found = True
                                        Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Ο πίνακας τιμών του ERP δεν περιλαμβάνει ως πιθανή τιμή την [" & tmp_Value & "]."
                                        Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                        Memo_Errors.ScrollToCaret()
                                        Application.DoEvents()

                                    Case Is > 1
                                        'Δεν υποστηρίζουμε πολλαπλές τιμές
                                        tmpER_C.FillColor = Color.Red
                                        X_Errors_Found = True
                                        Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Η τιμή [" & tmp_Value & "] βρίσκεται πολλαπλές φορές μέσα στον πίνακα τιμών του ERP."
                                        Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                        Memo_Errors.ScrollToCaret()
                                        Application.DoEvents()

                                    Case 1

                                        ' The first column of the single row is the code that is
                                        ' compared below with the fixed-code group's codes.
                                        Dim tmpV As String = resulTable.Rows(0)(0).ToString              'Την τιμή να ψάξει αν υπάρχει στο STX

                                        ' In this branch, each group-level field's code must equal
                                        ' the matching code stored for the fixed-code group in
                                        ' "Omades_STX". Other DBCol values get no extra check.
                                        If CInt(Omada_STX) > -1 Then
                                            'Είναι STX! Κάνει προέλεγχο ότι ανήκει στον νέο στόχο.
                                            Dim tmpRW_STX As DataRow = TMP_DataSet.Tables("Omades_STX").Rows(0)

                                            Select Case tmpRW("DBCol").ToString
                                                Case "p9901" 'Για Ομάδα
                                                    If tmpRW_STX("Κωδικός Ομάδας").ToString <> tmpV Then
                                                        tmpER_C.FillColor = Color.Red             'Να μην πετάει την αναδιάταξη γραμμών
                                                        X_Errors_Found = True
                                                        Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Η μακέτα απαιτεί την τιμή [" & tmpRW_STX("Περιγραφή Ομάδας").ToString & "]."
                                                        Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                                        Memo_Errors.ScrollToCaret()
                                                        Application.DoEvents()
                                                    End If

                                                Case "p9902" 'Για Υποομάδα

                                                    If tmpRW_STX("Κωδικός Υποομάδας").ToString <> tmpV Then
                                                        tmpER_C.FillColor = Color.Red             'Να μην πετάει την αναδιάταξη γραμμών
                                                        X_Errors_Found = True
                                                        Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Η μακέτα απαιτεί την τιμή [" & tmpRW_STX("Περιγραφή Υποομάδας").ToString & "]."
                                                        Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                                        Memo_Errors.ScrollToCaret()
                                                        Application.DoEvents()
                                                    End If

                                                Case "p910" 'Για Οικογένεια


                                                    If tmpRW_STX("Κωδικός Οικογένειας").ToString <> tmpV Then
                                                        tmpER_C.FillColor = Color.Red             'Να μην πετάει την αναδιάταξη γραμμών
                                                        X_Errors_Found = True
                                                        Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Η μακέτα απαιτεί την τιμή [" & tmpRW_STX("Περιγραφή Οικογένειας").ToString & "]."
                                                        Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                                        Memo_Errors.ScrollToCaret()
                                                        Application.DoEvents()
                                                    End If

                                                Case "p911" 'Για Υποοικογένεια

                                                    If tmpRW_STX("Κωδικός Υποοικογένειας").ToString <> tmpV Then
                                                        tmpER_C.FillColor = Color.Red             'Να μην πετάει την αναδιάταξη γραμμών
                                                        X_Errors_Found = True
                                                        Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Η μακέτα απαιτεί την τιμή [" & tmpRW_STX("Περιγραφή Υποοικογένειας").ToString & "]."
                                                        Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                                        Memo_Errors.ScrollToCaret()
                                                        Application.DoEvents()
                                                    End If

                                            End Select
                                        Else

                                            ' Without a fixed-code group, each sub-level must
                                            ' belong to the value given in its parent's column of
                                            ' the same sheet row: p9902 under p9901, p910 under
                                            ' p9902, and p911 under p910.
                                            Select Case tmpRW("DBCol").ToString


                                                Case "p9902"    'Υποομάδα
                                                    'Ψάχνει στο TMP_DataSet πια είναι η στήλη για Ομάδα και παίρνει την Τιμή από το Excel document για αυτήν στην αντίστοιχη σειρά
                                                    Dim OmWS As String = TMP_DataSet.Tables("Pedia_Maketas").Select("[DBCol] = 'p9901'")(0)("Excel ColLetter").ToString        'Παιρνει το γράμμα (!) της Στήλης που είναι η Ομάδα
                                                    ' Reads the parent cell by column letter in the same
                                                    ' row. Example: letter "C" and row index 4 give the
                                                    ' group text of sheet row 5. Select(...)(0) requires
                                                    ' the parent field to exist in the template.
                                                    Dim Row_Omada As String = xlSheet.Rows(tmpER_C.RowIndex)(OmWS).Value.ToString

                                                    'Η Ομάδα (η Τιμή) της συγκεκριμένης Γραμμής στον Excel (την Ομάδα από την οποία χρειάζεται εδώ η Υποομάδα)
                                                    If RETURN_SINGLE_VALUE("SELECT p00 FROM [PEG_DB].i21 WHERE nr01 = (SELECT p01 FROM [PEG_DB].i22 WHERE p00 = '" & EscapeSTR(tmp_Value) & "')") <> Row_Omada Then
                                                        tmpER_C.FillColor = Color.Red             'Να μην πετάει την αναδιάταξη γραμμών
                                                        X_Errors_Found = True
                                                        Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Η Yποομάδα [" & tmp_Value & "] δεν ανήκει στην Oμάδα [" & Row_Omada & "]."
                                                        Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                                        Memo_Errors.ScrollToCaret()
                                                        Application.DoEvents()
                                                    End If

                                                ' Same rule one level down: the parent's description
                                                ' in i22 is looked up through i29 and compared with
                                                ' the text in this row's p9902 column.
                                                Case "p910"     'Οικογένεια
                                                    'Υποομάδα (!) της Συγκεκριμένης Γραμμής στο Excel
                                                    Dim OmWS_Omada As String = TMP_DataSet.Tables("Pedia_Maketas").Select("[DBCol] = 'p9902'")(0)("Excel ColLetter").ToString

                                                    'Υποομάδα (ΟΝΟΜΑ/Κωδικός - αντίστοιχα της τιμής στο Excel) της συγκεκριμένης γραμμής στο Excel
                                                    Dim Row_Omada As String = xlSheet.Rows(tmpER_C.RowIndex)(OmWS_Omada).Value.ToString

                                                    'Υποομάδα που ανήκει η τιμή στο Excel
                                                    If RETURN_SINGLE_VALUE("SELECT p00 FROM [PEG_DB].i22 WHERE nr01 = (SELECT p01 FROM [PEG_DB].i29 WHERE p00 = '" & EscapeSTR(tmp_Value) & "')") <> Row_Omada Then
                                                        tmpER_C.FillColor = Color.Red
                                                        X_Errors_Found = True
                                                        Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Η Oικογένεια [" & tmp_Value & "] δεν ανήκει στην Yποομάδα [" & Row_Omada & "]."
                                                        Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                                        Memo_Errors.ScrollToCaret()
                                                        Application.DoEvents()
                                                    End If


                                                ' Lowest level: the parent's description in i29 is
                                                ' looked up through i30 and compared with the text
                                                ' in this row's p910 column.
                                                Case "p911"     'Υποοικογένεια

                                                    'Οικογένεια (!) της Συγκεκριμένης Γραμμής στο Excel
                                                    Dim OmWS_Omada As String = TMP_DataSet.Tables("Pedia_Maketas").Select("[DBCol] = 'p910'")(0)("Excel ColLetter").ToString

                                                    'Οικογένεια (ΟΝΟΜΑ/Κωδικός - αντίστοιχα της τιμής στο Excel) της συγκεκριμένης γραμμής στο Excel
                                                    Dim Row_Omada As String = xlSheet.Rows(tmpER_C.RowIndex)(OmWS_Omada).Value.ToString

                                                    'Οικογένεια που ανήκει η τιμή στο Excel
                                                    If RETURN_SINGLE_VALUE("SELECT p00 FROM [PEG_DB].i29 WHERE nr01 = (SELECT p01 FROM [PEG_DB].i30 WHERE p00 = '" & EscapeSTR(tmp_Value) & "')") <> Row_Omada Then
                                                        tmpER_C.FillColor = Color.Red
                                                        X_Errors_Found = True
                                                        Memo_Errors.Text &= vbCrLf & "Σειρά: " & (tmpER_C.RowIndex + 1).ToString("D4") & " Η Yποοικογένεια [" & tmp_Value & "] δεν ανήκει στην Oικογένεια [" & Row_Omada & "]."
                                                        Memo_Errors.SelectionStart = Memo_Errors.Text.Length
                                                        Memo_Errors.ScrollToCaret()
                                                        Application.DoEvents()
                                                    End If

                                            End Select

                                        End If

                                End Select

                            End If
                    End Select

                    ' Tested once per value, so a stop is honoured within one value of the click.
                    If Stop_check Then
                        Exit Sub
                    End If
                Next

                ' One " OK" per field for the type step; with errors, the listed rows stand in its
                ' place.
                If Not X_Errors_Found Then Memo_Errors.Text &= " OK"        'Εκτύπωση αποτελέσματος ελέγχου πεδίου αφού ελέγξει ολόκληρη την στήλη για τον τύπο
                X_Errors_Found = False


                If Stop_check Then
                    Exit Sub
                End If

            Next

            ' Reached only when every field was processed without a stop or an early exit. Value
            ' errors logged above do not block it.
            BTN_Update_Data.Enabled = True


        Catch ex As Exception
            ' Catch closes the wait form first, so the error box is not hidden behind it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Check_Data_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after every path, early exits included: it restores the buttons and clears the
            ' stop flag. The update button is left as the body set it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            RibbonPageGroup1.Enabled = True
            BTN_Check_Data.Enabled = True
            BTN_Stop_Data_Check.Enabled = False
            BTN_Maketes_Edit.Enabled = True

            ' Cleared here, so a stop pressed late cannot cancel the next check.
            Stop_check = False

        End Try

    End Sub

    ''' <summary>
    ''' Loads, for the selected template, the fixed-code group code, that group's group-level codes
    ''' and descriptions, and the full field list that the check and update handlers walk through.
    ''' </summary>
    Private Sub Fr_Load_Maketa()
        Try

            'Find Omada STX
            Omada_STX = RETURN_SINGLE_VALUE("SELECT Omada_STX FROM [DEM_DB].m0_pegasus_import_sets WHERE nr01 = '" & EscapeSTR(LUE_Maketes.EditValue.ToString) & "'")

            'Φόρτωση Δεδομένων Του STX Αν Υπάρχει
            Dim strOmadaSTX As String =
            "SELECT
                    i54.nr01	AS `Κωδικός`,
					i54.p02		AS `Περιγραφή`,
					IFNULL(i21.nr01, '')	AS `Κωδικός Ομάδας`,
                    IFNULL(i21.p00, '') 	AS `Περιγραφή Ομάδας`,
					IFNULL(i22.nr01, '')	AS `Κωδικός Υποομάδας`,
                    IFNULL(i22.p00, '') 	AS `Περιγραφή Υποομάδας`,
					IFNULL(i29.nr01, '')	AS `Κωδικός Οικογένειας`,
                    IFNULL(i29.p00, '') 	AS `Περιγραφή Οικογένειας`,
					IFNULL(i30.nr01, '')	AS `Κωδικός Υποοικογένειας`,
                    IFNULL(i30.p00, '') 	AS `Περιγραφή Υποοικογένειας`
				FROM i54
				LEFT JOIN i21 ON i54.p010 = i21.nr01
				LEFT JOIN i22 ON i54.p011 = i22.nr01
				LEFT JOIN i29 ON i54.p012 = i29.nr01
				LEFT JOIN i30 ON i54.p013 = i30.nr01
                WHERE i54.nr01 = '" & EscapeSTR(Omada_STX) & "'"

            ' The LEFT JOINs keep the group row even when a level is unset, and IFNULL turns a
            ' missing code into '', so comparisons against it simply fail instead of throwing.
            If TMP_DataSet.Tables.Contains("Omades_STX") Then
                TMP_DataSet.Tables.Remove("Omades_STX")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(strOmadaSTX, "Omades_STX"))

            'Δημιουργία View Για Όλα Τα Πεδία της Μακέτας (πεδία πίνακα και πεδία STX)

            Dim strQSCHED As String =
                "SELECT
                    m0_pegasus_import_cols.nr01                                                                 AS `NR01`,
                    IF(m0_pegasus_import_cols.name <> '', m0_pegasus_import_cols.name, m0_pegasus_tables.name)  AS `Περιγραφή`,
                    'Table'																						AS `Save_Type`,
                    m0_pegasus_import_cols.DBcol                                                                AS `DBCol`,
                    m0_pegasus_tables.Var_Type                                                                  AS `Var_Type`,

                    IF(m0_pegasus_tables.connected_Table <> '_',
                        CONCAT('SELECT ',
                            REPLACE(m0_pegasus_tables.connected_table_return, '[AS_TABLE].', ''),
                            ' AS \'Περιγραφή\' FROM [PEG_DB].',
                            m0_pegasus_tables.connected_Table,
                            ' ORDER BY Περιγραφή'),
                    '')                                                                                         AS `Connected_Table`,

                    IF(m0_pegasus_import_cols.Forced_Value = '1' OR
                        (SELECT Peg_ID
                        FROM [DEM_DB].m0_pegasus_tables
                        WHERE Table_Name = 'i00'
                          AND REPLACE(Connected_SubTable_Check_Before, '[DB_TABLE].', '') =  m0_pegasus_import_cols.DBcol)
                    <> '',
                    True,
                    False)                                                                                      AS `Forced_Value`,      /*Υποχρεωτικό ΚΑΙ αν είναι από Ομαδα-Υποομάδα - Το ένα υποχρεώνει το άλλο */

                    m0_pegasus_tables.Var_Length                                                                AS `Var_Length`,
                    m0_pegasus_tables.Unique_Values                                                             AS `Unique_Values`,
	
                    IF(m0_pegasus_tables.Is_Connected = '1',
                        CONCAT('SELECT ',
                            m0_pegasus_tables.Connected_Table_Give,
                            ' FROM [PEG_DB].',
                            m0_pegasus_tables.Connected_Table,
                            ' WHERE ',
                            REPLACE(m0_pegasus_tables.connected_Table_Return, '[AS_TABLE].', ''),
                            '=[Value]'
                            ), '')                                                                              AS `Connection_Method`,

                    ''                                              AS `Excel ColIndex`,    /* Θα γράψει αργότερα το Excel Col Index (Στήλη που βρέθηκε) */
                    ''                                              AS `Excel ColLetter`,   /* Θα γράψει αργότερα το Excel Col Letter (Στήλη που βρέθηκε) */
                    'False'                                         AS `Excel Found`,        /* Θα γράψει αργότερα αν η στήλη βρέθηκε ή όχι - Μπορεί να είναι προεραιτική στήλη και δεν πειράζει αν δεν υπάρχει */
                    m0_pegasus_import_cols.Sort_Order			    AS `Sort_Order`

                FROM [DEM_DB].m0_pegasus_import_cols
                LEFT JOIN [DEM_DB].m0_pegasus_tables ON m0_pegasus_import_cols.DBCol = m0_pegasus_tables.Peg_ID AND TABLE_NAME = 'i00'
                WHERE m0_pegasus_import_cols.Import_Set = '" & EscapeSTR(LUE_Maketes.EditValue.ToString) & "'

                UNION

                SELECT
                    CONCAT('A', i53.nr01)                                                                       AS `NR01`,
                    i53.p02                                                                                     AS `Περιγραφή`,
                    'STX'                                                                                       AS `Save Type`,
                    ''                                                                                          AS `DBCol`,
                    'S'                                                                                                         AS `Var_Type`,
                    CONCAT('SELECT p02 AS \'Περιγραφή\' FROM [PEG_DB].i60 WHERE p01 = \'', i53.nr01, '\' ORDER BY Περιγραφή')   AS `Connected_Table`,
                    True                                                                                                        AS `Forced_Value`,
                    0.0                                                                                         AS `Var_Length`,
                    False                                                                                       AS `Unique_Values`,
                    CONCAT('SELECT nr01 FROM [PEG_DB].i60 WHERE p01 = \'', i53.nr01, '\' AND p02 = [Value]')    AS `Connection_Method`,
                    ''                                                                                          AS `Excel ColIndex`,
                    ''                                                                                          AS `Excel ColLetter`,
                    'False'                                                                                     AS `Excel Found`,
                    i53.tax +100                                                                                AS `Sort_Order`

                FROM [PEG_DB].i53
				LEFT JOIN [PEG_DB].i55 ON i53.p01 = i55.p02
				WHERE i55.p01 = '" & Omada_STX & "'
                ORDER BY Sort_Order, Nr01"

            ' The first SELECT gives the template's i00 fields with Save_Type 'Table'. The second
            ' adds the fixed-code lines for the group, with an 'A' prefix on NR01, type 'S',
            ' required, length 0 and Sort_Order tax+100. UNION takes column names from the first
            ' SELECT, so every row has the same columns. [Value] in Connection_Method and the
            ' three Excel placeholder columns are filled in later.
            If TMP_DataSet.Tables.Contains("Pedia_Maketas") Then
                TMP_DataSet.Tables.Remove("Pedia_Maketas")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(strQSCHED, "Pedia_Maketas"))


        Catch ex As Exception
            ' Removing the table on failure is what makes LUE_Maketes_EditValueChanged clear its
            ' lookups and the check report that no template is chosen.
            If TMP_DataSet.Tables.Contains("Pedia_Maketas") Then
                TMP_DataSet.Tables.Remove("Pedia_Maketas")
            End If
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Maketa)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Splits a value at the comma and compares the integer and decimal part lengths with an
    ''' "int,dec" limit. Example: "123,45" against "5,2" gives 3≤5 and 2≤2, so True; "123,456" fails
    ''' on the decimal part.
    ''' </summary>
    Function Check_Numeric_Value_Length(User_Value As String, Accepted_Length As String, Show_Errors As Boolean) As Boolean

        Check_Numeric_Value_Length = False


        'Διαχωρίζει την Τιμή με κόμμα, τσεκάρει το ακέραιο μέρος και το δεκαδικό ξεχωριστά.
        'Ορίζει αν το αποτέλεσμα είναι True ή False
        'Αν Είναι False ανάλογα με την παράμετρο Show_Errors Δείχνει διαλογό λάθους.

        If User_Value.IndexOf(".") <> -1 Then
            If Show_Errors Then MsgBox("Μη αποδεκτός χαρακτήρας [.]" & vbCrLf & "Πληκτρολογήστε το νουμερο με διαχωρισμό μόνο στο δεκαδικό τμήμα με τον χαρακτήρα [,]", MsgBoxStyle.Exclamation, "Μήνυμα Σφάλματος")
            Exit Function
        End If

        ' A limit that is not positive fails every value. CDec throws on text that is not a
        ' number.
        If CDec(Accepted_Length) <= 0 Then
            Exit Function
        End If


        Dim strAL As String() = Accepted_Length.Split(","c)
        ' Resizing to three slots makes indexes 0 and 1 exist even without a comma. Missing parts
        ' become "0" for the limit and "" for the value, so "12" against "5" means 5 integer
        ' digits and 0 decimals.
        ReDim Preserve strAL(2)
        If strAL(0) Is Nothing Then strAL(0) = "0"
        If strAL(1) Is Nothing Then strAL(1) = "0"

        Dim UV() As String = User_Value.ToString.Split(","c)
        ReDim Preserve UV(2)
        If UV(0) Is Nothing Then UV(0) = ""
        If UV(1) Is Nothing Then UV(1) = ""

        ' Plain character counts, so a leading minus sign counts as one integer digit: "-1234" is
        ' 5 long.
        Dim tmpLen_A_Int As Integer = Len(UV(0))
        Dim tmpLen_B_Dec As Integer = Len(UV(1))

        If tmpLen_A_Int <= CInt(strAL(0)) And tmpLen_B_Dec <= CInt(strAL(1)) Then
            Check_Numeric_Value_Length = True
        End If

        If Show_Errors = True And Check_Numeric_Value_Length = False Then
            MsgBox("Μη επιτρεπτό μήκος τιμής. Το πεδίο επιτρέπει αριθμό με " & strAL(0) & " ψηφία στο ακέραιο μέρος και " & strAL(1) & " στο δεκαδικό μέρος.", MsgBoxStyle.Exclamation, "Μήνυμα Σφάλματος")
        End If

    End Function

    ''' <summary>
    ''' Next item code: the highest pno plus one, zero-padded to Peg_pno_Auto_Code_Len. Example:
    ''' "0000041" with width 7 gives "0000042".
    ''' </summary>
    Private Function Find_New_PNO() As String

        Try
            Dim New_pno As String = ""
            Dim Temp_pno As String = RETURN_SINGLE_VALUE("SELECT MAX(pno) FROM [PEG_DB].i00")

            New_pno = (CInt(Temp_pno) + 1).ToString("D" & Peg_pno_Auto_Code_Len)
            ' Returns "" when the new code already exists or its length differs from the old one.
            ' Example: "9999999" becomes "10000000", which has 8 characters against 7. Any
            ' exception, for instance a pno that is not numeric, also returns "".
            If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [PEG_DB].i00 WHERE pno = '" & New_pno & "'") <> 0 Or Len(New_pno) <> Len(Temp_pno) Then
                New_pno = ""
            End If
            Return New_pno
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Inserts one i00 record per data row: the new nr01 and pno, each found template field's
    ''' converted value, and the audit columns. It then inserts one i39 record per fixed-code field,
    ''' and each finished row is painted green. It relies on the values computed by the last check.
    ''' </summary>
    Private Sub BTN_Update_Data_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Data.ItemClick

        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ενημέρωση ERP σε εξέλιξη...")

            RibbonPageGroup1.Enabled = False
            BTN_Check_Data.Enabled = False
            BTN_Update_Data.Enabled = False
            BTN_Maketes_Edit.Enabled = False

            Dim xlSheet As Worksheet = Excel_Control.ActiveWorksheet
            Dim EXCEL_Last_Row_Index As Integer = xlSheet.GetUsedRange().BottomRowIndex      'Γραμμή Μέχρι την Οποία εκτελείται η επανάληψη

            For tmp_Row As Integer = 1 To EXCEL_Last_Row_Index

                ' The description is refreshed only on even rows, which keeps the wait form
                ' responsive with fewer updates.
                If tmp_Row Mod 2 = 0 Then
                    SplashScreenManager1.SetWaitFormDescription("Ενημέρωση ERP σε εξέλιξη..." & vbCrLf & "Εγγραφή: " & tmp_Row & " από " & EXCEL_Last_Row_Index)
                    Application.DoEvents()
                End If

                'Προετοιμασία Διαδικασίας (Insert Row νέο Είδος - Εγγραφές STX)
                Dim tmp_DB_Columns_Table As New List(Of String)
                Dim tmp_DB_Values_Table As New List(Of String)
                Dim tmp_DB_Values_STX As New List(Of String)

                Dim tmp_Insert_Item_SQL As String =
                "INSERT INTO [PEG_DB].i00 ("
                ' Used as the item's nr01 and again as the i00 field of each of its i39 records.
                Dim FreeNR01 As Long = Find_New_NR01("i00")
                tmp_DB_Columns_Table.Add("nr01")
                tmp_DB_Values_Table.Add("'" & FreeNR01.ToString & "'")

                Dim New_pno As String = Find_New_PNO()
                ' Stopping here ends the loop; statements for earlier rows have already been
                ' passed to DATABASE_UPDATE, and their rows stay painted green.
                If New_pno = "" Then
                    If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                    DevExpress.XtraEditors.XtraMessageBox.Show("Αδύνατη κατασκευή νέου κωδικού. Η διαδικασία διακόπτεται.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                tmp_DB_Columns_Table.Add("pno")
                tmp_DB_Values_Table.Add("'" & New_pno & "'")


                ' Each template field contributes a column value, a fixed-code statement, or
                ' nothing when its column was not found.
                For Each tmp_IC As DataRow In TMP_DataSet.Tables("Pedia_Maketas").Rows

                    ' CBool converts the stored "True"/"False" text; the cell is read by the
                    ' column index saved during the check.
                    Dim tmp_cell As String = If(CBool(tmp_IC("Excel Found")), xlSheet(tmp_Row, CInt(tmp_IC("Excel ColIndex"))).Value.ToString, "")

                    If CBool(tmp_IC("Excel Found")) = True Then

                        If tmp_IC("Save_Type").ToString = "Table" Then

                            ' The column is added first, and each Case must add exactly one value
                            ' or remove the column again.
                            tmp_DB_Columns_Table.Add(tmp_IC("DBCol").ToString)


                            Select Case tmp_IC("Var_Type").ToString
                                Case "N"
                                    ' Var_Length "10,2" splits into ["10", "2"]; the second part
                                    ' sets the decimals written.
                                    Dim LenSplit() As String = tmp_IC("Var_Length").ToString.Split(New String() {","}, StringSplitOptions.RemoveEmptyEntries)
                                    If String.IsNullOrWhiteSpace(tmp_cell) Then
                                        ' A blank numeric cell drops its column, so the database
                                        ' default applies instead of an empty string.
                                        tmp_DB_Columns_Table.RemoveAt(tmp_DB_Columns_Table.Count - 1)
                                    Else
                                        ' CDbl reads the cell with the current culture, and "F"
                                        ' with US_Culture writes a "." separator. Example: 3.5
                                        ' with "10,2" gives '3.50'; with no decimal part it gives
                                        ' '4', since 3.5 rounds up.
                                        tmp_DB_Values_Table.Add("'" & CDbl(tmp_cell).ToString("F" & If(LenSplit.Length > 1, LenSplit(1), "0"), US_Culture.NumberFormat) & "'")
                                    End If


                                Case "B"
                                    ' Matches the true forms the check accepted; everything else,
                                    ' blanks included, is written as '0'.
                                    If {"Ναι", "True", "1"}.Contains(tmp_cell) Then
                                        tmp_DB_Values_Table.Add("'1'")
                                    Else
                                        tmp_DB_Values_Table.Add("'0'")
                                    End If

                                Case "S"
                                    ' Mirrors the check's split: free text is escaped as typed,
                                    ' and lookup fields store the first value returned by their
                                    ' Connection_Method query.
                                    If tmp_IC("Connection_Method").ToString = "" And CDbl(tmp_IC("Var_Length")) > 0 Then
                                        tmp_DB_Values_Table.Add("'" & EscapeSTR(tmp_cell) & "'")
                                    Else
                                        Dim tableValue As String = RETURN_SINGLE_VALUE(tmp_IC("Connection_Method").ToString.Replace("[Value]", "'" & EscapeSTR(tmp_cell) & "'").ToString)
                                        tmp_DB_Values_Table.Add("'" & EscapeSTR(tableValue) & "'")
                                    End If

                                ' Types other than N, B and S are written as escaped text.
                                Case Else
                                    tmp_DB_Values_Table.Add("'" & EscapeSTR(tmp_cell) & "'")
                            End Select

                        End If

                        ' Fixed-code fields do not go into the i00 INSERT; a separate i39
                        ' statement is built for each of them.
                        If CBool(tmp_IC("Excel Found")) Then
                            'Εγγραφές Για Κατευθείαν STX για τις ομάδες
                            If tmp_IC("Save_Type").ToString = "STX" Then
                                ' The group code comes from "Omades_STX", filled when the template
                                ' was chosen.
                                Dim Omada As String = EscapeSTR(TMP_DataSet.Tables("Omades_STX").Rows(0)("Κωδικός").ToString)
                                Dim STX_Periexomeno As String = EscapeSTR(tmp_IC("Περιγραφή").ToString)
                                ' Finds the group's line whose description equals this field's
                                ' description, the same text the sheet header had to match.
                                Dim STX_Grammh_Periexomenou As String = EscapeSTR(RETURN_SINGLE_VALUE("SELECT
								i53.p01
							FROM [PEG_DB].i53
							LEFT JOIN [PEG_DB].i55 ON i53.p01 = i55.p02
							WHERE i55.p01 = '" & Omada & "'
                              AND i53.p02 = '" & STX_Periexomeno & "'"))
                                ' The stored value is the code returned by the field's lookup, the
                                ' same query that the check required to return exactly one row.
                                Dim STX_Timh As String = EscapeSTR(RETURN_SINGLE_VALUE(tmp_IC("Connection_Method").ToString.Replace("[Value]", "'" & EscapeSTR(tmp_cell) & "'")))

                                ' The nr01 placeholder is replaced only when the statement runs,
                                ' so each i39 record gets its own Find_New_NR01 value after the
                                ' item insert.
                                Dim temp_STX As String = "INSERT INTO [PEG_DB].i39 (nr01, p01, p03, p07, p02, p08, p06, p04, p05, i00, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('[%%i39_nr01%%]', 
'" & New_pno & "', 
'0', 
'" & Omada & "', 
'" & STX_Grammh_Periexomenou & "', 
'" & STX_Timh & "', 
'1', 
'<!--Pegasus Html Memo -->', 
'<!--Pegasus Html Memo -->', 
'" & FreeNR01.ToString & "', 
" & GET_REM_For_ERP_Insert() & ")"

                                tmp_DB_Values_STX.Add(temp_STX)
                            End If
                        End If

                    End If

                Next

                'Τέλος Για Insert
                tmp_Insert_Item_SQL &= String.Join(", ", tmp_DB_Columns_Table.ToArray)
                ' The audit columns come after the template columns, and the values from
                ' GET_REM_For_ERP_Insert are appended in the same order.
                tmp_Insert_Item_SQL &= ", remdate, remtime, remuser, remfdate, remftime, remfuser) 
VALUES
("
                tmp_Insert_Item_SQL &= String.Join(", ", tmp_DB_Values_Table.ToArray)
                tmp_Insert_Item_SQL &= ", " & GET_REM_For_ERP_Insert() & ")"

                ' The item goes first; its i39 records carry its pno and nr01 and follow it.
                DATABASE_UPDATE(tmp_Insert_Item_SQL)

                If tmp_DB_Values_STX.Count > 0 Then
                    For Each tmp_STX_temp_String As String In tmp_DB_Values_STX
                        ' Find_New_NR01 is called once per statement, right before it runs.
                        DATABASE_UPDATE(tmp_STX_temp_String.Replace("[%%i39_nr01%%]", Find_New_NR01("i39").ToString))
                    Next
                End If

                ' tmp_Row is zero-based, so adding 1 gives the A1 row number. Example: tmp_Row 1
                ' with a last used column "E" paints "A2:E2".
                Dim celRange As String = "A" & (tmp_Row + 1).ToString & ":" & xlSheet.[Columns](xlSheet.GetUsedRange().RightColumnIndex).Heading & (tmp_Row + 1).ToString

                xlSheet(celRange).FillColor = Color.LightGreen
                Application.DoEvents()

            Next

            ' The success message is shown only after every row has been processed.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show("Η καταχώρηση ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Data_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' BTN_Update_Data is not re-enabled, so importing again needs a new check, and that
            ' check also refreshes the auto-code width.
            RibbonPageGroup1.Enabled = True
            BTN_Check_Data.Enabled = True
            BTN_Stop_Data_Check.Enabled = False
            BTN_Maketes_Edit.Enabled = True

            Stop_check = False

        End Try


    End Sub

    ''' <summary>
    ''' Opens the template editor modally. When it closes, the templates are reloaded and the update
    ''' is disabled, because the chosen template may have changed.
    ''' </summary>
    Private Sub BTN_Maketes_Edit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Maketes_Edit.ItemClick
        Apothikh_Eidh_Import_Maketes.ShowDialog()
        'Μετά το Κλείσιμο Επανάφερε τις μακέτες
        Fr_Load_Maketes_Eisagwghs()
        BTN_Update_Data.Enabled = False
    End Sub

    ''' <summary>
    ''' Handles form closing by disposing the form.
    ''' </summary>
    Private Sub Apothikh_Eidh_Import_Load(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing, MyBase.FormClosing
        'Απόρριψη της Φόρμας
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Disabling the button at once prevents repeat clicks; the loops notice the flag at their next
    ''' test.
    ''' </summary>
    Private Sub BTN_Stop_Data_Check_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Stop_Data_Check.ItemClick

        BTN_Stop_Data_Check.Enabled = False
        Stop_check = True

    End Sub

    ''' <summary>
    ''' Shows the allowed values of the chosen linked field by running its Connected_Table query.
    ''' </summary>
    Private Sub LUE_Pinakes_Pediwn_Maketas_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pinakes_Pediwn_Maketas.EditValueChanged
        'Φόρτωση των επιτρεπτών τιμών του επιλεγμένου πεδίου από τον πίνακα του ERP
        Try

            ' A cleared selection, as set by the template handler, empties the list instead of
            ' querying.
            If LUE_Pinakes_Pediwn_Maketas.EditValue Is Nothing Then
                LB_Times_Pediwn.DataSource = Nothing
                Exit Sub
            End If

            ' Finds the template row by NR01, the lookup's value member, and takes its ready-made
            ' query; CopyToDataTable throws if no row matches.
            Dim strQSCHED As String = TMP_DataSet.Tables("Pedia_Maketas").Select("NR01 = '" & LUE_Pinakes_Pediwn_Maketas.EditValue.ToString & "'").CopyToDataTable.Rows(0)("Connected_Table").ToString
            Dim resultFIELD As DataTable = RETURN_TABLE(strQSCHED, "Temp")

            LB_Times_Pediwn.DisplayMember = "Περιγραφή"
            ' Display and value members are set before the source is bound.
            LB_Times_Pediwn.ValueMember = "NR01"
            LB_Times_Pediwn.DataSource = resultFIELD

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Pinakes_Pediwn_Maketas_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the list's current text to the clipboard; nothing happens when the text is empty.
    ''' </summary>
    Private Sub BTN_Copy_Click(sender As Object, e As EventArgs) Handles BTN_Copy.Click
        Try
            If LB_Times_Pediwn Is Nothing OrElse LB_Times_Pediwn.Text = "" Then Exit Sub
            My.Computer.Clipboard.SetText(LB_Times_Pediwn.Text)
        Catch ex As Exception
            MsgBox("Αδύνατη αντιγραφή στον Clipboard", MsgBoxStyle.Exclamation, "Μήνυμα Σφάλματος")
        End Try
    End Sub

End Class
