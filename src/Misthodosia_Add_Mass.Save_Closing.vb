Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils

Partial Public Class Misthodosia_Add_Mass
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves every grid row in three passes: two validate and one writes. Any failed check stops
    ''' the handler before the write pass, so a rejected batch inserts nothing.
    ''' </summary>
    Private Sub BTN_Add_Mass_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Mass.ItemClick
        Try

            ' An empty list is refused at once. This also ensures that row 0, read for the success
            ' message, exists.
            If GV_List.RowCount = 0 Then
                XtraMessageBox.Show("Δεν βρέθηκαν μισθοί προς καταχώρηση.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Each of the nine amount columns must hold a value in every row. The write pass
            ' converts them with CDbl, which cannot convert DBNull.
            For i As Integer = 0 To GV_List.RowCount - 1
                If IsDBNull(GV_List.GetRowCellValue(i, "Παροχή 1")) OrElse IsDBNull(GV_List.GetRowCellValue(i, "Παροχή 2")) OrElse IsDBNull(GV_List.GetRowCellValue(i, "Παροχή 3")) OrElse
                IsDBNull(GV_List.GetRowCellValue(i, "Bonus")) OrElse IsDBNull(GV_List.GetRowCellValue(i, "Μισθός")) OrElse
                IsDBNull(GV_List.GetRowCellValue(i, "Ι.Κ.Α (Εργαζόμενου)")) OrElse IsDBNull(GV_List.GetRowCellValue(i, "Ι.Κ.Α (Εργοδότη)")) OrElse
                IsDBNull(GV_List.GetRowCellValue(i, "Ε.Φ.Κ.Α")) OrElse IsDBNull(GV_List.GetRowCellValue(i, "Φ.Μ.Υ")) Then
                    XtraMessageBox.Show("Ελέγξτε τα πεδία τιμών. Δεν έχουν όλα αριθμητικές τιμές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next


            ' Second pass. A row is rejected if its employer total is zero or its check column
            ' reads "F", which the message treats as a payroll already on record for that
            ' employee.
            For i As Integer = 0 To GV_List.RowCount - 1
                If CDec(GV_List.GetRowCellValue(i, "Σύνολο Πληρωμών (Από Εργοδότη)")) = 0 Then
                    XtraMessageBox.Show("Ο μισθός του εργαζόμενου [" & GV_List.GetRowCellValue(i, "Εργαζόμενος").ToString.Trim & "] είναι μηδενικός.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                If GV_List.GetRowCellValue(i, "Έλεγχος").ToString = "F" Then
                    XtraMessageBox.Show("Βρέθηκε καταχωρημένη μισθοδοσία για τον εγαζόμενο [" & GV_List.GetRowCellValue(i, "Εργαζόμενος").ToString.Trim & "]. Μπορείτε να αφαιρέσετε την εγγραφή για να καταχωρήσετε τις υπόλοιπες.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            Next

            ' Write pass. Each row gets one payroll insert, plus a payment insert when it has a
            ' non-zero payment amount.
            For i As Integer = 0 To GV_List.RowCount - 1
                ' Amounts are written with two decimals in US_Culture's number format, so 1234.5
                ' becomes 1234.50 whatever the user's locale. Remarks are cut to 1000 characters,
                ' and the text from GET_REM_For_ERP_Insert fills the six trailing rem columns.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia (
                    year, month, month_name, typos, ergazomenos_nr01, paroxh1, paroxh2, paroxh3, bonus, misthos, ika_ergazomenou, ika_ergodoth, efka, fmy, info,
                    remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & EscapeSTR(GV_List.GetRowCellValue(i, "Έτος").ToString) & "', 
'" & EscapeSTR(GV_List.GetRowCellValue(i, "ID Μήνα").ToString) & "', 
'" & EscapeSTR(GV_List.GetRowCellValue(i, "Μήνας").ToString) & "', 
'" & EscapeSTR(GV_List.GetRowCellValue(i, "Τύπος").ToString) & "', 
'" & EscapeSTR(GV_List.GetRowCellValue(i, "ID Εργαζόμενου").ToString) & "', 
'" & CDbl(GV_List.GetRowCellValue(i, "Παροχή 1")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(GV_List.GetRowCellValue(i, "Παροχή 2")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(GV_List.GetRowCellValue(i, "Παροχή 3")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(GV_List.GetRowCellValue(i, "Bonus")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(GV_List.GetRowCellValue(i, "Μισθός")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(GV_List.GetRowCellValue(i, "Ι.Κ.Α (Εργαζόμενου)")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(GV_List.GetRowCellValue(i, "Ι.Κ.Α (Εργοδότη)")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(GV_List.GetRowCellValue(i, "Ε.Φ.Κ.Α")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(GV_List.GetRowCellValue(i, "Φ.Μ.Υ")).ToString("F2", US_Culture.NumberFormat) & "', 
'" & EscapeSTR(String_Limit(GV_List.GetRowCellValue(i, "Παρατηρήσεις").ToString, 1000)) & "', 
" & GET_REM_For_ERP_Insert() & ")")

                ' A zero payment amount adds no payment record. Otherwise the payment is stamped
                ' with the current date (yyyy-MM-dd) and time (HH:mm) and carries a fixed note.
                If CDec(GV_List.GetRowCellValue(i, "Ποσό Πληρωμής")) <> 0 Then
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes (
                        ergazomenos_nr01, hmeromhnia, wra, poso, sxolia,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & EscapeSTR(GV_List.GetRowCellValue(i, "ID Εργαζόμενου").ToString) & "', '" & Date.Now.ToString("yyyy-MM-dd") & "', 
'" & Date.Now.ToString("HH:mm") & "', 
'" & CDec(GV_List.GetRowCellValue(i, "Ποσό Πληρωμής")).ToString("F2", US_Culture.NumberFormat) & "', 
'Πληρωμή από Καταχώρηση Μαζικής Μισθοδοσίας', 
" & GET_REM_For_ERP_Insert() & ")")

                End If

            Next

            ' Row 0's type stands for the whole batch, and RowCount gives the number of employees
            ' reported.
            XtraMessageBox.Show(Me, "Καταχωρήθηκε επιτυχώς, [" & GV_List.GetRowCellValue(0, "Τύπος").ToString & "] για [" & GV_List.RowCount & "] εργαζόμενους.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Setting DialogResult closes the dialog and tells the caller that the batch was
            ' saved.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' Any exception from validation or inserting lands here. DialogResult is not set, so
            ' the form stays open.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Add_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves each grid view's layout, then disposes the form.
    ''' </summary>
    Private Sub Misthodosia_Add_Mass_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Both toggles are unchecked first, so the layouts saved below are taken with them off.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        ' The loop variable is typed, so each view in the collection is cast to BandedGridView as
        ' it is read.
        For Each View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
            ' Each view has its own Try, so a failure on one view shows its name and the loop goes
            ' on to the rest.
            Try
                Dim MemoryStream_for_Grid As New System.IO.MemoryStream()
                View.SaveLayoutToStream(MemoryStream_for_Grid)
                ' The layout bytes are keyed by the form's name together with the view's name.
                Save_Grid_Layout(Me.Name, View.Name, MemoryStream_for_Grid.ToArray())
            Catch ex As Exception
                XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Misthodosia_Add_Mass_FormClosing). // Αδύνατη αποθήκευση View Layout [" & View.Name & "]" & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
        ' The form is disposed after every view has been attempted.
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' A prompt that asks whether to export only the parent list or the parent with its child
    ''' lists. The caller reads the answer through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        ''' <summary>
        ''' Builds a LayoutControl that fills the control and stacks the labels and the radio group
        ''' in the order they are added.
        ''' </summary>
        Public Sub New()
            Dim LayoutControl As New LayoutControl With
            {
                .Dock = DockStyle.Fill
            }
            Question_Label1 = New LabelControl With
            {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & Chr(13) & Chr(10),
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }
            ' This label and Question_Label3 have empty text, so they add blank rows above and
            ' below the radio group.
            Question_Label2 = New LabelControl With
            {
                .Text = ""
            }
            ' "1" (parent list only) is preselected, so RDG_Value returns "1" if the user changes
            ' nothing.
            RDG_Type = New RadioGroup With
            {
                .EditValue = "1"
            }
            Question_Label3 = New LabelControl With
            {
                .Text = ""
            }
            Question_Label4 = New LabelControl With
            {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & Chr(13) & Chr(10) &
                        "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & Chr(13) & Chr(10),
                .AutoSizeMode = LabelAutoSizeMode.Vertical,
                .ForeColor = Color.Blue
            }

            ' The item values "1" and "2" are the only strings RDG_Value can return once a choice
            ' is made.
            Dim ItemParent As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim ItemPlusChild As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {ItemParent, ItemPlusChild})
            ' A single column places the two choices one under the other.
            RDG_Type.Properties.Columns = 1

            LayoutControl.AddItem(String.Empty, Question_Label1)
            LayoutControl.AddItem(String.Empty, Question_Label2)
            LayoutControl.AddItem(" ", RDG_Type)
            LayoutControl.AddItem(String.Empty, Question_Label3)
            LayoutControl.AddItem("  ", Question_Label4)
            Me.Controls.Add(LayoutControl)

            ' The base size of 150 x 500 is scaled by the main form's ratios. With both ratios at
            ' 1.25, the height 187.5 rounds to 188 and the width is 625.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio
        End Sub

        ''' <summary>
        ''' The constructor replaces each of these instances, which ReadOnly permits inside New.
        ''' </summary>
        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        ''' <summary>
        ''' Returns the current EditValue of the radio group as text.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class

End Class
