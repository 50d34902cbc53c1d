' Drives the grid of one employee's economic movements: it colours and blanks cells, opens add and
' edit dialogs, deletes payments, and patches the in-memory "View_Main" table instead of reloading
' it. After an add or edit, Query_GV_List is rebuilt with its placeholders filled so that only the
' affected record is read into "View_Main_Edited_Rows", which is then imported into, or copied
' over matching rows of, "View_Main". Rows typed "Πληρωμή" go through
' Ergazomenoi_Economics_Add_Edit and SQL_Table_Name; other rows go through Misthodosia_Add_Edit
' and m0_ergazomenoi_misthodosia. Edits and deletes lock the record first and unlock it in
' Finally, and each change ends with Fr_Updates_Footer_Texts.
Imports System.ComponentModel
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPdfViewer.Dialogs
Imports DevExpress.XtraRichEdit.Model
Imports MySql.Data.MySqlClient

Partial Public Class Ergazomenoi_Economics
    Inherits DevExpress.XtraEditors.XtraForm

#Region "List Grid Events"

    ''' <summary>
    ''' Colours only the Τύπος, Χρέωση and Προοδευτικό Υπόλοιπο cells; all other columns keep their
    ''' default look.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            ' Leaving early here keeps this handler cheap, because it runs for every painted cell.
            If Not {"Τύπος", "Χρέωση", "Προοδευτικό Υπόλοιπο"}.Contains(e.Column.FieldName) Then Return

            ' The new-item row has no data yet, so it is never coloured.
            If e.RowHandle <> DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                Select Case e.Column.FieldName
                    Case "Προοδευτικό Υπόλοιπο"
                        ' A running balance is highlighted only when its text is exactly "0,00",
                        ' so this test depends on the value formatting with a comma decimal
                        ' separator.
                        If Not e.CellValue.ToString = "0,00" Then Return
                        e.Appearance.BackColor = Color.BurlyWood
                    Case "Τύπος", "Χρέωση"
                        ' The type is read from the row, not the cell, so the Τύπος and Χρέωση
                        ' cells of one row share a colour.
                        Dim tmp_Row_Type As String = GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Τύπος")).ToString
                        Select Case tmp_Row_Type
                            Case "Δώρο Χριστουγέννων", "Δώρο Πάσχα", "Επίδομα Αδείας"
                                ' For the Τύπος cell the value is the type name, so it is always
                                ' tinted; for Χρέωση a zero amount stays plain. For example, a
                                ' Bonus row with Χρέωση 0,00 gets a plum Τύπος cell and an
                                ' uncoloured Χρέωση cell.
                                If e.CellValue.ToString = "0,00" Then Return
                                e.Appearance.BackColor = Color.Bisque
                            Case "Bonus"
                                If e.CellValue.ToString = "0,00" Then Return
                                e.Appearance.BackColor = Color.Plum
                            Case "Πληρωμή"
                                If e.CellValue.ToString = "0,00" Then Return
                                e.Appearance.BackColor = Color.LightGreen
                            Case "Υπόλοιπο Από Μεταφορά"
                                If e.CellValue.ToString = "0,00" Then Return
                                e.Appearance.BackColor = Color.Yellow
                        End Select
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Blanks the display text of zero amounts and of placeholder dates, leaving the underlying
    ''' values untouched.
    ''' </summary>
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try
            ' A Nothing value also exits here, so the CDate and ToString calls below never see
            ' Nothing.
            If Not {"Χρέωση",
                    "Πίστωση (Από Bonus)",
                    "Πίστωση (Από Μισθό)",
                    "Πίστωση (Σύνολο)",
                    "Ημ. Καταχώρησης",
                    "Ημ. Τελευταίας Τροποποίησης"}.Contains(e.Column.FieldName) Or e.Value Is Nothing Then Return

            Select Case e.Column.FieldName
                Case "Χρέωση", "Πίστωση (Από Bonus)", "Πίστωση (Από Μισθό)", "Πίστωση (Σύνολο)"
                    ' Only the exact text "0,00" is blanked; any other amount keeps the grid's own
                    ' formatting.
                    If Not e.Value.ToString = "0,00" Then Return
                    e.DisplayText = ""
                Case "Ημ. Καταχώρησης", "Ημ. Τελευταίας Τροποποίησης"
                    ' A date that formats as 01/01/0100 is shown as an empty cell; every other
                    ' date is displayed normally.
                    If CDate(e.Value).ToString("dd/MM/yyyy") <> "01/01/0100" Then Return
                    e.DisplayText = ""
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the footer texts after each change to a column filter.
    ''' </summary>
    Private Sub GV_List_Analytikh_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GV_List.ColumnFilterChanged
        Fr_Updates_Footer_Texts()
    End Sub

    ''' <summary>
    ''' Opens the edit flow on a double-click, but only over a row or a cell, so clicks on headers
    ''' or empty space do nothing.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            ' The click location comes from the event args; the hit test below needs it in grid
            ' coordinates.
            Dim Get_Point As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
            Dim aInfo As GridHitInfo = TryCast(sender, GridView).CalcHitInfo(Get_Point.Location)

            If aInfo.InRow OrElse aInfo.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handler for a checkable menu item; it keeps Copy_Headers_Enabled and the grid's
    ''' CopyColumnHeaders option in step with the check state.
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
    ''' Sets plain-text mode on the focused view before copying; the mode stays set on the view
    ''' until another copy handler changes it.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim MainView As GridView = TryCast(Grid_List.FocusedView, GridView)
            MainView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            MainView.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the plain-text copy, but Formatted mode keeps the grid's display formatting in the
    ''' copied data.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim MainView As GridView = TryCast(Grid_List.FocusedView, GridView)
            MainView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            MainView.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Menu handlers that forward to the same add, edit and remove routines as the toolbar buttons.
    ''' </summary>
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
    ''' Inserts a record through the dialog, then pulls only the new row from the database into
    ''' View_Main and focuses it.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            ' Do_Edit False puts the dialog in insert mode; passing the employee ID ties the new
            ' record to this employee.
            Ergazomenoi_Economics_Add_Edit.Do_Edit = False
            Ergazomenoi_Economics_Add_Edit.Ergazomenos_ID = Ergazomenos_ID

            If Ergazomenoi_Economics_Add_Edit.ShowDialog() = DialogResult.OK Then
                ' A positive Last_Inserted_ID confirms that a row was really inserted before the
                ' grid is patched.
                If Ergazomenoi_Economics_Add_Edit.Last_Inserted_ID > 0 Then
                    Dim tmp_ID As Long = Ergazomenoi_Economics_Add_Edit.Last_Inserted_ID
                    Dim tmp_RowHandle As Integer = -1

                    Fr_Search_After_Add_Edit_GV_List(tmp_ID.ToString)

                    ' ImportRow copies each fetched row into View_Main, so the grid gains the row
                    ' without a full reload.
                    For Each tmp_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        TMP_DataSet.Tables("View_Main").ImportRow(tmp_Row)
                    Next

                    ' Finds the new row by the display text of the Κωδ. column; if a filter hides
                    ' it, the handle is negative and selection is left as it was.
                    tmp_RowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), tmp_ID.ToString)
                    If tmp_RowHandle >= 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(tmp_RowHandle)
                        GV_List.FocusedRowHandle = tmp_RowHandle
                    End If

                    Fr_Updates_Footer_Texts()
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbCrLf & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The dialog is disposed whether the user confirmed, cancelled or an error occurred.
            Ergazomenoi_Economics_Add_Edit.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills every placeholder of Query_GV_List. Sections 1, 2 and 3 are pinned to nr01 = -1 and
    ''' section 4 is opened to the given payment ID, so the result holds the payment row(s) for that
    ''' ID.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As String)
        Dim tmp_SQL_Query As String = Query_GV_List

        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%WHERE_1%%]", "WHERE m0_ergazomenoi_misthodosia.nr01 = -1")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%HAVING_1%%]", "HAVING `Προοδευτικό Υπόλοιπο` <> 0")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%GROUP_1%%]", "")

        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%WHERE_2%%]", "WHERE m0_ergazomenoi_misthodosia_plhrwmes.nr01 = -1")

        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%WHERE_3%%]", "WHERE m0_ergazomenoi_misthodosia.nr01 = -1")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%HAVING_3%%]", "")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%GROUP_3%%]", "")

        ' ID is pasted into the IN list as text; callers pass the ToString of a Long, which keeps
        ' it a plain number.
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%WHERE_4%%]", "WHERE m0_ergazomenoi_misthodosia_plhrwmes.nr01 IN (" & ID & ")")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%HAVING_4%%]", "")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%GROUP_4%%]", "")

        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%ORDER%%]", "")

        ' The previous temp table is removed first, because adding a second table with the same
        ' name would throw.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(tmp_SQL_Query, "View_Main_Edited_Rows"))
    End Sub
    ''' <summary>
    ''' Same query build as Fr_Search_After_Add_Edit_GV_List, but here section 3 is opened to the
    ''' salary record ID while section 4 is pinned to -1.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List_For_Pistwseis(ID As String)
        Dim tmp_SQL_Query As String = Query_GV_List

        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%WHERE_1%%]", "WHERE m0_ergazomenoi_misthodosia.nr01 = -1")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%HAVING_1%%]", "HAVING `Προοδευτικό Υπόλοιπο` <> 0")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%GROUP_1%%]", "")

        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%WHERE_2%%]", "WHERE m0_ergazomenoi_misthodosia_plhrwmes.nr01 = -1")

        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%WHERE_3%%]", "WHERE m0_ergazomenoi_misthodosia.nr01 IN (" & ID & ")")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%HAVING_3%%]", "")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%GROUP_3%%]", "")

        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%WHERE_4%%]", "WHERE m0_ergazomenoi_misthodosia_plhrwmes.nr01 = -1")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%HAVING_4%%]", "")
        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%GROUP_4%%]", "")

        tmp_SQL_Query = tmp_SQL_Query.Replace("[%%ORDER%%]", "")

        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(tmp_SQL_Query, "View_Main_Edited_Rows"))
    End Sub
    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Edits the focused row: payments open Ergazomenoi_Economics_Add_Edit and any other type opens
    ''' Misthodosia_Add_Edit, then the changed rows are copied over the matching rows of View_Main.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        ' Starts at -1 so the unlock calls in Finally still receive a value when the method
        ' returns before an ID is parsed.
        Dim tmp_ID As Long = -1

        Try
            Dim MainView As BandedGridView = TryCast(Grid_List.FocusedView, BandedGridView)
            ' If the focused view is not a BandedGridView, MainView is Nothing and reading its
            ' Name throws, which the Catch reports.
            If Query_GV_List = "" OrElse Not {"View_Main"}.Contains(MainView.Name) OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            ' Payment rows hold a plain numeric Κωδ.; other rows carry two leading characters that
            ' are cut off before converting. For example, "AB17" becomes 17.
            If GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Τύπος")).ToString = "Πληρωμή" Then
                tmp_ID = CLng(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))
            Else
                Dim tmp_Str_ID As String = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString
                ' Text after the first two characters that is not numeric makes CLng throw, and
                ' the error message below is shown.
                tmp_ID = CLng(tmp_Str_ID.Substring(2, tmp_Str_ID.Length - 2))
            End If

            If tmp_ID < 0 Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            If GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Τύπος")).ToString = "Πληρωμή" Then
                ' If the lock cannot be taken, the edit is abandoned before the dialog opens.
                If Not Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, tmp_ID) Then Return

                Ergazomenoi_Economics_Add_Edit.Do_Edit = True
                Ergazomenoi_Economics_Add_Edit.Do_Edit_ID = tmp_ID
                Ergazomenoi_Economics_Add_Edit.Ergazomenos_ID = Ergazomenos_ID

                If Ergazomenoi_Economics_Add_Edit.ShowDialog() = DialogResult.OK Then
                    Fr_Search_After_Add_Edit_GV_List(tmp_ID.ToString)

                    For Each tmp_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' Rows are matched by the Κωδ. text, and ItemArray overwrites each match
                        ' in place, so the row keeps its position in the grid.
                        Dim tmp_Rows_Found As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = '" & tmp_Row("Κωδ.").ToString & "'")

                        For Each tmp_Row_Found As DataRow In tmp_Rows_Found
                            Dim tmp_RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(tmp_Row_Found)
                            If tmp_RowIndex >= 0 Then
                                TMP_DataSet.Tables("View_Main").Rows(tmp_RowIndex).ItemArray = tmp_Row.ItemArray
                            End If
                        Next
                    Next

                    Fr_Updates_Footer_Texts()
                End If
            Else
                ' Non-payment rows are locked in the salary table, not in SQL_Table_Name.
                If Not Mod_SQL_Functions.Lock_Record_For_Edit("m0_ergazomenoi_misthodosia", tmp_ID) Then Return

                Misthodosia_Add_Edit.Do_Edit = True
                Misthodosia_Add_Edit.Do_Edit_ID = tmp_ID

                If Misthodosia_Add_Edit.ShowDialog() = DialogResult.OK Then
                    ' The refetch uses the salary variant of the query, so the row comes back
                    ' through section 3.
                    Fr_Search_After_Add_Edit_GV_List_For_Pistwseis(tmp_ID.ToString)

                    For Each tmp_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        Dim tmp_Rows_Found As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = '" & tmp_Row("Κωδ.").ToString & "'")

                        For Each tmp_Row_Found As DataRow In tmp_Rows_Found
                            Dim tmp_RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(tmp_Row_Found)
                            If tmp_RowIndex >= 0 Then
                                TMP_DataSet.Tables("View_Main").Rows(tmp_RowIndex).ItemArray = tmp_Row.ItemArray
                            End If
                        Next
                    Next

                    Fr_Updates_Footer_Texts()
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Both tables are unlocked with the same ID whichever branch ran, including -1 when
            ' nothing was parsed.
            Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, tmp_ID)
            Mod_SQL_Functions.Unlock_Record_After_Edit("m0_ergazomenoi_misthodosia", tmp_ID)

            ' Both dialogs are disposed, whichever one was shown.
            Ergazomenoi_Economics_Add_Edit.Dispose()
            Misthodosia_Add_Edit.Dispose()
        End Try
    End Sub
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Deletes the focused payment from the database after two confirmations and removes it from
    ''' View_Main without reloading.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        Dim tmp_ID As Long = -1
        Try
            Dim MainView As BandedGridView = TryCast(Grid_List.FocusedView, BandedGridView)
            If Query_GV_List = "" OrElse Not {"View_Main"}.Contains(MainView.Name) OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            ' Only rows typed "Πληρωμή" can be deleted; any other type stops here with a message.
            If GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Τύπος")).ToString <> "Πληρωμή" Then
                XtraMessageBox.Show(Me, "Μπορείτε να διαγράψετε μόνο [Πληρωμές]. Η επιλεγμένη κίνηση δεν είναι [Πληρωμή].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            Else
                tmp_ID = CLng(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))
            End If

            If tmp_ID < 0 Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            ' The record is locked before the user is asked, and Finally releases it whatever the
            ' answer.
            If Not Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, tmp_ID) Then Return

            ' Two separate Yes answers are required before anything is deleted.
            If XtraMessageBox.Show("Θέλετε να διαγράψετε την κίνηση [Πληρωμής] [Κωδ. " & CStr(tmp_ID) & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Deletes by nr01 from SQL_Table_Name inside the DEM_DB schema, with the ID
                    ' written as a quoted literal.
                    Mod_SQL_Functions.DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & tmp_ID & "'")

                    ' The filter matches both code and type, so a salary row whose code text
                    ' happens to match is never removed.
                    Dim tmp_Rows_Found As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = '" & tmp_ID.ToString & "' AND [Τύπος] = 'Πληρωμή'")
                    For Each tmp_Row_Found As DataRow In tmp_Rows_Found
                        TMP_DataSet.Tables("View_Main").Rows.Remove(tmp_Row_Found)
                    Next
                    ' The footer is refreshed after the rows are removed, so its texts are rebuilt
                    ' from the reduced View_Main.
                    Fr_Updates_Footer_Texts()
                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & CStr(tmp_ID) & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Unlocks the payment table only, since this method never locks the salary table.
            Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, tmp_ID)
        End Try
    End Sub

#End Region

End Class
