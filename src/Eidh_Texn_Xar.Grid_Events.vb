Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Html
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Import.Html

Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared by every instance of the form and by both footer handlers, so no font object is
    ''' created on each paint. The handlers only assign it to the draw appearance and never change
    ''' it.
    ''' </summary>
    Private Shared ReadOnly Footer_Cell_Font As New Font("Tahoma", 10, FontStyle.Bold)

    '===================================Data for Grid ROW FILTERs
    '------------------------------------------------------------------------------------------------------
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        ' Any exception while painting is swallowed, so one bad footer does not stop the rest of
        ' the grid from drawing. If the error comes before Handled is set, the grid is left to
        ' draw that footer itself.
        Try
            ' Hidden columns leave with Handled still False, so the grid draws them in the normal
            ' way.
            If Not e.Column.Visible Then
                Exit Sub
            End If
            ' Only these three columns get custom footers. All other footers keep the default
            ' look.
            If {"ΜΚ", "Υπόλοιπο Αποθηκών", "Αξία Είδους στην Αποθήκη"}.Contains(e.Column.FieldName) = False Then
                Exit Sub
            End If
            ' The default footer is drawn first, then painted over. The full bounds get a blue
            ' border, the inner rectangle shrinks by 1 pixel on each side for the coloured fill,
            ' and the text is redrawn on top.
            e.DefaultDraw()
            ' Rectangle is a structure, so Cell_Rectangle is an independent copy and Inflate
            ' leaves e.Bounds unchanged. With bounds at (0, 0) sized 100 by 20, Inflate(-1, -1)
            ' gives (1, 1) sized 98 by 18, which leaves a 1 pixel ring of the outer fill visible.
            Dim Cell_Rectangle As System.Drawing.Rectangle = e.Bounds
            Cell_Rectangle.Inflate(-1, -1)
            '-----------------------------------------------------------------------------------
            Dim Kainourgio_Font As Font = Footer_Cell_Font
            '-----------------------------------------------------------------------------------
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            '-----------------------------------------------------------------------------------
            Select Case e.Column.FieldName
                Case "ΜΚ"
                    ' Brushes from e.Cache are held by the grid's cache and are not disposed here.
                    ' The stock Brushes.Blue above is a shared system brush and is not disposed
                    ' either.
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(Color.Aquamarine), Cell_Rectangle)
                Case "Υπόλοιπο Αποθηκών", "Αξία Είδους στην Αποθήκη"
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(Color.LightYellow), Cell_Rectangle)
            End Select
            '----------------------------------------------------
            e.Appearance.Font = Kainourgio_Font
            ' DisplayText is the footer's already formatted summary text, so the summary's own
            ' display format carries over. It is drawn inside the inner rectangle so it stays
            ' clear of the 1 pixel border.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Cell_Rectangle)
            ' Handled stops the grid from drawing its own footer over this painting.
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub
    '==============================================================================================================================
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        ' This mirrors the total footer handler above for the group footers under each group, with
        ' the same three columns, fills and font. Only the outer ring is red instead of blue, so
        ' group totals can be told apart from grand totals.
        Try
            If Not e.Column.Visible Then
                Exit Sub
            End If
            If {"ΜΚ", "Υπόλοιπο Αποθηκών", "Αξία Είδους στην Αποθήκη"}.Contains(e.Column.FieldName) = False Then
                Exit Sub
            End If
            ' DefaultDraw comes first here too, so the fills and the redrawn text sit on top of
            ' the grid's own drawing.
            e.DefaultDraw()
            Dim Cell_Rectangle As System.Drawing.Rectangle = e.Bounds
            Cell_Rectangle.Inflate(-1, -1)
            '-----------------------------------------------------------------------------------
            Dim Kainourgio_Font As Font = Footer_Cell_Font
            '-----------------------------------------------------------------------------------
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            '-----------------------------------------------------------------------------------
            Select Case e.Column.FieldName
                Case "ΜΚ"
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(Color.Aquamarine), Cell_Rectangle)
                Case "Υπόλοιπο Αποθηκών", "Αξία Είδους στην Αποθήκη"
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(Color.LightYellow), Cell_Rectangle)
            End Select
            '----------------------------------------------------
            e.Appearance.Font = Kainourgio_Font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Cell_Rectangle)
            ' Without Handled, the grid would paint its default group footer over the custom
            ' drawing.
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub
    '=========================================================================================================================
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        ' The style rules run in order and each can overwrite the one before: grey for read-only
        ' cells in edit mode, then HotPink for edited cells, then the selection look last. A
        ' selected cell therefore always shows as selected, whatever its edit state. Errors are
        ' ignored, so a failing row only loses its custom colours.
        Try
            '-----------------------------------------------------------------------------------------------
            If e.RowHandle < 0 Then
                Exit Sub
            End If
            '-----------------------------------------------------------------------------------------------
            If Not e.Column.Visible Then
                Exit Sub
            End If
            '------------------------------------------------------------------------------------------------
            If CHK_Enable_Edit.Checked AndAlso e.Column.ReadOnly Then
                e.Appearance.BackColor = Color.LightGray
            End If
            '------------------------------------------------------------------------------------------------
            If e.Column.ReadOnly = False Then
                Dim Current_Column_Name As String = e.Column.FieldName.ToString
                ' This is the same key format as Fr_dictionary. A hit means this cell of this row
                ' was edited, so it is painted HotPink.
                Dim Current_Row_MK_Value As String = GV_List.GetRowCellValue(e.RowHandle, "ΜΚ").ToString & "[[]]" & Current_Column_Name
                ' For example, a row whose ΜΚ shows as 1001, in column Τιμή Λιανικής, gives the
                ' key "1001[[]]Τιμή Λιανικής". The cell stays HotPink only while that exact key is
                ' in Fr_dictionary, so removing the key brings back its normal colour on the next
                ' repaint.
                If Fr_dictionary.ContainsKey(Current_Row_MK_Value) Then
                    e.Appearance.BackColor = Color.HotPink
                End If
            End If
            '-----------------------------------------------------------------------------------------------
            If GV_List.IsCellSelected(e.RowHandle, e.Column) Then
                ' Assign copies the whole selected-row appearance over this cell, replacing any
                ' grey or HotPink set above, so the selection stays visible on coloured cells.
                e.Appearance.Assign(GV_List.PaintAppearance.SelectedRow)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Decides row visibility for the view that shows only changed rows. It runs once per data
    ''' source row each time the grid refilters, so its cost grows with the number of rows.
    ''' </summary>
    Private Sub GV_List_CustomRowFilter(sender As Object, e As RowFilterEventArgs) Handles GV_List.CustomRowFilter
        ' With find-panel filtering on non-empty text, or with row filters shown, this handler
        ' leaves the row alone and the grid's normal filtering decides. AndAlso binds tighter than
        ' Or here.
        If Not (GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter AndAlso GV_List.FindFilterText <> "" Or Chk_Show_Row_Filters.Checked) Then
            Try
                ' With the changed-rows check off, every row is shown. Because Handled is set
                ' below, the grid's own column filter criteria do not hide rows in this mode.
                If CHK_Show_Changed.Checked = False Then
                    e.Visible = True
                ElseIf GV_List.GetListSourceRowCellValue(e.ListSourceRow, "ΜΚ") IsNot Nothing Then
                    ' The event gives a data source index, not a row handle, so the value is read
                    ' with the ListSource call. For example, with Fr_Row_Filter_List holding
                    ' "1001" and "1005", only rows whose ΜΚ text is 1001 or 1005 pass.
                    Dim Current_ROW_MK As String = GV_List.GetListSourceRowCellValue(e.ListSourceRow, "ΜΚ").ToString
                    ' Fr_Row_Filter_List holds the ΜΚ of rows with changes. Only those rows stay
                    ' visible.
                    If Fr_Row_Filter_List.Contains(Current_ROW_MK) Then
                        e.Visible = True
                    Else
                        e.Visible = False
                    End If
                End If
                ' Handled makes the grid use e.Visible as set here instead of evaluating its own
                ' filter for this row.
                e.Handled = True
            Catch ex As Exception
                '-----------------------------------------------------------------------------------------------------------------------------
                DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_CustomRowFilter)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                                                               "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    '=========================================================================================================================
    Private Sub GV_List_KeyDown(sender As Object, e As KeyEventArgs) Handles GV_List.KeyDown
        ' Any key press, including the one that starts Ctrl+V, clears paste state. A paste
        ' therefore always begins with the counter at 0 and empty lists.
        Custom_Paste_Perasmata = 0
        ' Paste_List_Rows and Paste_List_Cols are appended to on the first paste pass. Without
        ' this clearing, entries from an earlier paste would be pasted into again.
        Paste_List_Rows.Clear()
        Paste_List_Cols.Clear()
    End Sub
    '=========================================================================================================================
    Private Sub GV_List_ClipboardRowPasting(sender As Object, e As ClipboardRowPastingEventArgs) Handles GV_List.ClipboardRowPasting
        ' The grid raises this event once for each clipboard row, and Custom_Paste_Perasmata
        ' counts those passes. The first pass, with the counter at 0, takes a snapshot of the
        ' selection. A single clipboard value is written into every selected cell; anything else
        ' is pasted as a block starting at the first selected cell. Each value goes through the
        ' cell's in-place editor, and the grid's own paste is cancelled.
        Try
            '-------------------------------------------------------------------------------------------------------------------
            If Custom_Paste_Perasmata = 0 AndAlso Not (e.DataRowCount = 1 And e.OriginalValues.Count = 1) Then GV_List.BeginSort()
            If Custom_Paste_Perasmata = 0 Then
                ' The check keeps an already visible wait form in use instead of showing another.
                If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
                '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                SplashScreenManager1.SetWaitFormDescription("Επικόλληση τιμών σε εξέλιξη...")
                '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                Paste_Cells = GV_List.GetSelectedCells()
                '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                For i = 0 To Paste_Cells.Count - 1
                    ' Rows are remembered by their ΜΚ text rather than by handle, since handles
                    ' can change when edited rows re-sort or drop out of a filter. Entry i of both
                    ' lists describes the same selected cell.
                    Paste_List_Rows.Add(GV_List.GetRowCellValue(Paste_Cells(i).RowHandle, GV_List.Columns("ΜΚ")).ToString)
                    Paste_List_Cols.Add(Paste_Cells(i).Column.ToString)
                Next
                '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                Paste_First_Row = Paste_Cells(0).RowHandle
            End If
            '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            If e.DataRowCount = 1 And e.OriginalValues.Count = 1 Then 'Add Values to Many Rows with One Value
                ' One clipboard value goes into every selected cell. Paste_List_Rows and
                ' Paste_List_Cols are filled in step, so index i pairs a row key with its column.
                For i = Paste_List_Rows.Count - 1 To 0 Step -1
                    '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                    Dim RowHandleIndex As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Paste_List_Rows.Item(i).ToString)
                    ' LocateByDisplayText searches from handle 0 for the stored ΜΚ text and
                    ' returns -1 when no visible row has it, for example when an earlier edit
                    ' filtered the row out. That cell is then skipped.
                    If RowHandleIndex > -1 Then
                        GV_List.FocusedColumn = GV_List.Columns(Paste_List_Cols.Item(i).ToString)
                        GV_List.FocusedRowHandle = RowHandleIndex
                        ' Focus is set on the target cell and its in-place editor is opened, so
                        ' the value is entered the same way as a typed edit. It passes through the
                        ' editor's conversion and the grid's edit events.
                        GV_List.ShowEditor()
                        ' No editor opens for cells that cannot be edited, so those cells are left
                        ' unchanged.
                        If GV_List.ActiveEditor IsNot Nothing Then
                            ' A SpinEdit accepts only numeric text, so a non-numeric value is
                            ' skipped for that cell and the others are still written.
                            If GV_List.ActiveEditor.EditorTypeName <> "SpinEdit" OrElse IsNumeric(e.OriginalValues(0)) Then
                                ' Default firing mode is forced so the assignment raises
                                ' EditValueChanged at once, even if the repository item is set to
                                ' buffer it.
                                GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
                                ' The value is written as text, and the editor converts it to its
                                ' own type.
                                GV_List.ActiveEditor.EditValue = e.OriginalValues.Item(0).ToString
                            End If
                        End If
                        '------------------------------------------------------------
                        GV_List.RefreshData()
                    End If
                Next i
                ' Cancelling stops the grid's own paste, which would otherwise write the value a
                ' second time into the focused row.
                e.Cancel = True
            Else
                '-----------------------------------------------------------------------------------------------
                GV_List.MakeRowVisible(Paste_First_Row)
                ' Sorting is held off from the first clipboard row until the last, so rows do not
                ' move under Paste_First_Row in the middle of the paste.
                GV_List.FocusedColumn = GV_List.Columns(Paste_Cells(0).Column.AbsoluteIndex)
                ' Paste_First_Row moves down by one after every pass, in Finally. Each clipboard
                ' row therefore starts on the next row handle, at the column of the first selected
                ' cell.
                GV_List.FocusedRowHandle = Paste_First_Row
                For i = 0 To e.OriginalValues.Count - 1
                    GV_List.ShowEditor()
                    If GV_List.ActiveEditor IsNot Nothing Then
                        ' This is the same numeric check as in the single-value mode, applied per
                        ' value: one non-numeric value skips only its own cell.
                        If GV_List.ActiveEditor.EditorTypeName <> "SpinEdit" OrElse IsNumeric(e.OriginalValues(i)) Then
                            GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
                            ' Here the clipboard value is passed as it is, not turned into text
                            ' first as in the single-value mode.
                            GV_List.ActiveEditor.EditValue = e.OriginalValues.Item(i)
                        End If
                    End If
                    ' This is set inside the loop, but the effect is the same as setting it once:
                    ' the grid writes nothing itself for this clipboard row.
                    e.Cancel = True
                    ' Each clipboard value goes into the next visible column to the right. Hidden
                    ' columns are skipped, and the first value goes into the column of the first
                    ' selected cell.
                    Dim Next_Column As GridColumn = GV_List.GetVisibleColumn(GV_List.FocusedColumn.VisibleIndex + 1)
                    ' Values past the last visible column are dropped. For example, 4 values
                    ' pasted from visible index 5, when visible indexes run from 0 to 6, fill
                    ' indexes 5 and 6. GetVisibleColumn(7) then returns Nothing and the last 2
                    ' values are dropped.
                    If Next_Column Is Nothing Then Exit For
                    GV_List.FocusedColumn = Next_Column
                Next
            End If
        Catch ex As Exception
            ' The error is only reported. The Finally block still advances the counters, so later
            ' clipboard rows are still pasted.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_ClipboardRowPasting)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                                                           "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This handler runs once per clipboard row, so the counter and Paste_First_Row advance
            ' even when a pass fails. The next clipboard row then lands on the next row handle.
            ' For example, a 3-row paste starting at handle 10 writes rows 10, 11 and 12.
            Custom_Paste_Perasmata += 1
            '-----------------------------------------------------------------
            Paste_First_Row += 1
            '-----------------------------------------------------------------------------------
            If Custom_Paste_Perasmata = e.DataRowCount Then
                ' Reaching DataRowCount marks the last clipboard row, so the counter and lists are
                ' reset for the next paste. If a paste stops before this point, the next key press
                ' in the grid clears the same state.
                Custom_Paste_Perasmata = 0
                ' This uses the same test as BeginSort, so sorting is resumed only when it was
                ' frozen. Rows then re-sort once for the whole paste.
                If Not (e.DataRowCount = 1 And e.OriginalValues.Count = 1) Then GV_List.EndSort()
                Paste_List_Rows.Clear()
                Paste_List_Cols.Clear()
                ' The wait form closes only after the last pass, so it stays up across all
                ' clipboard rows.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            End If
            '-----------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid's right-click menus each time one opens. For data cells, the default items
    ''' are replaced by a set built from the clicked column, the selected columns, the edit switch
    ''' and the clipboard contents. For column headers, only some summary choices are removed.
    ''' Errors are ignored, so a failure can leave the menu partly built.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Try
            If e.MenuType = GridMenuType.Row Then
                ' The custom menu appears only for a data cell. Column headers, group rows and
                ' empty space keep the default menu.
                If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                    ' The default row items are removed so that only the items added below appear.
                    e.Menu.Items.Clear()
                    '----------------------------------------------------------------------------------------------------------------------------------------------
                    Dim Selected_Cells() As DevExpress.XtraGrid.Views.Base.GridCell = GV_List.GetSelectedCells
                    Dim Temp_Selected_Fields As New List(Of String)
                    For i = 0 To Selected_Cells.Count - 1
                        ' FieldName is used here, while the checks further on compare the clicked
                        ' column's ToString text.
                        Temp_Selected_Fields.Add(Selected_Cells(i).Column.FieldName.ToString)
                    Next
                    ' Field names are made distinct so a count of 1 means all selected cells are
                    ' in one column, whatever the number of rows.
                    Temp_Selected_Fields = Temp_Selected_Fields.Distinct.ToList
                    ' The image items replace the copy items only when the whole selection is
                    ' inside the image column.
                    If Temp_Selected_Fields.Count = 1 AndAlso {"Εικόνα"}.Contains(e.HitInfo.Column.ToString) Then
                        e.Menu.Items.Add(New DXMenuItem("Ορισμός Εικόνας", AddressOf On_Image_Set_ItemClick, My.Resources.insertimage_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Κατάργηση Εικόνας", AddressOf On_Image_Remove_ItemClick, My.Resources.delete_16x16))
                    Else
                        ' The check state comes from Copy_Headers_Enabled each time the menu
                        ' opens, so it reflects the current setting.
                        e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                        e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
                        ' HTML copy is offered only when the selection is entirely in the summary
                        ' description column.
                        If Temp_Selected_Fields.Contains("Συνοπτική Περιγραφή Gr") And Temp_Selected_Fields.Count = 1 Then
                            e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Html)", AddressOf OnCopy_HTMLText_ItemClick, My.Resources.copy_16x16))
                        End If
                        e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Rtf)", AddressOf OnCopy_RTFText_ItemClick, My.Resources.copy_16x16))
                    End If
                    ' All paste, set, restore and clear items appear only while editing is
                    ' switched on.
                    If CHK_Enable_Edit.Checked Then
                        ' Paste items appear only for columns with a Tag. Plain-text paste is
                        ' disabled when the clipboard holds no text.
                        If e.HitInfo.Column.Tag IsNot Nothing Then
                            ' Enabled is read once when the menu opens; a clipboard change while
                            ' the menu is open does not update it.
                            e.Menu.Items.Add(New DXMenuItem("Επικόλληση", AddressOf OnPaste_Text_ItemClick, My.Resources.paste_16x16) With {.BeginGroup = True, .Enabled = Clipboard.ContainsText})
                            '----------------------------------------------------------------------------------------------------------------------------------------------------------
                            If {"Συνοπτική Περιγραφή Gr"}.Contains(e.HitInfo.Column.ToString) Then
                                ' The HTML and RTF paste items are enabled only when the clipboard
                                ' holds data in that format.
                                Dim Temp_CB_Html_Text As Object = Clipboard.GetData(DataFormats.Html)
                                Dim Temp_CB_Rtf_Text As Object = Clipboard.GetData(DataFormats.Rtf)
                                e.Menu.Items.Add(New DXMenuItem("Επικόλληση (Html)", AddressOf OnPaste_HTMLText_ItemClick, My.Resources.paste_16x16) With {.Enabled = If(Temp_CB_Html_Text IsNot Nothing, True, False)})
                                e.Menu.Items.Add(New DXMenuItem("Επικόλληση (Rtf)", AddressOf OnPaste_RTFText_ItemClick, My.Resources.paste_16x16) With {.Enabled = If(Temp_CB_Rtf_Text IsNot Nothing, True, False)})
                            End If
                            '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------
                            If Temp_Selected_Fields.Count = 1 AndAlso {"Ενεργό",
                                                                       "Αντιστοιχία (Κωδ. Εργοστασίου)",
                                                                       "Περιγραφή",
                                                                       "Δεύτερη Περιγραφή",
                                                                       "Barcode",
                                                                       "Προμηθευτής",
                                                                       "Κατασκευαστής",
                                                                       "Τύπος Είδους",
                                                                       "Μονάδα Μέτρησης",
                                                                       "Δευτερεύουσα Μονάδα Μέτρησης",
                                                                       "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)",
                                                                       "Τιμή Αγοράς",
                                                                       "Τιμή Υπερχονδρικής",
                                                                       "Τιμή Χονδρικής",
                                                                       "Τιμή Λιανικής",
                                                                       "Φ.Π.Α",
                                                                       "Συμμετέχει σε Απογραφή",
                                                                       "Παρακολουθεί Serial Number",
                                                                       "Παρακολουθεί Παρτίδες",
                                                                       "Λεκτικό 1 (Κωδ. Amparex)",
                                                                       "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)",
                                                                       "Λεκτικό 3 (GTIN)",
                                                                       "Λογικό 1 (Συμμετέχει στο B2B)",
                                                                       "Λογικό 2",
                                                                       "Αριθμός 1 (Ταξινόμηση B2B)"}.Contains(e.HitInfo.Column.ToString) Then
                                '-----------------------------------------------------------------------------------------------------------------------------------------------------------------
                                If Temp_Selected_Fields.Count = 1 Then
                                    ' The editor type is taken from the focused column. A
                                    ' CheckEdit is replaced by the True/False lookup, so one value
                                    ' can be picked from the menu.
                                    Select Case GV_List.FocusedColumn.RealColumnEdit.EditorTypeName
                                        Case "CheckEdit"
                                            ' A CheckEdit is swapped for the shared True/False
                                            ' lookup editor, and a value picked in it raises
                                            ' OnREPEdit_ValueChanged.
                                            e.Menu.Items.Add(New DXEditMenuItem("", Right_Click_LUE_True_False, New EventHandler(AddressOf OnREPEdit_ValueChanged), My.Resources.insertcolumns_16x16, Nothing, 100, 0) With {.BeginGroup = True})
                                        Case Else
                                            ' Other columns show the focused column's own
                                            ' repository editor in the menu, so the value is
                                            ' picked with the same editor type as the cell. The
                                            ' editor comes from the focused column, while the
                                            ' column lists above test the clicked column.
                                            e.Menu.Items.Add(New DXEditMenuItem("", GV_List.FocusedColumn.RealColumnEdit, New EventHandler(AddressOf OnREPEdit_ValueChanged), My.Resources.insertcolumns_16x16, Nothing, 100, 0) With {.BeginGroup = True})
                                    End Select
                                End If
                                '----------------------------------------------------------------------------------------------------------------------------------------------------------------
                                e.Menu.Items.Add(New DXMenuItem("Επαναφορά Αρχικών Τιμών",
                                                                AddressOf GV_List_Undo_Value_Change,
                                                                My.Resources.undo_16x16) With {.Tag = New CellInfo(e.HitInfo.RowHandle, e.HitInfo.Column.FieldName.ToString, GV_List.GetRowCellValue(e.HitInfo.RowHandle, "ΜΚ").ToString),
                                                                                               .BeginGroup = {"Συνοπτική Περιγραφή Gr"}.Contains(e.HitInfo.Column.ToString) Or Temp_Selected_Fields.Count > 1,
                                                                                               .Enabled = Fr_dictionary.ContainsKey(GV_List.GetRowCellValue(e.HitInfo.RowHandle, "ΜΚ").ToString & "[[]]" & e.HitInfo.Column.FieldName.ToString)})
                                '----------------------------------------------------------------------------------------------------------------------------------------------------------------
                                Dim TempEnable_Value_to_Zero_Field As Boolean = False
                                ' Clearing values is allowed only for these text, grouping and
                                ' price columns. For other listed columns the item is shown but
                                ' disabled.
                                If {"Αντιστοιχία (Κωδ. Εργοστασίου)",
                                                                       "Περιγραφή",
                                                                       "Δεύτερη Περιγραφή",
                                                                       "Συνοπτική Περιγραφή Gr",
                        "Barcode",
                        "Δευτερεύουσα Μονάδα Μέτρησης",
                        "Προμηθευτής",
                        "Κατασκευαστής",
                        "Ομάδα",
                        "Υποομάδα",
                        "Οικογένεια",
                        "Υποοικογένεια",
                                                                       "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)",
                                                                       "Τιμή Αγοράς",
                                                                       "Τιμή Υπερχονδρικής",
                                                                       "Τιμή Χονδρικής",
                                                                       "Τιμή Λιανικής"}.Contains(e.HitInfo.Column.ToString) Then
                                    ' Columns outside this list keep the clear item visible but
                                    ' disabled.
                                    TempEnable_Value_to_Zero_Field = True
                                End If
                                ' The Tag carries the clicked row handle, field name and ΜΚ value,
                                ' so the click handler knows which cell opened the menu.
                                e.Menu.Items.Add(New DXMenuItem("Αφαίρεση Τιμών",
                                                                AddressOf GV_List_Value_To_Zero,
                                                                My.Resources.delete_16x16) With {.Tag = New CellInfo(e.HitInfo.RowHandle, e.HitInfo.Column.FieldName.ToString, GV_List.GetRowCellValue(e.HitInfo.RowHandle, "ΜΚ").ToString),
                                                                                                 .Enabled = TempEnable_Value_to_Zero_Field})
                            End If
                        End If
                    End If
                    ' This shows how many cells the menu actions will affect.
                    e.Menu.Items.Add(New DXMenuItem("Επιλεγμένα Κελιά: " & Selected_Cells.Count.ToString) With {.BeginGroup = True})
                End If
            End If
            ' The column header menu keeps its default items, except for the three removed below.
            If e.MenuType = GridMenuType.Column Then
                ' The Count, Min and Max footer summaries are removed from the column menu,
                ' leaving only the other summary choices.
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterCount)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterMin)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterMax)
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
