' Handles the economics list grid: it paints footer and group-footer cells, colours and blanks
' cells, copies to the clipboard, and runs the add, edit and remove actions. Add and edit open the
' Tameia_Economics_Add_Edit dialog. Afterwards they re-run Query_GV_List for just the affected
' nr01 into the View_Main_Edited_Rows table and merge those rows into View_Main, so the grid
' updates without a full reload. Edit and remove take a record lock through Lock_Record_For_Edit
' and release it in a Finally block. Each successful add, edit or remove, and each filter change,
' ends with Fr_Updates_Footer_Texts.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class Tameia_Economics
    Inherits DevExpress.XtraEditors.XtraForm

#Region " - Declarations - "

    ''' <summary>
    ''' Shared by both footer painters, so one font object serves every paint call for the form's
    ''' lifetime.
    ''' </summary>
    Private ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)

#End Region

#Region " - Footer Row Draws - "

    ''' <summary>
    ''' Paints total-footer cells of the listed columns as a one-pixel blue frame around a fill in
    ''' the column header's back colour. The default drawing runs first and is painted over, and
    ''' e.Handled stops the grid from drawing the cell again. Example: bounds (10,5,100,20) shrink
    ''' to (11,6,98,18), so only the outer pixel ring of the blue fill stays visible. Hidden or
    ''' unlisted columns return before any drawing and keep the grid's default look, and any
    ''' exception is discarded.
    ''' </summary>
    Private Sub GV_List_Analytikh_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If e.Column.Visible = False Then Exit Sub
            If Not {"Κωδ.", "Χρέωση", "Πίστωση", "Ι.Κ.Α", "Ε.Φ.Κ.Α", "Φ.Μ.Υ", "Σύνολο"}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()
            Dim irect As Rectangle = e.Bounds
            irect.Inflate(-1, -1)
            Dim fn As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Using br As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(br, irect)
            End Using
            e.Appearance.Font = fn
            ' Show the FitlerInfo.DispayText value within the FooterCell.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, irect)
            ' Prevent the default display of the footer cell content.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Group-footer counterpart of the total-footer painter; the steps are identical and only the
    ''' frame colour, red here, differs.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If e.Column.Visible = False Then Exit Sub
            If Not {"Κωδ.", "Χρέωση", "Πίστωση", "Ι.Κ.Α", "Ε.Φ.Κ.Α", "Φ.Μ.Υ", "Σύνολο"}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()
            Dim irect As Rectangle = e.Bounds
            irect.Inflate(-1, -1)
            Dim fn As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            Using br As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(br, irect)
            End Using
            e.Appearance.Font = fn
            ' Show the FitlerInfo.DispayText value within the FooterCell.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, irect)
            ' Prevent the default display of the footer cell content.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " - Formating - "

    ''' <summary>
    ''' Colours only cells of the "Τύπος" column, giving a yellow background to cells whose text
    ''' equals "Υπόλοιπο Από Μεταφορά". Row handle -2147483647 is skipped before the value is read.
    ''' A null CellValue throws on ToString, the Catch discards it, and the default style stays.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            If Not {"Τύπος"}.Contains(e.Column.FieldName) Then Exit Sub
            If e.RowHandle = -2147483647 Then Exit Sub
            If e.CellValue.ToString = "Υπόλοιπο Από Μεταφορά" Then
                e.Appearance.BackColor = Color.Yellow
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Changes only the shown text, not the values, so sorting, filtering and summaries still use
    ''' the real data. Amount columns are blanked when the raw value's ToString is exactly "0,00";
    ''' other spellings of zero, such as "0", keep their text. The two period columns are blanked
    ''' when the date formats as 01/01/0100. Null values and all other columns keep the grid's text.
    ''' </summary>
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try
            If Not {"Χρέωση", "Πίστωση", "Ι.Κ.Α", "Ε.Φ.Κ.Α", "Φ.Μ.Υ", "Σύνολο", "Περίοδος (Από)", "Περίοδος (Έως)"}.Contains(e.Column.FieldName) Or e.Value Is Nothing Then Exit Sub
            Select Case e.Column.FieldName
                Case "Χρέωση", "Πίστωση", "Ι.Κ.Α", "Ε.Φ.Κ.Α", "Φ.Μ.Υ", "Σύνολο"
                    If e.Value.ToString = "0,00" Then
                        e.DisplayText = ""
                        Exit Sub
                    End If
                Case "Περίοδος (Από)", "Περίοδος (Έως)"
                    If CType(e.Value, Date).ToString("dd/MM/yyyy") = "01/01/0100" Then
                        e.DisplayText = ""
                        Exit Sub
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " - Updates Footer Row Values - "

    ''' <summary>
    ''' A filter changes which rows are visible, so the footer texts are rebuilt whenever a column
    ''' filter is applied or cleared.
    ''' </summary>
    Private Sub GV_List_Analytikh_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GV_List.ColumnFilterChanged
        Call Fr_Updates_Footer_Texts()
    End Sub

#End Region

#Region " - List Procedures - "

    ' Γέγονς: Διπλό κλίκ στο Grid
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            ' The hit test at the mouse location makes only double-clicks on a row or one of its
            ' cells open the editor; headers, footers and empty space do nothing. A non-mouse
            ' event leaves dxMouseEventArgs as Nothing, and the resulting exception is discarded.
            Dim dxMouseEventArgs As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim view As GridView = TryCast(sender, GridView)
            Dim info As GridHitInfo = view.CalcHitInfo(dxMouseEventArgs.Location)
            If info.InRow OrElse info.InRowCell Then
                Call Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps Copy_Headers_Enabled and the view's CopyColumnHeaders option in step with the menu
    ''' check item, so later copies include column headers only while the item is checked.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked Then
            ' Headers Checked
            Copy_Headers_Enabled = True
            Dim view As GridView = GV_List
            view.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.[True]
        Else
            ' Headers Unchecked
            Copy_Headers_Enabled = False
            Dim view As GridView = GV_List
            view.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.[False]
        End If
    End Sub
    ''' <summary>
    ''' The clipboard mode stays on the view after a copy, so each copy handler sets its own mode
    ''' right before calling CopyToClipboard.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the plain-text copy but in Formatted mode; any error is shown in a message box.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Menu entry points that call the same routines as the toolbar buttons.
    ''' </summary>
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        Call Fr_Add_Record_GV_List()
    End Sub
    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Call Fr_Edit_Record_GV_List()
    End Sub
    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Call Fr_Remove_Record_GV_List()
    End Sub

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Call Fr_Add_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Opens the dialog in add mode and acts only when it returns OK with a positive
    ''' Last_Inserted_ID. The new record is fetched on its own and appended to View_Main with
    ''' ImportRow. It is then located by the display text of "Κωδ." from row 0 and made the only
    ''' selected and focused row. If the current filter hides it, the handle is negative and focus
    ''' is left unchanged. Finally disposes the dialog on every path, including cancel.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            Tameia_Economics_Add_Edit.Do_Edit = False
            If Tameia_Economics_Add_Edit.ShowDialog = System.Windows.Forms.DialogResult.OK AndAlso Tameia_Economics_Add_Edit.Last_Inserted_ID > 0 Then
                Dim Getid As Long = Tameia_Economics_Add_Edit.Last_Inserted_ID
                Dim FocusedRowHandle As Integer = -1
                Call Fr_Search_After_Add_Edit_GV_List(Getid.ToString)
                For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    TMP_DataSet.Tables("View_Main").ImportRow(row)
                Next
                FocusedRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Getid.ToString)
                If FocusedRowHandle >= 0 Then
                    GV_List.ClearSelection()
                    GV_List.SelectRow(FocusedRowHandle)
                    GV_List.FocusedRowHandle = FocusedRowHandle
                End If
                Call Fr_Updates_Footer_Texts()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbNewLine & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Tameia_Economics_Add_Edit.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills every placeholder of Query_GV_List. Only WHERE_1 selects by the given text, and the
    ''' other WHERE placeholders are set to nr01 = -1. For ID "57", the first part gets WHERE nr01
    ''' IN (57). The previous View_Main_Edited_Rows table is removed first because a DataSet cannot
    ''' hold two tables with the same name.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As String) ' After Add Or Edit Procedure search Only selected record ID.
        Dim Query As String = Query_GV_List
        Query = Query.Replace("[%%PISTWSH%%]", "0")
        Query = Query.Replace("[%%PISTWSH_YPOL%%]", "(0)")
        Query = Query.Replace("[%%XREWSH_YPOL%%]", "(0)")
        Query = Query.Replace("[%%WHERE_YPOL_1%%]", "WHERE nr01 = -1")
        Query = Query.Replace("[%%HAVING_YPOL%%]", "HAVING `Προοδευτικό Υπόλοιπο` <> 0")
        Query = Query.Replace("[%%WHERE_YPOL_2%%]", "WHERE nr01 = -1")
        Query = Query.Replace("[%%HAVING_1%%]", "")
        Query = Query.Replace("[%%HAVING_2%%]", "")
        Query = Query.Replace("[%%WHERE_1%%]", "WHERE nr01 IN (" & ID & ")")
        Query = Query.Replace("[%%GROUP_1%%]", "")
        Query = Query.Replace("[%%WHERE_2%%]", "WHERE nr01 = -1")
        Query = Query.Replace("[%%GROUP_2%%]", "GROUP BY `Περίοδος (Από)`")
        Query = Query.Replace("[%%ORDER%%]", "ORDER BY `Ημερομηνία Κίνησης`")
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(Query, "View_Main_Edited_Rows"))
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Call Fr_Edit_Record_GV_List()
    End Sub
    Private Sub Fr_Edit_Record_GV_List()
        Dim ID As Long = -1
        Try
            Dim view As BandedGridView = TryCast(Grid_List.FocusedView, BandedGridView)
            ' Requires a non-empty Query_GV_List, a focused view named "View_Main", at least one
            ' row, a focused data row and a non-empty "Κωδ."; otherwise it warns and exits. A null
            ' focused view throws on view.Name and ends in the error box instead.
            If Query_GV_List = "" OrElse Not {"View_Main"}.Contains(view.Name) OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
            ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))
            ' A refused lock ends the edit before the dialog opens.
            If Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then Exit Sub
            Tameia_Economics_Add_Edit.Do_Edit = True
            Tameia_Economics_Add_Edit.Do_Edit_ID = ID
            If Tameia_Economics_Add_Edit.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Call Fr_Search_After_Add_Edit_GV_List(ID.ToString)
                For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' Copying ItemArray replaces every column value of each matching View_Main row
                    ' at once, so the row keeps its grid position. If no row carries that key, the
                    ' fetched row is not added.
                    Dim Collection As Data.DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = '" & row("Κωδ.").ToString & "'")
                    For Each R As DataRow In Collection
                        Dim P As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(R)
                        If P >= 0 Then TMP_DataSet.Tables("View_Main").Rows(P).ItemArray = row.ItemArray
                    Next
                Next
                Call Fr_Updates_Footer_Texts()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Exit Sub inside Try still runs Finally, so this unlock and Dispose run on every
            ' path, with ID still -1 when validation failed.
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
            Tameia_Economics_Add_Edit.Dispose()
        End Try
    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Call Fr_Remove_Record_GV_List()
    End Sub
    Private Sub Fr_Remove_Record_GV_List()
        Dim ID As Long = -1
        Try
            Dim view As BandedGridView = TryCast(Grid_List.FocusedView, BandedGridView)
            ' Same validation as edit; a negative key is also refused on the next lines before any
            ' lock is requested.
            If Query_GV_List = "" OrElse Not {"View_Main"}.Contains(view.Name) OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
            ID = CLng(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))
            If ID < 0 Then XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
            If Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then Exit Sub 'Ζητάει κλείδωμα της εγγραφής
            ' Deletion needs two Yes answers in a row; any No leaves both the database and the
            ' grid untouched.
            If XtraMessageBox.Show("Θέλετε να διαγράψετε την κίνηση [Κωδ. " & ID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The database row is deleted before the grid is changed, so if this call
                    ' throws, View_Main keeps the row and the error box shows the ID.
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & ID & "'")
                    Dim Collection As Data.DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = '" & ID.ToString & "'")
                    For Each R As DataRow In Collection
                        ' Select returned an array, so removing its rows from the table while
                        ' looping does not disturb the loop.
                        TMP_DataSet.Tables("View_Main").Rows.Remove(R)
                    Next
                    Call Fr_Updates_Footer_Texts()
                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & ID & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit, including a No answer or a refused lock; ID is -1 when
            ' validation failed before it was read.
            Unlock_Record_After_Edit(SQL_Table_Name, ID) ' Ζητάει την απο-κλείδωμα της εγγραφής
        End Try
    End Sub

#End Region

End Class
