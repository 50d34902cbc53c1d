' This partial form class manages a grid list of records: clipboard copying from a popup menu,
' adding, editing and deleting records, recomputing a running balance with footer totals, and
' saving grid layouts when the form closes. After the add/edit dialog returns OK, the list query
' is rerun for just the affected ID into the table "View_Main_Edited_Rows" in TMP_DataSet. Those
' rows are then merged into "View_Main" instead of reloading everything, and
' Fr_Updates_Footer_Texts recalculates the balances. Edit and delete lock the record before acting
' and always unlock it in Finally. A nested MessageControl asks whether to export only the parent
' list or its child lists too.
Imports DevExpress
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views

Partial Public Class Foros_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    ' *** DIAFORA FORM'S VARIABLES
    ' Data Table

    ' Copy TO Clipboard

    ' Setting LIST Columns


    ' ***
    ' *** MAIN LIST EVENTS
    ' ***

    ' *** POPUP MENU - For Copy PLAIN Text To Clipboard Enabling.
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        ' The check state is mirrored both in Copy_Headers_Enabled and in the grid's clipboard
        ' option, so the two always agree after a toggle.
        Dim item As DevExpress.Utils.Menu.DXMenuCheckItem = TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem)

        If item.Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.[True]
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.[False]
        End If
    End Sub

    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' The copy uses whichever view has focus, which may be an expanded detail view. If
            ' that view is not a GridView, TryCast yields Nothing, the next line throws, and the
            ' Catch shows the error box.
            Dim ActiveView1 As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

            ActiveView1.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            ActiveView1.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ' *** POPUP MENU - For Copy FORMATED Text To Clipboard Enabling.
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim ActiveView1 As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

            ActiveView1.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            ActiveView1.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ' *** LIST TOOLBAR - ADD
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Both the toolbar button and On_add_GV_List route to the same add routine.
    ''' </summary>
    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub Fr_Add_Record_GV_List()
        Dim LastID As Long
        Dim RowHandle As Integer

        Try
            ' Do_Edit is set to False before showing the dialog, so it opens in insert mode rather
            ' than reusing a previous edit's state.
            Foros_Economics_Add_Edit.Do_Edit = False

            If Foros_Economics_Add_Edit.ShowDialog() = DialogResult.OK Then
                ' Only a positive Last_Inserted_ID leads to merging. An OK result with no new ID
                ' leaves the list untouched.
                If Foros_Economics_Add_Edit.Last_Inserted_ID > 0 Then
                    LastID = Foros_Economics_Add_Edit.Last_Inserted_ID
                    RowHandle = -1

                    ' 1) Δεν κάνουμε REFRESH ΟΛΟΚΛΗΡΟ ΤΟ QUERY αυτό για να ΜΗΝ ΚΟΥΝΑΕΙ και να ΜΗΝ ΑΔΕΙΑΣΕΙ το LIST και να ΜΗΝ χαλάσει ο USER TO index που έχει έτσι και αλλιώς.. ok ?
                    Fr_Search_After_Add_Edit_GV_List(LastID.ToString())

                    ' 2) Βάζουμε μέσα στον Πίνακα του QUERY την τελευταία ΕΙΣΑΓΩΓΗ.
                    For Each xRow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' ImportRow copies the fetched row with its values into View_Main,
                        ' appending it to the end of the table without reloading the grid.
                        TMP_DataSet.Tables("View_Main").ImportRow(xRow)
                    Next

                    ' 3) Κάνουμε SELECT ROW την Τελευταία ΕΙΣΑΓΩΓΗ.
                    RowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), LastID.ToString())

                    If RowHandle >= 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(RowHandle)
                        GV_List.FocusedRowHandle = RowHandle
                    End If

                    ' Updates GV_List FOOTER ITEMS...
                    Fr_Updates_Footer_Texts()
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbNewLine & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' *** Αποδέσμευση Πόρων.
            Foros_Economics_Add_Edit.Dispose()
        End Try
    End Sub

    ' *** Fr_Search_After_Add_Edit_GV_List
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As String)
        ' 1. GV_List
        Dim SQL_Query As String

        ' The shared list query template is specialised by replacing each placeholder. The first
        ' WHERE becomes nr01 = '-1' and the second restricts nr01 to the given ID. Grouping and
        ' ordering are emptied, so the rows come back in the same column layout as View_Main. For
        ' example, ID "57" produces "WHERE nr01 IN (57)".
        SQL_Query = Query_GV_List

        SQL_Query = SQL_Query.Replace("[%%WHERE_1%%]", "WHERE nr01 = '-1'")
        SQL_Query = SQL_Query.Replace("[%%HAVING_1%%]", "HAVING `Προοδευτικό Υπόλοιπο` IS NOT NULL")
        SQL_Query = SQL_Query.Replace("[%%GROUP_1%%]", "")

        SQL_Query = SQL_Query.Replace("[%%WHERE_2%%]", "WHERE nr01 IN (" + ID + ")")
        SQL_Query = SQL_Query.Replace("[%%HAVING_2%%]", "")
        SQL_Query = SQL_Query.Replace("[%%GROUP_2%%]", "")

        SQL_Query = SQL_Query.Replace("[%%ORDER%%]", "")

        ' Διαγραφή DataTable View_Main_Edited_Rows.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then
            TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        End If

        ' The add and edit routines read this table right after the call, so it must be added
        ' under exactly this name.
        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main_Edited_Rows"))
    End Sub


    ' *** LIST TOOLBAR - Edit
    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub Fr_Edit_Record_GV_List()
        Dim IDX As Long = -1

        Try
            ' Editing is allowed only when the focused view is the master view named "View_Main".
            ' If the cast gives Nothing, reading Name throws and the Catch reports it.
            Dim active_view As BandedGrid.BandedGridView = TryCast(Grid_List.FocusedView, BandedGrid.BandedGridView)

            If Query_GV_List = "" OrElse {"View_Main"}.Contains(active_view.Name) = False Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString() = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' ***
            ' *** GV_LIST EDIT BLOCK.
            ' ***
            IDX = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            ' When the lock is refused, the routine exits early, but the Finally block below still
            ' runs.
            If Lock_Record_For_Edit(SQL_Table_Name, IDX) = False Then
                Exit Sub
            End If

            Foros_Economics_Add_Edit.Do_Edit = True
            Foros_Economics_Add_Edit.Do_Edit_ID = IDX

            ' In edit mode the dialog receives the record ID through Do_Edit_ID before it is
            ' shown.
            If Foros_Economics_Add_Edit.ShowDialog() = DialogResult.OK Then
                ' 1) Δεν κάνουμε REFRESH ΟΛΟΚΛΗΡΟ ΤΟ QUERY αυτό για να ΜΗΝ ΚΟΥΝΑΕΙ και να ΜΗΝ ΑΔΕΙΑΣΕΙ το LIST και να ΜΗΝ χαλάσει ο USER TO index που έχει έτσι και αλλιώς.. ok ?
                Fr_Search_After_Add_Edit_GV_List(IDX.ToString())

                ' 2) Βάζουμε μέσα στον Πίνακα του QUERY την τελευταία ΕΙΣΑΓΩΓΗ.
                For Each xRow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    Dim rows() As DataRow
                    ' The column name is bracketed because it contains a dot. The ID is compared
                    ' as a quoted literal, for example [Κωδ.] = '57'.
                    rows = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = '" + xRow("Κωδ.").ToString() + "'")

                    'Update all the selected Rows
                    For Each row As DataRow In rows
                        Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(row)

                        If RowIndex >= 0 Then
                            ' Assigning ItemArray overwrites every column in place and keeps the
                            ' row's position, so the grid's focus and scroll stay put. Both tables
                            ' must share the same column order.
                            TMP_DataSet.Tables("View_Main").Rows(RowIndex).ItemArray = xRow.ItemArray
                        End If
                    Next
                Next

                ' Updates GV_List FOOTER ITEMS...
                Fr_Updates_Footer_Texts()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally runs on every exit path, including the early Exit Sub checks. There IDX may
            ' still be -1, or the lock may have been refused.
            Unlock_Record_After_Edit(SQL_Table_Name, IDX)

            ' *** Αποδέσμευση Πόρων.
            Foros_Economics_Add_Edit.Dispose()
        End Try
    End Sub


    ' *** LIST TOOLBAR - REMOVE
    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

    Private Sub BTN_Remove_Record_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub

    Private Sub Fr_Remove_Record_GV_List()
        Dim ID As Long

        ID = -1

        Try
            ' *** DELETE MAIN RECORD.
            Dim active_view As BandedGrid.BandedGridView = TryCast(Grid_List.FocusedView, BandedGrid.BandedGridView)

            If Query_GV_List = "" OrElse {"View_Main"}.Contains(active_view.Name) = False Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString() = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The ID is read again after the checks above, so an empty or missing "Κωδ." cell
            ' never reaches CLng.
            ID = CLng(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            If ID < 0 Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then
                Exit Sub
            End If

            ' Deletion needs two separate Yes answers. A No at either prompt leaves both the
            ' database and the list unchanged.
            If XtraMessageBox.Show("Θέλετε να διαγράψετε την κίνηση [Κωδ. " & ID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The database row is deleted first. If DATABASE_DELETE throws, control jumps
                    ' to Catch and the local rows stay in the list.
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & ID & "'")

                    ' DELETE FROM DataTable (View_Main).
                    Dim rows() As DataRow
                    ' Select returns an array snapshot, so removing rows from the collection
                    ' inside the following loop does not disturb the iteration.
                    rows = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = '" + ID.ToString() + "'")

                    'Delete all the selected Rows
                    For Each row As DataRow In rows
                        TMP_DataSet.Tables("View_Main").Rows.Remove(row)
                    Next

                    ' *** UPDATE Columns Summary in GV_List.
                    Fr_Updates_Footer_Texts()

                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & ID & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
        End Try
    End Sub

    ' *** FR_UPDATES_FOOTER_TEXTS 
    Private Sub Fr_Updates_Footer_Texts()
        ' With no data source or no rows, all three footer labels are reset to zero and the
        ' calculation is skipped.
        If GV_List.DataSource Is Nothing OrElse GV_List.RowCount <= 0 Then
            TLS_Item_Ypoloipo_Apo_Metafora.Text = "0,00 €"
            TLS_Item_Ypoloipo_Periodou.Text = "0,00 €"
            TLS_Item_Ypoloipo_Synoliko.Text = "0,00 €"
            Exit Sub
        End If

        Try
            ' Ypoloipo Apo Metaforia.
            Dim TotalApoMetaforia As Decimal
            ' The first row in current view order counts as an opening balance only when its
            ' "Τύπος" is "Υπόλοιπο Από Μεταφορά". In that case its "Προοδευτικό Υπόλοιπο" becomes
            ' the starting total; otherwise the start is 0.
            TotalApoMetaforia = If(GV_List.GetRowCellValue(0, "Τύπος").ToString = "Υπόλοιπο Από Μεταφορά", CDec(GV_List.GetRowCellValue(0, "Προοδευτικό Υπόλοιπο")), 0D)

            ' Ypoloipo Prooudeutiko 
            Dim Total_Ypoloipo_Proodeutiko As Decimal
            Total_Ypoloipo_Proodeutiko = TotalApoMetaforia

            ' UPDATE Column Ypoloipo Proodeutiko
            For I As Integer = If(GV_List.GetRowCellValue(0, "Τύπος").ToString = "Υπόλοιπο Από Μεταφορά", 1, 0) To GV_List.RowCount - 1
                Total_Ypoloipo_Proodeutiko += (CDec(GV_List.GetRowCellValue(I, "Χρέωση")) - CDec(GV_List.GetRowCellValue(I, "Πίστωση")))
                ' The running balance is written back through the view, so it follows the grid's
                ' current sort and filter order rather than the table order.
                GV_List.SetRowCellValue(I, "Προοδευτικό Υπόλοιπο", Total_Ypoloipo_Proodeutiko)
            Next

            ' TEXT DISPLAY
            TLS_Item_Ypoloipo_Apo_Metafora.Text = TotalApoMetaforia.ToString("N2") & " €"
            ' The period figure is the debit column summary minus the credit column summary. The
            ' total adds the opening balance to it. For example, 100 + (80 − 30) gives 150.
            TLS_Item_Ypoloipo_Periodou.Text = (CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"
            TLS_Item_Ypoloipo_Synoliko.Text = (CDbl(TotalApoMetaforia) + CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"

        Catch ex As Exception
            ' Any failure, such as a non-numeric cell in CDec, replaces all three labels with
            ' dashes before the error is shown.
            TLS_Item_Ypoloipo_Apo_Metafora.Text = "- €"
            TLS_Item_Ypoloipo_Periodou.Text = "- €"
            TLS_Item_Ypoloipo_Synoliko.Text = "- €"
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Updates_Footer_Texts)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ' ***
    ' *** LAYOUT CONTROLER.
    ' ***

    ' *** Form Closing Event.
    Private Sub Foros_Economics_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' *** ΑΠΑΘΕΤΕΙ ΟΛΑ ΤΑ FIND PANELS.
        Chk_Show_Find.Checked = False
        ' Both panel toggles are switched off before the layouts are saved below.
        Chk_Show_Row_Filters.Checked = False

        ' *** LAYOUT CONTROLER. SAVE.
        For Each view As Object In Grid_List.ViewCollection

            ' Each view has its own Try, so a failure on one view is swallowed and the remaining
            ' views are still saved. A view that is not a BandedGridView fails the cast and lands
            ' here.
            Try
                Dim sr As New IO.MemoryStream()
                TryCast(view, BandedGrid.BandedGridView).SaveLayoutToStream(sr)
                ' Layouts are stored per form name and view name as the raw bytes written to the
                ' memory stream.
                Save_Grid_Layout(Name, TryCast(view, BandedGrid.BandedGridView).Name, sr.ToArray())

            Catch ex As Exception
            End Try

        Next view

        ' The form is disposed at the end of its own closing handler, after the layouts are saved.
        Dispose()
    End Sub


    ' ***
    ' *** MESSAGE CONTROL.
    ' ***

    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl()
        Private ReadOnly Question_Label2 As New LabelControl()
        Private ReadOnly Question_Label3 As New XtraEditors.LabelControl()

        Private ReadOnly Question_Label4 As New XtraEditors.LabelControl()

        Private ReadOnly RDG_Type As New XtraEditors.RadioGroup()

        ''' <summary>
        ''' The constructor builds a filled layout holding the question text, an empty spacer label,
        ''' a two-option radio group, another spacer and the blue notes label.
        ''' </summary>
        Public Sub New()
            Dim layoutControl As New DevExpress.XtraLayout.LayoutControl With {.Dock = System.Windows.Forms.DockStyle.Fill}

            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = XtraEditors.LabelAutoSizeMode.Vertical}
            Question_Label2 = New LabelControl With {.Text = ""}
            ' The radio group starts at "1", so RDG_Value returns "1" if the user never changes
            ' the choice.
            RDG_Type = New XtraEditors.RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New XtraEditors.LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = XtraEditors.LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            ' Option value "1" means the parent list only and "2" means the parent and child
            ' lists. Both values are strings, not numbers.
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem() With {.Description = "Γονική Λίστα", .Value = "1"}, New DevExpress.XtraEditors.Controls.RadioGroupItem() With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}})
            RDG_Type.Properties.Columns = 1


            layoutControl.AddItem(String.Empty, Question_Label1)
            layoutControl.AddItem(String.Empty, Question_Label2)
            layoutControl.AddItem(" ", RDG_Type)
            layoutControl.AddItem(String.Empty, Question_Label3)
            layoutControl.AddItem("  ", Question_Label4)

            Me.Controls.Add(layoutControl)

            ' The base size of 500 by 150 is scaled by MainForm's ratios. For example, a Y_Ratio
            ' of 1.25 gives 187.5, which CInt rounds to the even value 188.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)


        End Sub

        ''' <summary>
        ''' Returns the radio group's current value as text, either "1" or "2".
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString()
            End Get
        End Property

    End Class

End Class
