Imports System.IO
Imports System.Threading
Imports SelteVel_ERP_Manager.SplashScreen_ProcessCommand
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraSplashScreen

Partial Public Class Parastatiko_Apo_Excel_Unitron
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Mode "1" takes the purchase price from an Excel column and mode "2" from a database price
    ''' column. Any other value leaves both editors as they are.
    ''' </summary>
    Private Sub RDG_Sysxetismos_EditValueChanged(sender As Object, e As EventArgs) Handles RDG_Sysxetismos.EditValueChanged

        Select Case RDG_Sysxetismos.EditValue.ToString()
            Case "1"

                Combo_Timh_Agoras_XLS.Enabled = True
                LUE_Timh_Agoras_PEG.Enabled = False

            Case "2"

                Combo_Timh_Agoras_XLS.Enabled = False
                LUE_Timh_Agoras_PEG.Enabled = True

        End Select

    End Sub

    Private Sub BTN_Check_Data_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Check_Data.ItemClick

        Try

            ' Each required choice is checked before any work starts, so a missing choice stops
            ' the run with no grid or sheet changes.
            If Combo_Fyllo_Excel.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει αρχείο ή φύλλο εργασίας Excel.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Combo_Sthlh_Kwd_Ergostasiou.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει στήλη αναζήτησης Αντιστοιχίας (Κωδ. Εργοστασίου).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Combo_Sthlh_SN.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει στήλη αναζήτησης Serial Number.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Only the price source of the selected mode is required; the other editor may stay
            ' empty.
            Select Case RDG_Sysxetismos.EditValue.ToString()
                Case "1"

                    If Combo_Timh_Agoras_XLS.EditValue Is Nothing Then
                        XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει στήλη αναζήτησης τιμής αγοράς.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                Case "2"

                    If LUE_Timh_Agoras_PEG.EditValue Is Nothing Then
                        XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει στήλη αναζήτησης τιμής αγοράς.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

            End Select

            ' The serial list is cleared so serials from an earlier check don't count as
            ' duplicates here. GV_List_RowCellStyle also reads this list to paint repeated serials
            ' red.
            Serial_Numbers_List.Clear()

            ' The query's columns set the shape of Stoixeia_Eidwn, and each matched Excel row is
            ' later added with ImportRow.
            Dim Eidos_Query =
                    "SELECT
                    nr01    AS `ΜΚ`,
                    'F'     AS `Ενεργό`,
                    pno     AS `Κωδικός`,
                    p9001   AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
                    name    AS `Περιγραφή`,
                    ''      AS `Serial Number`,
                    'F'     AS `Παρακολουθεί Serial Number`,
                    timh1   AS `Τιμή Αγοράς`
                FROM [PEG_DB].i00 WHERE p9001 = 'ΑΒΓΔΕΖΗΘ'"

            ' The table is replaced and the grid rebound, so rows from an earlier check are
            ' dropped.
            If TMP_DataSet.Tables.Contains("Stoixeia_Eidwn") Then TMP_DataSet.Tables.Remove("Stoixeia_Eidwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Eidos_Query, "Stoixeia_Eidwn"))

            Grid_List.DataSource = TMP_DataSet.Tables("Stoixeia_Eidwn")

            Dim Worksheet = XLS_Workbook.Worksheets.ActiveWorksheet
            Dim UsedRan = Worksheet.GetUsedRange()

            ' The whole sheet is reset to white first, so green and red marks from an earlier
            ' check don't stay.
            Worksheet.Cells.FillColor = Color.White

            SplashScreenManager.CloseForm(False)
            SplashScreenManager.ShowForm(Me, GetType(WaitForm_Progress), True, True, False)
            ' The maximum is the used range's row count minus one, which is the last index the
            ' loop reaches.
            SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetMaximum, UsedRan.RowCount - 1)
            SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetDescription, "Αναζήτηση Δεδομένων σε εξέλιξη...")
            Thread.Sleep(25)

            ' With the titles box checked, row 0 is skipped as a header. For example, a used range
            ' of 11 rows gives data rows 1 to 10.
            For I = If(Chk_Titloi.Checked, 1, 0) To UsedRan.RowCount - 1

                ' The column combos hold column headings such as "B", so each cell is read by
                ' heading from row I.
                Dim CELL_Kwdikos_Ergostasiou = Worksheet.Rows(I)(Combo_Sthlh_Kwd_Ergostasiou.EditValue.ToString())

                Dim CELL_Serial_Number = Worksheet.Rows(I)(Combo_Sthlh_SN.EditValue.ToString())

                CELL_Kwdikos_Ergostasiou.Fill.BackgroundColor = Color.White
                CELL_Kwdikos_Ergostasiou.Font.Color = Color.Black

                ' Excel values are escaped for a MySQL string literal by doubling backslashes and
                ' single quotes, so O'Neil becomes O''Neil. Ενεργό is 'T' when p203 is null, 'F'
                ' or '0'. Παρακολουθεί Serial Number is 'F' for the same ps01 values. The price
                ' placeholder is replaced below.
                Dim script As String =
                    "SELECT
                        nr01    AS `ΜΚ`,
                        IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F') AS `Ενεργό`,
                        pno     AS `Κωδικός`,
                        p9001   AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
                        name    AS `Περιγραφή`, 
'" & CELL_Serial_Number.Value.ToString.Replace("\", "\\").Replace("'", "''") & "' AS `Serial Number`, 
                        IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')  AS `Παρακολουθεί Serial Number`,
                        [%%Timh_Agoras%%]   AS `Τιμή Αγοράς`
                    FROM [PEG_DB].i00 WHERE p9001 = '" & CELL_Kwdikos_Ergostasiou.Value.ToString.Replace("\", "\\").Replace("'", "''") & "'"

                Select Case RDG_Sysxetismos.EditValue.ToString()
                    Case "1"

                        ' In mode 1 a non-numeric price stops the whole run. The progress form is
                        ' closed and the grid unbound, so a partial result isn't shown.
                        Dim CELL_Timh_Agoras = Worksheet.Rows(I)(Combo_Timh_Agoras_XLS.EditValue.ToString())
                        If Not IsNumeric(CELL_Timh_Agoras.Value.ToString) Then
                            SplashScreenManager.CloseForm(False)
                            XtraMessageBox.Show(Me, "Η τιμή που βρέθηκε στην στήλη [Τιμή Αγοράς] δεν είναι αριθμητική. Η διαδικασία Διακόπτεται.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Grid_List.DataSource = Nothing
                            Exit Sub
                        End If

                        ' The Excel price is inserted quoted, as a literal value.
                        script = script.Replace("[%%Timh_Agoras%%]", "'" & CELL_Timh_Agoras.Value.ToString & "'")

                    Case "2"

                        ' In mode 2 the hidden i00_Value column of the chosen lookup row holds a
                        ' column expression, for example key "2" gives i00.p610. It replaces the
                        ' placeholder unquoted, so the query reads that price column of each item.
                        Dim Timh_Agoras = DirectCast(REP_LUE_Timh_Agoras_PEG.GetDataSourceRowByKeyValue(LUE_Timh_Agoras_PEG.EditValue), DataRowView)("i00_Value").ToString()
                        script = script.Replace("[%%Timh_Agoras%%]", Timh_Agoras)

                End Select

                ' Eidos is rebuilt for every Excel row, and only its first row is imported. When
                ' several items share the same factory code, only one is added.
                If TMP_DataSet.Tables.Contains("Eidos") Then TMP_DataSet.Tables.Remove("Eidos")
                TMP_DataSet.Tables.Add(RETURN_TABLE(script, "Eidos"))

                ' Cells of found codes turn green and cells of unmatched codes turn red, so the
                ' user can see in the sheet which rows were not found.
                If TMP_DataSet.Tables("Eidos").Rows.Count > 0 Then

                    TMP_DataSet.Tables("Stoixeia_Eidwn").ImportRow(TMP_DataSet.Tables("Eidos").Rows(0))
                    CELL_Kwdikos_Ergostasiou.Fill.BackgroundColor = Color.LimeGreen
                    ' Empty serials are not collected, so blank serial cells never count as
                    ' duplicates.
                    If Not TMP_DataSet.Tables("Eidos").Rows(0)("Serial Number").ToString = "" Then Serial_Numbers_List.Add(TMP_DataSet.Tables("Eidos").Rows(0)("Serial Number").ToString)

                    Application.DoEvents()
                Else
                    CELL_Kwdikos_Ergostasiou.Fill.BackgroundColor = Color.Red
                End If

                SplashScreenManager.Default.SendCommand(WaitForm_Progress.SplashScreenCommand.SetProgress, 0)

            Next

            SplashScreenManager.CloseForm(False)
            XtraMessageBox.Show(Me, "Η αναζήτηση δεδομένων ολοκληρώθηκε.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Duplicates are found by comparing the count with the distinct count. For example,
            ' serials A, B, A give 3 against 2, so export is disabled.
            Dim Serial_Numbers_List_Count_2 = Serial_Numbers_List.Distinct.ToList

            If Serial_Numbers_List.Count <> Serial_Numbers_List_Count_2.Count Then

                XtraMessageBox.Show(Me, "Βρέθηκαν διπλά Serial Numbers. Διορθώστε τις λανθασμένες τιμές για να ενεργοποιηθεί η εξαγωγή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

                BTN_Export_To_ERP_File.Enabled = False

            Else
                BTN_Export_To_ERP_File.Enabled = True
            End If

        Catch ex As Exception

            SplashScreenManager.CloseForm(False)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Combo_Fyllo_Excel_EditValueChanged)." & Environment.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub BTN_Export_To_ERP_File_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_To_ERP_File.ItemClick

        Try

            ' Export reads the grid, not the sheet, so it needs at least one checked row.
            If GV_List.RowCount = 0 Then
                XtraMessageBox.Show(Me, "Η λίστα δεν έχει εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' RowCount and GetRowCellValue work on the rows the view shows, so an active find
            ' filter would leave hidden rows out of the file.
            If Chk_Show_Find.Checked Then
                XtraMessageBox.Show(Me, "Δεν μπορείτε να κάνετε εξαγωγή όσο η αναζήτηση είναι ενεργοποιημένη.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim ARTICLE_Kwdikos_List As New List(Of String)

            For I = 0 To GV_List.RowCount - 1
                ARTICLE_Kwdikos_List.Add(GV_List.GetRowCellValue(I, "Κωδικός").ToString)
            Next

            ' Distinct keeps each code once, in the order it first appears, and this order becomes
            ' the line order of the file.
            ARTICLE_Kwdikos_List = ARTICLE_Kwdikos_List.Distinct.ToList()

            ' The TextBox only collects the text. Its starting newline makes the file begin with
            ' an empty line.
            Dim Activated_Textbox_ARTICLE As New TextBox With {.Text = Environment.NewLine}

            For I = 0 To ARTICLE_Kwdikos_List.Count - 1

                Dim Timh_Agoras_2 As Double = 0
                Dim READER_Index As Double = 0

                Dim SN_List As String = ""
                Dim SN_List_2 As String = ""

                ' For each code, the quantity is the number of its grid rows, and the price is
                ' taken from the last of those rows.
                For ctr = 0 To GV_List.RowCount - 1

                    If ARTICLE_Kwdikos_List(I).ToString = GV_List.GetRowCellValue(ctr, "Κωδικός").ToString Then

                        Timh_Agoras_2 = GV_List.GetRowCellValue(ctr, "Τιμή Αγοράς")
                        READER_Index += 1

                        SN_List += GV_List.GetRowCellValue(ctr, "Serial Number").ToString & " "
                        SN_List_2 += "2;" & GV_List.GetRowCellValue(ctr, "Serial Number").ToString & ";" & Environment.NewLine

                    End If

                Next

                ' Each code writes a "1;" line and then one "2;" line per serial. For example,
                ' code X with serials A and B at price 10 gives "1;X;;2;10;;;;;;SN: A B ;", then
                ' "2;A;" and "2;B;".
                Activated_Textbox_ARTICLE.Text += "1;"

                Activated_Textbox_ARTICLE.Text += ARTICLE_Kwdikos_List(I).ToString & ";"    'Κωδικός Ειδ.
                Activated_Textbox_ARTICLE.Text += ";"                                       'Ολογραφ Περιγρ.
                Activated_Textbox_ARTICLE.Text += READER_Index & ";"                        'Ποσότητα
                ' Concatenating a Double uses the current culture, so 10.5 may be written as
                ' "10,5".
                Activated_Textbox_ARTICLE.Text += Timh_Agoras_2 & ";"                       'Μονάδα Τιμής
                Activated_Textbox_ARTICLE.Text += ";;;;;;SN: " & SN_List & ";" & Environment.NewLine 'Γραμμή Τελευταίου Κελιού
                Activated_Textbox_ARTICLE.Text += SN_List_2

            Next

            Dim SFD As New XtraSaveFileDialog With {.Filter = "CSV Documents (.csv)|*.csv", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If SFD.ShowDialog() = DialogResult.OK Then

                ' An existing file with the chosen name is overwritten, not appended to.
                My.Computer.FileSystem.WriteAllText(SFD.FileName, Activated_Textbox_ARTICLE.Text, False)

            End If

            If Check_File_Exists(SFD.FileName) Then
                If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & Environment.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start("""" & SFD.FileName & """")
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Export_To_ERP_File_ItemClick)." & Environment.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fr_Load_Combo_Database_Values()
        Try

            ' Each key is paired with an i00 price column expression and a description.
            ' BTN_Check_Data_ItemClick inserts the expression into its query in mode 2.
            Dim Eshop_Mapping_Query =
                "SELECT
                    '1' AS `Κωδικός`, 'i00.timh1'  AS 'i00_Value', 'Τιμή Κόστους' AS 'Περιγραφή'
                UNION SELECT
                    '2' AS `Κωδικός`, 'i00.p610'  AS 'i00_Value', 'Τιμή Αγοράς' AS 'Περιγραφή'
                UNION SELECT
                    '3' AS `Κωδικός`, 'i00.timh4'  AS 'i00_Value', 'Τιμή Υπερχονδρικής' AS 'Περιγραφή'
                UNION SELECT
                    '4' AS `Κωδικός`, 'i00.timh3'  AS 'i00_Value', 'Τιμή Χονδρικής' AS 'Περιγραφή'
                UNION SELECT
                    '5' AS `Κωδικός`, 'i00.timh2'  AS 'i00_Value', 'Τιμή Λιανικής' AS 'Περιγραφή'"

            If TMP_DataSet.Tables.Contains("Timokatalogos") Then TMP_DataSet.Tables.Remove("Timokatalogos")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Eshop_Mapping_Query, "Timokatalogos"))

            ' The user sees the description and the editor stores the key. The expression column
            ' is hidden but is still read through GetDataSourceRowByKeyValue.
            REP_LUE_Timh_Agoras_PEG.DisplayMember = "Περιγραφή"
            REP_LUE_Timh_Agoras_PEG.ValueMember = "Κωδικός"
            REP_LUE_Timh_Agoras_PEG.DataSource = TMP_DataSet.Tables("Timokatalogos")
            REP_LUE_Timh_Agoras_PEG.PopulateColumns()

            REP_LUE_Timh_Agoras_PEG.Columns("i00_Value").Visible = False

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Combo_Database_Values)." & Environment.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Κλείσιμο φόρμ και αποθήκευση GridView layout
    Private Sub Parastatiko_Apo_Excel_Unitron_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Unchecking raises Chk_Show_Find_CheckedChanged, which clears the find text and hides the
        ' panel before the layouts are saved.
        Chk_Show_Find.Checked = False

        'Αποθήκευση Layout στοιχείων του Grid.
        For Each View As BandedGridView In Grid_List.ViewCollection

            Try
                ' Each view's layout is saved under the form's and the view's names. A failure is
                ' reported for that view and the loop goes on with the next one.
                Dim Stream As New MemoryStream()
                View.SaveLayoutToStream(Stream)
                Save_Grid_Layout(Name, View.Name, Stream.ToArray())
            Catch ex As Exception
                XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Parastatiko_Apo_Excel_Unitron_FormClosing). // Αδύνατη αποθήκευση View Layout [" & View.Name & "]" & Environment.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Next

        ' Disposing means the next opening starts from a new instance with a fresh state.
        Dispose()

    End Sub

    ''' <summary>
    ''' Question content for the XtraDialog in BTN_Export_XLS_ItemClick. Value "1" selects
    ''' data-aware export of the parent list, and "2" selects WYSIWYG export that includes expanded
    ''' detail lists.
    ''' </summary>
    Public Class MessageControl

        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public ReadOnly Property RDG_Value() As String
            Get
                ' RDG_Type starts at "1", so when the dialog is not shown this returns "1".
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        Sub New()

            Dim layoutControl1 As New DevExpress.XtraLayout.LayoutControl() With {.Dock = DockStyle.Fill}

            Question_Label1 = New LabelControl() With {.Text = $"Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?{Environment.NewLine}", .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Question_Label2 = New LabelControl() With {.Text = ""}

            Dim RDG_Sysxetismos_ARTICLE As New RadioGroup With {.EditValue = "1"}
            ' RDG_Type is replaced by this group, so its EditValue of "1" is the default that
            ' RDG_Value returns.
            RDG_Type = RDG_Sysxetismos_ARTICLE

            Question_Label3 = New LabelControl() With {.Text = ""}

            Dim LBL_Ekshghsh_Theygatrikwn As New LabelControl() With {.Text = $"*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand.{Environment.NewLine}*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze.{Environment.NewLine}", .AutoSizeMode = LabelAutoSizeMode.Vertical}
            LBL_Ekshghsh_Theygatrikwn.ForeColor = Color.Blue
            Question_Label4 = LBL_Ekshghsh_Theygatrikwn

            Dim Gonikh_Lista As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim Gonikh_Kai_Theygatrikh_Lista As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}

            RDG_Type.Properties.Items.AddRange({Gonikh_Lista, Gonikh_Kai_Theygatrikh_Lista})
            ' One column stacks the two choices vertically.
            RDG_Type.Properties.Columns = 1

            layoutControl1.AddItem(String.Empty, Question_Label1)
            layoutControl1.AddItem(String.Empty, Question_Label2)

            layoutControl1.AddItem($" ", RDG_Type)
            layoutControl1.AddItem(String.Empty, Question_Label3)
            layoutControl1.AddItem($"  ", Question_Label4)

            Controls.Add(layoutControl1)

            ' The size is scaled by the main form's ratios. For example, ratios of 1.2 give 180 by
            ' 600.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)

        End Sub

    End Class

End Class
