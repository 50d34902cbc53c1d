' Event handlers for a form with a master grid view and a renewals detail view. They colour and
' flag cells, blank out placeholder values, switch toolbar buttons by the focused view, and send
' double-clicks, menu items and bar buttons to the add, edit and delete routines. The two views
' are told apart by their Name values "View_Main" and "View_Ananewseis", not by the variable that
' raised the event. After a save, Fr_Search_After_Add_Edit_GV_List is called with the record's ID.
' Rows from TMP_DataSet's "View_Main_Edited_Rows" table are then merged into "View_Main" in place,
' without reloading the grid. Editing is bracketed by Lock_Record_For_Edit and
' Unlock_Record_After_Edit.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Filtering
Imports DevExpress.Utils.Filtering.Internal
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class Syndromes_Send_Info
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Shared by both views. Cell colours depend on the view's Name and on the column, so a column
    ''' with the same field name can be coloured differently in each view. Any exception is
    ''' swallowed, so a failed lookup leaves the cell with its default appearance instead of
    ''' breaking painting.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle, GV_Ananewseis.RowCellStyle
        Try
            Dim View_Current As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(sender, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

            ' Negative row handles are group rows and special rows, which have no data cells to
            ' check.
            If e.RowHandle < 0 Then Exit Sub
            If e.Column.Visible = False Then Exit Sub

            ' A fast whitelist that skips every other column before any row values are read. A new
            ' coloured column must be added here as well as in the Select Case below.
            If {"Κωδ. Πελάτη", "Ενεργός Πελάτης", "Πελάτης",
                "Κωδ. Υπηρεσίας", "Περιγραφή Υπηρεσίας",
                "Περιοδικότητα Ανανέωσης",
                "Τύπος Ανανέωσης"}.Contains(e.Column.FieldName) = False Then Exit Sub

            Select Case View_Current.Name
                Case "View_Main"
                    Select Case e.Column.FieldName
                        Case "Κωδ. Πελάτη", "Ενεργός Πελάτης", "Πελάτης"
                            ' All three customer columns turn red together, because the test
                            ' always reads the "Πελάτης" cell of the same row, not the cell being
                            ' styled.
                            If View_Current.GetRowCellValue(e.RowHandle, "Πελάτης") Is Nothing Then Exit Sub
                            If View_Current.GetRowCellValue(e.RowHandle, "Πελάτης").ToString = "[Δεν Βρέθηκε]" Then e.Appearance.BackColor = Color.Red

                        ' The service columns follow the same rule, keyed on the "Περιγραφή
                        ' Υπηρεσίας" text.
                        Case "Κωδ. Υπηρεσίας", "Περιγραφή Υπηρεσίας", "Περιοδικότητα Ανανέωσης"
                            If View_Current.GetRowCellValue(e.RowHandle, "Περιγραφή Υπηρεσίας") Is Nothing Then Exit Sub
                            If View_Current.GetRowCellValue(e.RowHandle, "Περιγραφή Υπηρεσίας").ToString = "[Δεν Βρέθηκε]" Then e.Appearance.BackColor = Color.Red

                    End Select
                Case "View_Ananewseis"
                    Select Case e.Column.FieldName
                        Case "Τύπος Ανανέωσης"
                            ' A renewal type other than the three listed keeps the default colour.
                            ' A null cell value makes ToString throw, and the Catch below absorbs
                            ' it.
                            Select Case e.CellValue.ToString
                                Case "Ανανέωση"
                                    e.Appearance.BackColor = Color.Plum

                                Case "Επέκταση"
                                    e.Appearance.BackColor = Color.MediumSpringGreen

                                Case "Πίστωση"
                                    e.Appearance.BackColor = Color.Orange

                            End Select

                    End Select

            End Select


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds an error icon with a tooltip text to inactive customers and services. e.Handled is not
    ''' set, so the grid still draws the cell normally, with the icon added.
    ''' </summary>
    Private Sub GV_List_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        Try
            If {"Πελάτης", "Περιγραφή Υπηρεσίας"}.Contains(e.Column.FieldName) = False Then Exit Sub

            Dim cellInfo As GridCellInfo = TryCast(e.Cell, GridCellInfo)
            Select Case e.Column.FieldName
                Case "Πελάτης"
                    If GV_List.GetRowCellValue(e.RowHandle, "Ενεργός Πελάτης") Is Nothing Then Exit Sub
                    ' Only the exact text "1" counts as active. "0", or any other non-empty text,
                    ' shows the icon. A null value shows nothing.
                    If GV_List.GetRowCellValue(e.RowHandle, "Ενεργός Πελάτης").ToString = "1" Then Exit Sub
                    cellInfo.ViewInfo.ErrorIconText = "Ο Πελάτης είναι Ανενεργός"
                    cellInfo.ViewInfo.ShowErrorIcon = True

                Case "Περιγραφή Υπηρεσίας"
                    If GV_List.GetRowCellValue(e.RowHandle, "Ενεργή Υπηρεσία") Is Nothing Then Exit Sub
                    If GV_List.GetRowCellValue(e.RowHandle, "Ενεργή Υπηρεσία").ToString = "1" Then Exit Sub
                    cellInfo.ViewInfo.ErrorIconText = "Η υπηρεσία είναι Ανενεργή"
                    cellInfo.ViewInfo.ShowErrorIcon = True

            End Select


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Blanks the displayed text without changing the underlying value, so sorting, filtering and
    ''' export of e.Value are unaffected.
    ''' </summary>
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try
            If {"Τιμή Αγοράς",
                "Ημ. Έναρξης",
                "Ημ. Τελευταίας Ανανέωσης",
                "Ημ. Επόμενης Ανανέωσης",
                "Μήνας Ανανέωσης"}.Contains(e.Column.FieldName) = False Then Exit Sub

            If e.Value Is Nothing Then Exit Sub

            Select Case e.Column.FieldName
                Case "Τιμή Αγοράς"
                    ' e.ListSourceRowIndex is used directly as a row index into the "View_Main"
                    ' table. This requires the grid's data source to be that table in its own row
                    ' order. When the "Πώληση με Κατακερματισμό" flag is "1", the price is hidden.
                    If TMP_DataSet.Tables("View_Main").Rows(e.ListSourceRowIndex).Item("Πώληση με Κατακερματισμό").ToString = "1" Then e.DisplayText = ""

                Case "Ημ. Έναρξης", "Ημ. Τελευταίας Ανανέωσης", "Ημ. Επόμενης Ανανέωσης", "Μήνας Ανανέωσης"
                    ' The date is compared by its ToString text, so the match depends on the
                    ' current culture producing exactly this string. Otherwise the value is shown
                    ' as usual.
                    If e.Value.ToString = "1/1/0100 12:00:00 πμ" Then e.DisplayText = ""

            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Highlights the focused master row in gold only while its detail is expanded. HighPriority
    ''' lets this row colour override column and cell appearances, including the red set in
    ''' RowCellStyle.
    ''' </summary>
    Private Sub GV_List_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GV_List.RowStyle
        If e.RowHandle >= 0 Then
            Dim View_Grid As DevExpress.XtraGrid.Views.Grid.GridView
            View_Grid = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            If e.RowHandle = View_Grid.FocusedRowHandle And View_Grid.GetMasterRowExpanded(e.RowHandle) Then
                e.Appearance.BackColor = System.Drawing.Color.Gold
                e.HighPriority = True
            End If
        End If
    End Sub

    Private Sub Grid_List_FocusedViewChanged(sender As Object, e As DevExpress.XtraGrid.ViewFocusEventArgs) Handles Grid_List.FocusedViewChanged
        Try
            ' Edit and Delete are switched off first, so they stay off for any view other than View_Main.
            BTN_Syndromh_Edit.Enabled = False
            BTN_Syndromh_Delete.Enabled = False
            ' With no focused view, both buttons stay disabled.
            If e.View Is Nothing Then Exit Sub

            Select Case e.View.Name
                Case "View_Main"
                    BTN_Syndromh_Edit.Enabled = True
                    BTN_Syndromh_Delete.Enabled = True

                Case "View_Ananewseis"

            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' CalcHitInfo turns the mouse position into a grid region, so double-clicks on headers,
    ''' indicators or empty space open nothing. The editor is chosen by the view's Name.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick, GV_Ananewseis.DoubleClick
        Try
            Dim Mouse_Event_Args As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
            Dim View_Grid As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim Hit_Info As GridHitInfo = View_Grid.CalcHitInfo(Mouse_Event_Args.Location)

            If Hit_Info.InRow OrElse Hit_Info.InRowCell Then
                Select Case View_Grid.Name
                    Case "View_Main"
                        Fr_Syndromh_Edit()

                    Case "View_Ananewseis"
                        Fr_Syndromh_Ananewsh_Edit()

                End Select
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the menu check state in Copy_Headers_Enabled and applies it to both views. Copying
    ''' from either view then includes or omits column headers consistently.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
            GV_Ananewseis.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True

        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
            GV_Ananewseis.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

        End If
    End Sub

    ''' <summary>
    ''' Sets the clipboard mode on whichever view has focus, then copies its selection. The mode
    ''' stays set on that view until another copy command changes it. If the focused view is not a
    ''' GridView, View is Nothing and the Catch reports the error.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain-text copy, but with formatted output, so display formatting and appearance
    ''' are kept.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' These menu handlers and the bar-button handlers below are thin wrappers, so every entry
    ''' point shares one code path. The permission checks live inside the Fr_ routines, not here.
    ''' </summary>
    Private Sub On_add_Syndromhs(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fr_Syndromh_Add()
    End Sub
    Private Sub On_Edit_Syndromhs(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fr_Syndromh_Edit()
    End Sub
    Private Sub On_Delete_Syndromhs(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fr_Syndromh_Delete()
    End Sub

    Private Sub On_Ananewsh_Syndromhs(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fr_Syndromh_Ananewsh_Add()
    End Sub
    Private Sub Grid_Actions_ButtonEdit_ButtonClick()
    End Sub
    Private Sub On_Ananewsh_Edit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fr_Syndromh_Ananewsh_Edit()
    End Sub
    Private Sub On_Ananewsh_Delete(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fr_Syndromh_Ananewsh_Delete()
    End Sub


    Private Sub BTN_Syndromh_add_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Syndromh_add.ItemClick
        Fr_Syndromh_Add()
    End Sub
    Private Sub BTN_Syndromh_Edit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Syndromh_Edit.ItemClick
        Fr_Syndromh_Edit()
    End Sub
    Private Sub BTN_Syndromh_Delete_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Syndromh_Delete.ItemClick
        Fr_Syndromh_Delete()
    End Sub


    Private Sub BTN_Ananewsh_Syndromhs_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Fr_Syndromh_Ananewsh_Add()
    End Sub
    Private Sub BTN_Ananewsh_Edit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Fr_Syndromh_Ananewsh_Edit()
    End Sub
    Private Sub BTN_Ananewsh_Delete_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Fr_Syndromh_Ananewsh_Delete()
    End Sub


    ''' <summary>
    ''' Checks permission, opens the dialog in add mode, then merges the new record into the local
    ''' table and focuses it. Exit Sub inside the Try still runs the Finally, so the dialog is
    ''' disposed on every path, including a denied permission.
    ''' </summary>
    Private Sub Fr_Syndromh_Add()
        Try
            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Προσθήκη Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.",
                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Syndromes_Add_Edit.Do_Edit = False
            If Syndromes_Add_Edit.ShowDialog() = DialogResult.OK Then
                ' A non-positive ID is treated as "nothing was inserted", and the grid is left
                ' unchanged.
                If Syndromes_Add_Edit.Last_Inserted_ID <= 0 Then Exit Sub

                Dim New_ID As Integer = Syndromes_Add_Edit.Last_Inserted_ID
                Dim Focused_Row_Handle As Integer = -1

                Fr_Search_After_Add_Edit_GV_List(New_ID)

                For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' ImportRow copies each row's values and row state into "View_Main", appending
                    ' the new record without reloading the whole table.
                    TMP_DataSet.Tables("View_Main").ImportRow(row)
                Next

                ' Searches the "Κωδ." column from row handle 0 for the new ID's display text. For
                ' example, ID 57 is located by the text "57". A negative result means the row is
                ' not visible, for instance because a filter hides it, and the focus is left as it
                ' was.
                Focused_Row_Handle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), New_ID.ToString)
                If Focused_Row_Handle >= 0 Then
                    GV_List.ClearSelection()
                    GV_List.SelectRow(Focused_Row_Handle)
                    GV_List.FocusedRowHandle = Focused_Row_Handle
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Add)." & vbNewLine &
                                "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Syndromes_Add_Edit.Dispose()

        End Try

    End Sub
    ''' <summary>
    ''' Locks the focused record, opens the dialog in edit mode, and on OK overwrites the matching
    ''' local row with the refreshed values. Syndromh_ID starts at -1 and is only set once a row has
    ''' passed the checks.
    ''' </summary>
    Private Sub Fr_Syndromh_Edit()
        Dim Syndromh_ID As Integer = -1
        Dim Focused_Row_Handle As Integer

        Try
            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Διαχείριση Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.",
                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' OrElse stops at the first true test, so the focused row's "Κωδ." value is read only
            ' when a valid focused row exists. An empty Query_GV_List is treated the same as
            ' having no selection.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Focused_Row_Handle = GV_List.FocusedRowHandle
            Syndromh_ID = CType(GV_List.GetRowCellValue(Focused_Row_Handle, "Κωδ."), Integer)

            ' When the lock is refused, the method exits without opening the dialog. The Finally
            ' still runs.
            If Lock_Record_For_Edit(SQL_Table_Name, Syndromh_ID) = False Then Exit Sub

            Syndromes_Add_Edit.Do_Edit = True
            Syndromes_Add_Edit.Do_Edit_ID = Syndromh_ID
            If Syndromes_Add_Edit.ShowDialog() = DialogResult.OK Then

                Fr_Search_After_Add_Edit_GV_List(Syndromh_ID)

                Dim Filtered_Row As DataRow
                Dim index As Integer

                For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' The Select filter picks the local rows with this ID. For example, ID 42
                    ' gives "[Κωδ.] = 42". Each match has its whole ItemArray replaced, which
                    ' requires both tables to share the same column order. If the edited-rows
                    ' table holds several rows, the last one wins.
                    For Each Filtered_Row In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & CStr(Syndromh_ID))
                        index = TMP_DataSet.Tables("View_Main").Rows.IndexOf(Filtered_Row)

                        If index >= 0 Then TMP_DataSet.Tables("View_Main").Rows(index).ItemArray = row.ItemArray
                    Next
                Next
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Edit)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Runs on every exit path, including the early exits before locking, when Syndromh_ID
            ' is still -1, and the case where the lock was refused.
            Call Unlock_Record_After_Edit(SQL_Table_Name, Syndromh_ID)
            Syndromes_Add_Edit.Dispose()

        End Try
    End Sub

End Class
