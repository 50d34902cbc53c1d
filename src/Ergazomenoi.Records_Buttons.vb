' Handles the employee list's record actions: editing and deleting the focused row of GV_List,
' opening related forms, and saving grid layouts when the form closes. Edit and delete share one
' guard chain (a query has run, rows exist, a row is focused, its Κωδ. cell has text). They then
' take a record lock through Lock_Record_For_Edit and release it in a Finally block. After a
' change, the TMP_DataSet table View_Main is patched in memory rather than re-queried.
' MessageControl is a nested control that offers a choice between two export scopes.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class Ergazomenoi
    Inherits DevExpress.XtraEditors.XtraForm

#Region "List GridView Events"


    ''' <summary>
    ''' Edits the focused employee through the Ergazomenoi_Add_Edit dialog while holding a record
    ''' lock, then copies the edited values into View_Main.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        ' Stays -1 when a guard exits early; the Finally block still runs on those exits, so
        ' Unlock_Record_After_Edit then receives -1.
        Dim Row_ID As Integer = -1

        Try

            ' Each guard shows the same warning and leaves; a negative FocusedRowHandle is
            ' rejected before GetRowCellValue reads the Κωδ. cell of that row.
            If (Query_GV_List = "") OrElse (GV_List.RowCount < 1) Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub
            End If
            If (GV_List.FocusedRowHandle < 0) Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub
            End If
            ' Empty Κωδ. text means the row has no key to lock or edit.
            If (GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString() = "") Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Selected_Row_Handle As Integer = GV_List.FocusedRowHandle

            Row_ID = CType(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."), Integer)

            ' If the lock is refused the sub exits here, but the Finally block still calls
            ' Unlock_Record_After_Edit with this Row_ID.
            If (Lock_Record_For_Edit(SQL_Table_Name, Row_ID) = False) Then Exit Sub

            ' Do_Edit and Do_Edit_ID are set before ShowDialog so the dialog has the key when it
            ' opens.
            Ergazomenoi_Add_Edit.Do_Edit = True
            Ergazomenoi_Add_Edit.Do_Edit_ID = Row_ID
            If (Ergazomenoi_Add_Edit.ShowDialog() = DialogResult.OK) Then
                Fr_Search_After_Add_Edit_GV_List(Row_ID)

                ' Each row in View_Main_Edited_Rows overwrites, through ItemArray, every View_Main
                ' row whose Κωδ. equals Row_ID; with several edited rows the last one wins. The
                ' ItemArray assignment needs both tables to share column count and order.
                For Each MemberRow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    Dim foundRows_Main() As DataRow
                    ' Row_ID is an Integer, so the filter becomes e.g. "[Κωδ.] = 42"; the brackets
                    ' are needed because the column name contains a dot.
                    foundRows_Main = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Row_ID)
                    For Each foundRow_Main As DataRow In foundRows_Main
                        Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(foundRow_Main)
                        If (RowIndex >= 0) Then
                            TMP_DataSet.Tables("View_Main").Rows.Item(RowIndex).ItemArray = MemberRow.ItemArray
                        End If
                    Next
                Next

            End If

        Catch ex As Exception
            ' The inner exception is appended in full via ToString, including its stack trace,
            ' when one exists.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα " &
                                "(Fr_Edit_Record_GV_List)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Disposing the default form instance means the next access to Ergazomenoi_Add_Edit
            ' creates a fresh dialog.
            Unlock_Record_After_Edit(SQL_Table_Name, Row_ID)
            Ergazomenoi_Add_Edit.Dispose()
        End Try

    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Deletes the focused employee and its related rows from the database and from View_Main,
    ''' after two confirmations and under a record lock.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        Dim Row_ID As Integer = -1
        Dim Selected_Row_Handle As Integer

        Try
            If (Query_GV_List = "") OrElse (GV_List.RowCount < 1) Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub
            End If
            If (GV_List.FocusedRowHandle < 0) Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub
            End If
            If (GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString() = "") Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub
            End If

            Selected_Row_Handle = GV_List.FocusedRowHandle
            Row_ID = CType(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."), Integer)
            ' The lock is taken before the confirmation prompts, so it is held while they are
            ' open; answering No still reaches the Finally unlock.
            If (Lock_Record_For_Edit(SQL_Table_Name, Row_ID) = False) Then Exit Sub

            If (XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του εργαζόμενου [Κωδ. " & Row_ID & "] και όλες τις συχετισμένες κινήσεις ?",
                                    "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then

                If (XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?",
                                        "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then

                    ' The payroll and salary rows linked through ergazomenos_nr01 are deleted
                    ' before the employee row keyed by nr01; Row_ID is an Integer, so the quoted
                    ' value is always digits.
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE ergazomenos_nr01 = '" & Row_ID & "'")
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_ergazomenoi_misthos WHERE ergazomenos_nr01 = '" & Row_ID & "'")
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & Row_ID & "'")

                    Dim FoundRows() As DataRow
                    ' Removing the matches from View_Main keeps the in-memory table in step with
                    ' the database without a reload.
                    FoundRows = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Row_ID)
                    For Each FoundRow As DataRow In FoundRows
                        TMP_DataSet.Tables("View_Main").Rows.Remove(FoundRow)
                    Next

                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.",
                                        "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            ' Unlike the edit handler, this message also carries the ID being deleted.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα " &
                            "(Fr_Remove_Record_GV_List). // ID = " & Row_ID & vbNewLine &
                            "Σφάλμα: " & ex.Message & " " &
                            If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, Row_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Question panel with a two-option radio group; RDG_Value exposes the chosen option.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl()
        Private ReadOnly Question_Label2 As New LabelControl()
        Private ReadOnly Question_Label3 As New LabelControl()
        Private ReadOnly Question_Label4 As New LabelControl()
        Private ReadOnly RDG_Type As New RadioGroup()
        ''' <summary>
        ''' Items are added to the LayoutControl top to bottom: question, spacer, radio group,
        ''' spacer, blue note.
        ''' </summary>
        Public Sub New()

            Dim Main_Layout As New LayoutControl() With {
                .Dock = DockStyle.Fill
            }
            Question_Label1 = New LabelControl() With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }
            Question_Label2 = New LabelControl() With {
                .Text = ""
            }
            ' EditValue "1" preselects the first item, so RDG_Value has a value even if the user
            ' picks nothing.
            RDG_Type = New RadioGroup() With {
                .EditValue = "1"
            }
            Question_Label3 = New LabelControl() With {
                .Text = ""
            }
            Question_Label4 = New LabelControl() With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine &
                        "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine,
                .ForeColor = Color.Blue,
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }

            Dim Item1_Write As New RadioGroupItem() With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim Item2_Write As New RadioGroupItem() With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {Item1_Write, Item2_Write})
            ' A single column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1
            Main_Layout.AddItem(String.Empty, Question_Label1)
            Main_Layout.AddItem(String.Empty, Question_Label2)
            Main_Layout.AddItem(" ", RDG_Type)
            Main_Layout.AddItem(String.Empty, Question_Label3)
            Main_Layout.AddItem("  ", Question_Label4)


            Me.Controls.Add(Main_Layout)

            ' Base size 500 by 150 is scaled by MainForm's ratios; for example, an X_Ratio of 1.5
            ' gives a width of 750.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)
        End Sub
        Public ReadOnly Property RDG_Value As String
            Get
                ' Yields "1" for the parent list only, or "2" for parent and child lists.
                Return RDG_Type.EditValue.ToString()
            End Get
        End Property

    End Class

#End Region


#Region "Grid_List Buttons"
    Private Sub BTN_Oikonomikh_Kartela_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Oikonomikh_Kartela.ItemClick
        Fr_Oikonomikh_Kartela()
    End Sub
    ''' <summary>
    ''' Opens the economics card for the focused employee, passing its Κωδ. and Ονοματεπώνυμο before
    ''' showing the form.
    ''' </summary>
    Private Sub Fr_Oikonomikh_Kartela()
        Try
            If (GV_List.FocusedRowHandle < 0) Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει κανέναν εργαζόμενο", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' A null or non-numeric key makes the Long conversion throw, which the Catch reports.
            Ergazomenoi_Economics.Ergazomenos_ID = CType(GV_List.GetRowCellValue(GV_List.FocusedRowHandle,
                                                                GV_List.Columns("Κωδ.")),
                                                                Long)
            Ergazomenoi_Economics.Ergazomenos_Name = GV_List.GetRowCellValue(GV_List.FocusedRowHandle,
                                                                              GV_List.Columns("Ονοματεπώνυμο")).ToString()

            ' Show is modeless, so the list stays usable while the card is open.
            Ergazomenoi_Economics.Show()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα " &
                                    "(BTN_Oikonomikh_Kartela_ItemClick).",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Salary and benefit settings open as modal dialogs, while Misthodosia below opens modeless.
    ''' </summary>
    Private Sub BTN_Rythmish_Misthwn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rythmish_Misthwn.ItemClick
        Misthos_Ergazomenou.ShowDialog()
    End Sub

    Private Sub BTN_Rythmish_Paroxwn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rythmish_Paroxwn.ItemClick
        Paroxes_Edit.ShowDialog()
    End Sub

    Private Sub BTN_Misthodosia_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Misthodosia.ItemClick
        Misthodosia.Show()
    End Sub


#End Region


    ''' <summary>
    ''' On close, clears the find and row-filter toggles, saves every grid view's layout, then
    ''' disposes the form.
    ''' </summary>
    Private Sub Settings_Ergazomenoi_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' Each view's layout is serialized to memory and stored under the form name and view name;
        ' the per-view Try lets the remaining views still save if one fails.
        For Each MemberView As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Me.Grid_List.ViewCollection
            Try
                Dim Stream As New MemoryStream()
                MemberView.SaveLayoutToStream(Stream)
                ' ToArray hands over only the bytes written, with no unused trailing bytes.
                Save_Grid_Layout(Me.Name, MemberView.Name, Stream.ToArray())

            Catch ex As Exception
                XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα " &
                                        "(Settings_Ergazomenoi_FormClosing). // " &
                                    "Αδύνατη αποθήκευση View Layout " &
                                    "[" & MemberView.Name & "]" & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " &
                                    If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next

        ' The form is disposed after all layouts are saved, so a later access to its default
        ' instance builds it anew.
        Me.Dispose()
    End Sub
End Class
