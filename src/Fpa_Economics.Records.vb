' Drives the record list of this form. Zero amounts and placeholder dates are shown as blank
' cells. Add, edit and delete open a shared dialog or run a database delete, then reload only the
' affected record through a placeholder-filled copy of Query_GV_List and merge it into the
' View_Main table without re-querying the whole list. Every change ends in
' Fr_Updates_Footer_Texts, which rebuilds the running-balance column and the three footer totals.
' On closing, each grid view's layout is saved, and a nested MessageControl offers a two-choice
' radio group for export scope.
Imports System.IO
Imports System.Linq
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Export
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Data.OleDb
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid.GridView
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts

Partial Public Class Fpa_Economics
    Inherits DevExpress.XtraEditors.XtraForm


    '********************************************************
    '*                   G R I D   V I E W                  *
    '********************************************************

#Region "GRIDVIEW_LIST"

    ''' <summary>
    ''' Clears the display text of amount cells whose raw value prints as exactly "0,00", and of
    ''' period dates that format as 01/01/0100, so these values appear empty. Other columns return
    ''' at once, which keeps this per-cell handler cheap. Any conversion failure, such as CDate on a
    ''' non-date value, is swallowed and the cell keeps its default text.
    ''' </summary>
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try

            If Not {"Χρέωση", "Πίστωση", "Φ.Π.Α Πωλήσεων", "Φ.Π.Α Αγορών", "Φ.Π.Α Απόδοσης", "Περίοδος (Από)", "Περίοδος (Έως)"}.Contains(e.Column.FieldName) Then
                Return
            End If
            If e.Value Is Nothing Then
                Return
            End If

            Select Case e.Column.FieldName
                Case "Χρέωση", "Πίστωση", "Φ.Π.Α Πωλήσεων", "Φ.Π.Α Αγορών", "Φ.Π.Α Απόδοσης"
                    ' The match is on e.Value.ToString, so it depends on the value's scale and the
                    ' current culture: a decimal 0.00 under a comma-decimal culture gives "0,00",
                    ' but a plain 0 gives "0" and stays visible.
                    If e.Value.ToString = "0,00" Then
                        e.DisplayText = ""
                    End If

                Case "Περίοδος (Από)", "Περίοδος (Έως)"
                    If CDate(e.Value).ToString("dd/MM/yyyy") = "01/01/0100" Then
                        e.DisplayText = ""
                    End If
            End Select

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' A filter changes which rows are visible, and the running balance and footer totals are
    ''' computed over visible rows only, so both must be rebuilt.
    ''' </summary>
    Private Sub GV_List_Analytikh_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GV_List.ColumnFilterChanged
        Fr_Updates_Footer_Texts()
    End Sub

    ''' <summary>
    ''' Only a double-click on a row or a cell opens the editor. Clicks on headers or empty space
    ''' are ignored, and a non-mouse event argument fails inside the Try and is dropped.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim ee As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim view As GridView = TryCast(sender, GridView)
            Dim info As GridHitInfo = view.CalcHitInfo(ee.Location)
            If info.InRow OrElse info.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the Copy_Headers_Enabled flag and the grid's clipboard header option in step with the
    ''' menu check item.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)

        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If

    End Sub

    ''' <summary>
    ''' The clipboard mode is set on the focused view and stays set there, so later copies from that
    ''' view use the last mode chosen here.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub
    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub
    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub
    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Opens the dialog in add mode. On OK with a positive new ID, it loads just that record and
    ''' imports it into View_Main. It then finds the record by the displayed text of the Κωδ.
    ''' column, starting at row 0, and selects and focuses it. The dialog is disposed in Finally on
    ''' every path.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try

            Fpa_Economics_Add_Edit.Do_Edit = False
            If Fpa_Economics_Add_Edit.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' An ID of zero or below means no insert was recorded, so nothing is merged.
                ' Finally still disposes the dialog.
                If Fpa_Economics_Add_Edit.Last_Inserted_ID <= 0 Then
                    Exit Sub
                End If
                Dim Added_ID As Long = Fpa_Economics_Add_Edit.Last_Inserted_ID
                Dim Row_To_Locate_After As Integer = -1
                Fr_Search_After_Add_Edit_GV_List(Added_ID.ToString)

                For Each dr As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    TMP_DataSet.Tables("View_Main").ImportRow(dr)
                Next

                ' A negative result means the new row is not among the visible rows, for example
                ' because a filter hides it. In that case the selection is left as it was.
                Row_To_Locate_After = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Added_ID.ToString)

                If Row_To_Locate_After >= 0 Then
                    GV_List.ClearSelection()
                    GV_List.SelectRow(Row_To_Locate_After)
                    GV_List.FocusedRowHandle = Row_To_Locate_After
                End If

                Fr_Updates_Footer_Texts()

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbCrLf & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Fpa_Economics_Add_Edit.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a one-record query from the Query_GV_List template. The first placeholder block is
    ''' limited to nr01 = '-1' with a HAVING on the running balance, and the second to nr01 IN (ID).
    ''' Because ID is inserted as raw text, a comma-separated list of IDs loads several records. The
    ''' result replaces any earlier View_Main_Edited_Rows table.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As String)
        Dim EM_Query As String = Query_GV_List
        EM_Query = EM_Query.Replace("[%%WHERE_1%%]", "WHERE nr01 = '-1'")
        EM_Query = EM_Query.Replace("[%%HAVING_1%%]", "HAVING `Προοδευτικό Υπόλοιπο` IS NOT NULL")
        EM_Query = EM_Query.Replace("[%%GROUP_1%%]", "")
        EM_Query = EM_Query.Replace("[%%WHERE_2%%]", "WHERE nr01 IN (" & ID & ")")
        EM_Query = EM_Query.Replace("[%%HAVING_2%%]", "")
        EM_Query = EM_Query.Replace("[%%GROUP_2%%]", "")
        EM_Query = EM_Query.Replace("[%%ORDER%%]", "")
        ' The new table is requested under the same name, and DataSet.Tables.Add rejects a
        ' duplicate name, so the old one is removed first.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(EM_Query, "View_Main_Edited_Rows"))
    End Sub


    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Validates the focused row, locks the record and opens the dialog in edit mode with that ID.
    ''' On OK, it reloads the record and overwrites the matching View_Main rows in place, so each
    ''' row keeps its position in the grid. Finally always unlocks with ID, which is still -1 if the
    ''' method left before reading it, and disposes the dialog.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()

        Dim ID As Long = -1

        Try
            Dim View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)
            ' Rejects the call when no query is loaded, when the focused view is not View_Main
            ' (for example a child view), when the list is empty, when no row is focused, or when
            ' the code cell is empty.
            If Query_GV_List = "" OrElse Not {"View_Main"}.Contains(View.Name) _
            OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            ' If the lock is refused, the method exits, but the Finally block still runs
            ' Unlock_Record_After_Edit for this ID.
            If Not Lock_Record_For_Edit(SQL_Table_Name, ID) Then
                Exit Sub
            End If

            Fpa_Economics_Add_Edit.Do_Edit = True
            Fpa_Economics_Add_Edit.Do_Edit_ID = ID

            If Fpa_Economics_Add_Edit.ShowDialog = Windows.Forms.DialogResult.OK Then

                Fr_Search_After_Add_Edit_GV_List(ID.ToString)
                For Each dr As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' DataTable.Select compares the Κωδ. column with the quoted text. The
                    ' ItemArray copy relies on both tables coming from the same Query_GV_List
                    ' template, so that column count and order match.
                    For Each drow As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = '" & dr("Κωδ.").ToString & "'")
                        Dim Row_Index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(drow)
                        If Row_Index >= 0 Then
                            TMP_DataSet.Tables("View_Main").Rows(Row_Index).ItemArray = dr.ItemArray
                        End If
                    Next
                Next

                Fr_Updates_Footer_Texts()

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
            Fpa_Economics_Add_Edit.Dispose()
        End Try

    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Uses the same row checks as editing, plus a negative-ID check. It then takes the lock and
    ''' asks for two confirmations before deleting the record from the database and from View_Main.
    ''' The lock is released in Finally whether or not the delete happened.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()

        Dim ID As Long = -1

        Try

            Dim View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)
            If Query_GV_List = "" OrElse Not {"View_Main"}.Contains(View.Name) _
            OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 _
            OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ID = CLng(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            If ID < 0 Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If Not Lock_Record_For_Edit(SQL_Table_Name, ID) Then
                Exit Sub
            End If

            If XtraMessageBox.Show("Θέλετε να διαγράψετε την κίνηση [Κωδ. " & ID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    ' The database delete runs before the local removal. If it throws, View_Main
                    ' keeps the row and the error message includes the ID.
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & ID & "'")

                    ' Select returns an array snapshot, so removing rows inside the loop does not
                    ' disturb the enumeration.
                    For Each dr As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = '" & ID.ToString & "'")
                        TMP_DataSet.Tables("View_Main").Rows.Remove(dr)
                    Next

                    Fr_Updates_Footer_Texts()

                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & ID & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the Προοδευτικό Υπόλοιπο column in visible row order and sets the three footer
    ''' labels. With no data source or no rows, all three show 0,00 €.
    ''' </summary>
    Private Sub Fr_Updates_Footer_Texts()

        If GV_List.DataSource Is Nothing OrElse GV_List.RowCount <= 0 Then
            TLS_Item_Ypoloipo_Apo_Metafora.Text = "0,00 €"
            TLS_Item_Ypoloipo_Periodou.Text = "0,00 €"
            TLS_Item_Ypoloipo_Synoliko.Text = "0,00 €"
            Exit Sub
        End If

        Try
            Dim Ypoloipo_Apo_Metafora_Temp As Decimal
            ' A first visible row of type "Υπόλοιπο Από Μεταφορά" supplies the starting balance
            ' from its own Προοδευτικό Υπόλοιπο. Otherwise the start is 0.
            Ypoloipo_Apo_Metafora_Temp = If(GV_List.GetRowCellValue(0, "Τύπος").ToString = "Υπόλοιπο Από Μεταφορά", CDec(GV_List.GetRowCellValue(0, "Προοδευτικό Υπόλοιπο")), 0D)

            Dim Synoliko_Ypoloipo_Temp As Decimal
            Synoliko_Ypoloipo_Temp = Ypoloipo_Apo_Metafora_Temp

            ' The carry-over row is skipped when present, so its balance is not added twice.
            ' Example: carry-over 100, then a row with Χρέωση 50 and Πίστωση 0 gives 150, then a
            ' row with Χρέωση 0 and Πίστωση 30 gives 120.
            For i As Integer = If(GV_List.GetRowCellValue(0, "Τύπος").ToString = "Υπόλοιπο Από Μεταφορά", 1, 0) To GV_List.RowCount - 1
                Synoliko_Ypoloipo_Temp += (CDec(GV_List.GetRowCellValue(i, "Χρέωση")) - CDec(GV_List.GetRowCellValue(i, "Πίστωση")))
                ' SetRowCellValue writes into the bound data row, so the recomputed balance is
                ' stored in View_Main as well as shown.
                GV_List.SetRowCellValue(i, "Προοδευτικό Υπόλοιπο", Synoliko_Ypoloipo_Temp)
            Next

            TLS_Item_Ypoloipo_Apo_Metafora.Text = Ypoloipo_Apo_Metafora_Temp.ToString("N2") & " €"
            ' The period and total figures come from the column summary items of Χρέωση and
            ' Πίστωση, not from the loop. With the example above, the period is 50 − 30 = 20 and
            ' the total is 100 + 20 = 120.
            TLS_Item_Ypoloipo_Periodou.Text = (CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"
            TLS_Item_Ypoloipo_Synoliko.Text = (Convert.ToDouble(Ypoloipo_Apo_Metafora_Temp) + CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"

        Catch ex As Exception
            ' On any failure, all three labels show "- €" and an error message is displayed.
            TLS_Item_Ypoloipo_Apo_Metafora.Text = "- €"
            TLS_Item_Ypoloipo_Periodou.Text = "- €"
            TLS_Item_Ypoloipo_Synoliko.Text = "- €"
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Updates_Footer_Texts)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "FORM_CLOSING"

    ''' <summary>
    ''' Clears both toggles, then serializes each view's layout and stores it under the form name
    ''' and the view name. Failures are caught per view, for example when a view is not a
    ''' BandedGridView and TryCast returns Nothing, so the remaining views are still saved.
    ''' </summary>
    Private Sub Fpa_Economics_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each View In Grid_List.ViewCollection
            Try
                Dim ms As New MemoryStream()
                TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(ms)
                Save_Grid_Layout(Name, TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, ms.ToArray)
            Catch ex As Exception
            End Try
        Next

        Me.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' A small panel with a question, a two-item radio group and notes. RDG_Value reports the
    ''' choice: "1" for the parent list only, or "2" for the parent and child lists.
    ''' </summary>
    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        Private ReadOnly Question_Label1 As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label2 As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label3 As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label4 As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly RDG_Type As DevExpress.XtraEditors.RadioGroup = New DevExpress.XtraEditors.RadioGroup()

        Public Sub New()

            Dim layoutControl1 As New DevExpress.XtraLayout.LayoutControl With {
                .Dock = DockStyle.Fill
            }

            ' ReadOnly fields may be reassigned inside New, so the constructor replaces the
            ' instances created by the field initializers.
            Question_Label1 = New DevExpress.XtraEditors.LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Default
            }
            ' With empty text, this label and Question_Label3 add blank rows above and below the
            ' radio group in the layout.
            Question_Label2 = New DevExpress.XtraEditors.LabelControl With {
                .Text = ""
            }
            RDG_Type = New DevExpress.XtraEditors.RadioGroup With {
                .EditValue = "1"
            }
            Question_Label3 = New DevExpress.XtraEditors.LabelControl With {
                .Text = ""
            }
            Question_Label4 = New DevExpress.XtraEditors.LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Default,
                .ForeColor = System.Drawing.Color.Blue
            }

            Dim StateItem1 As DevExpress.XtraEditors.Controls.RadioGroupItem = New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }
            Dim StateItem2 As DevExpress.XtraEditors.Controls.RadioGroupItem = New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {StateItem1, StateItem2})
            ' A single column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            layoutControl1.AddItem(String.Empty, Question_Label1)
            layoutControl1.AddItem(String.Empty, Question_Label2)
            layoutControl1.AddItem(" ", RDG_Type)
            layoutControl1.AddItem(String.Empty, Question_Label3)
            layoutControl1.AddItem("  ", Question_Label4)

            Me.Controls.Add(layoutControl1)

            ' The base size of 500 by 150 is scaled by the main form's ratios. For example, a
            ' Y_Ratio of 1.5 gives a height of 225.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)

        End Sub

        ''' <summary>
        ''' Returns the radio group's current value as text. It is "1" unless the user picks the
        ''' second option.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class

End Class
