' Handles cell edits and clipboard actions on the GV_List grid of the Eidh_Apothikhs form.
' CellValueChanged logs each real change through Add_To_Dictionary, unless Undo_Active is set, and
' shows the logged count in TXT_Changed_Values. Menu handlers copy the selection as plain text,
' formatted, HTML or RTF, and paste HTML or RTF clipboard content or a menu editor's value into
' every selected cell. Paste and bulk-edit handlers first store each selected cell as a ΜΚ value
' plus a column. They then find the row again by that ΜΚ value, focus the cell, open its editor
' and assign EditValue, so the value goes through the cell editor rather than straight into the
' data. Old_Cell_Value and Old_Cell_Value_Formated are shared state: they must hold the cell's
' previous value when this handler compares and logs.
Imports DevExpress.Export
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraRichEdit

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Logs a change only when the new value differs from Old_Cell_Value. It builds two strings,
    ''' one for saving and one for showing, then copies descriptive columns into their Κωδικός
    ''' columns. For the Ομάδα chain it resets the next level down. Any exception is shown in a
    ''' message box rather than raised.
    ''' </summary>
    Private Sub GV_List_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GV_List.CellValueChanged
        Try
            ' The Κωδικός columns are written by this handler itself further down. Leaving here
            ' means those follow-on SetRowCellValue writes re-enter without being logged as
            ' separate changes.
            If {"Κωδικός Προμηθευτή", "Κωδικός Φ.Π.Α",
                "Κωδικός Μονάδας Μέτρησης",
                "Κωδικός Δευτερεύουσας Μονάδας Μέτρησης",
                "Κωδικός Τύπου Είδους", "Κωδικός Κατασκευαστή",
                "Κωδικός Ομάδας", "Κωδικός Υποομάδας",
                "Κωδικός Οικογένειας", "Κωδικός Υποοικογένειας"}.Contains(e.Column.FieldName) Then
                Exit Sub
            ElseIf {"Περιγραφή Εικόνας",
                "Ημ. Καταχώρησης", "Χρήστης Καταχώρησης",
                "Ημ. Τελευταίας Τροποποίησης", "Χρήστης Τελευταίας Τροποποίησης"}.Contains(e.Column.FieldName) Then
                ' Image description and the entry and last-modification date and user columns are
                ' never logged as edits here either.
                Exit Sub
            Else
                ' A DBNull value compares as an empty string. A Nothing value makes ToString
                ' throw, which ends in the Catch message box.
                If Old_Cell_Value <> e.Value.ToString Then
                    Dim New_cell_Value_forSave As String = ""
                    Dim New_cell_Value_forSHOW As String = ""
                    ' The save string and the show string can differ. One is in the form sent to
                    ' storage, the other is what the grid displays for undo or review.
                    Select Case e.Column.DisplayFormat.FormatType
                        Case DevExpress.Utils.FormatType.Numeric
                            ' A numeric save string uses US_Culture's number format, independent
                            ' of the UI culture; with an en-US style format, 12.5 is saved as
                            ' "12.5". DBNull is saved as an empty string.
                            New_cell_Value_forSave = If(IsDBNull(e.Value), "", CDbl(e.Value).ToString(US_Culture.NumberFormat))
                            ' The show string is formatted from the grid's current cell value with
                            ' the column's own DisplayFormat.FormatString.
                            New_cell_Value_forSHOW = Format(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName), e.Column.DisplayFormat.FormatString)
                        Case Else
                            If e.Column.FieldName = "Συνοπτική Περιγραφή Gr" Then
                                ' Everything up to and including the first ">" is removed, the
                                ' fixed memo marker comment is prefixed and single quotes are
                                ' escaped with a backslash. For "<html><body>It's", IndexOf gives
                                ' 5, Remove(0, 6) leaves "<body>It's", and the result is the
                                ' marker followed by "<body>It\'s". With no ">", IndexOf is -1 and
                                ' nothing is removed.
                                New_cell_Value_forSave = "<!--Pegasus Html Memo -->" & e.Value.ToString.Remove(0, e.Value.ToString.IndexOf(">") + 1).Replace("'", "\'")
                                New_cell_Value_forSHOW = New_cell_Value_forSave
                            Else
                                New_cell_Value_forSave = e.Value.ToString
                                ' Other columns save the raw text and show whatever the column's
                                ' editor or format turns that value into.
                                New_cell_Value_forSHOW = GV_List.GetDisplayTextByColumnValue(e.Column, New_cell_Value_forSave).ToString
                            End If
                    End Select

                    ' Each descriptive column copies its new value into its paired Κωδικός column.
                    ' The early exit above keeps these writes out of the change log.
                    If e.Column.FieldName = "Προμηθευτής" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Προμηθευτή"), e.Value.ToString)
                    End If
                    If e.Column.FieldName = "Φ.Π.Α" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Φ.Π.Α"), e.Value.ToString)
                    End If
                    If e.Column.FieldName = "Μονάδα Μέτρησης" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Μονάδας Μέτρησης"), e.Value.ToString)
                    End If
                    If e.Column.FieldName = "Δευτερεύουσα Μονάδα Μέτρησης" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Δευτερεύουσας Μονάδας Μέτρησης"), e.Value.ToString)
                    End If
                    If e.Column.FieldName = "Τύπος Είδους" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Τύπου Είδους"), e.Value.ToString)
                    End If
                    If e.Column.FieldName = "Κατασκευαστής" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Κατασκευαστή"), e.Value.ToString)
                    End If
                    If e.Column.FieldName = "Ομάδα" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Ομάδας"), e.Value.ToString)
                    End If
                    If e.Column.FieldName = "Υποομάδα" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Υποομάδας"), e.Value.ToString)
                    End If
                    If e.Column.FieldName = "Οικογένεια" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Οικογένειας"), e.Value.ToString)
                    End If
                    If e.Column.FieldName = "Υποοικογένεια" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Υποοικογένειας"), e.Value.ToString)
                    End If

                    ' When Undo_Active is True, nothing is logged and no lower level of the Ομάδα
                    ' chain is reset. Column.Tag must be set, or ToString throws into the Catch.
                    If Not Undo_Active Then
                        Call Add_To_Dictionary(e.RowHandle.ToString,
                                               GV_List.GetRowCellValue(e.RowHandle, "ΜΚ").ToString,
                                               e.Column.FieldName.ToString,
                                               e.Column.Tag.ToString,
                                               Old_Cell_Value,
                                               Old_Cell_Value_Formated,
                                               New_cell_Value_forSave,
                                               New_cell_Value_forSHOW)

                        ' Before each reset, Old_Cell_Value is loaded with the child's current
                        ' value, because SetRowCellValue re-enters this handler and compares and
                        ' logs against it. A Ομάδα change therefore sets Υποομάδα to "0", which
                        ' logs and sets Οικογένεια to "0", which logs and sets Υποοικογένεια to
                        ' "0". The chain stops at any level that is already "0", because the
                        ' comparison above finds no change.
                        Select Case e.Column.FieldName
                            Case "Ομάδα"
                                Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Υποομάδα")).ToString
                                Old_Cell_Value_Formated = GV_List.GetDisplayTextByColumnValue(GV_List.Columns("Υποομάδα"), Old_Cell_Value).ToString
                                GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Υποομάδα"), "0")
                            Case "Υποομάδα"
                                Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Οικογένεια")).ToString
                                Old_Cell_Value_Formated = GV_List.GetDisplayTextByColumnValue(GV_List.Columns("Οικογένεια"), Old_Cell_Value).ToString
                                GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Οικογένεια"), "0")
                            Case "Οικογένεια"
                                Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Υποοικογένεια")).ToString
                                Old_Cell_Value_Formated = GV_List.GetDisplayTextByColumnValue(GV_List.Columns("Υποοικογένεια"), Old_Cell_Value).ToString
                                GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Υποοικογένεια"), "0")
                        End Select
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_CellValueChanged)." & vbNewLine &
                                         "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                         "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally also runs after the early Exit Sub branches, so the counter is refreshed on
            ' every CellValueChanged, including nested ones.
            TXT_Changed_Values.EditValue = Fr_dictionary.Count.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the Copy_Headers_Enabled flag and the grid's CopyColumnHeaders option in step with the
    ''' menu check item.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If (TryCast(sender, DXMenuCheckItem)).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' https://supportcenter.devexpress.com/ticket/details/t504564/xtragrid-grid-view-the-grid-does-not-copy-the-column-header-to-the-clipboard
            ' https://supportcenter.devexpress.com/ticket/details/t887708/xtragrid-grid-view-grid-does-not-copy-the-column-headers-to-the-clipboard-for-the-ctrlandevents-combination
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            ' ClipboardMode stays set after the copy, so later grid copies keep using the mode
            ' chosen last.
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            ' Formatted mode copies the selection with the grid's display formatting.
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub OnCopy_HTMLText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' Resets ClipboardMode to Default, then bypasses the grid copy entirely.
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.Default
            ' Only the focused row's Συνοπτική Περιγραφή Gr display text goes onto the clipboard,
            ' as HTML, whatever else is selected.
            Clipboard.SetData(DataFormats.Html, GV_List.GetRowCellDisplayText(GV_List.FocusedRowHandle, "Συνοπτική Περιγραφή Gr"))
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_HTMLText_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one rich document from the display text of every selected cell, read as HTML, and
    ''' copies it, so the clipboard gets the control's rich formats. With no selection,
    ''' Selected_Cells(0) throws and the Catch reports it.
    ''' </summary>
    Private Sub OnCopy_RTFText_ItemClick(sender As Object, e As EventArgs)
        Try
            Using RichEdit_Copy As New RichEditControl
            Dim Selected_Cells As GridCell() = GV_List.GetSelectedCells()
            Dim T_Row As Integer = Selected_Cells(0).RowHandle
            Dim T_Column As String = Selected_Cells(0).Column.ToString
            RichEdit_Copy.Document.HtmlText = GV_List.GetRowCellDisplayText(Selected_Cells(0).RowHandle, Selected_Cells(0).Column)
            For i1 = 1 To Selected_Cells.Count - 1
                ' A second <BR> is added when a cell starts a new row in the tracked column. For
                ' cells (r1,A),(r1,B),(r2,A),(r2,B) in that order, r1 cells are split by one line
                ' break, then (r2,A) gets a blank line before it and becomes the new tracked cell.
                If Selected_Cells(i1).RowHandle <> T_Row And Selected_Cells(i1).Column.ToString = T_Column Then
                    RichEdit_Copy.Document.AppendHtmlText("<BR>")
                    T_Row = Selected_Cells(i1).RowHandle
                    T_Column = Selected_Cells(i1).Column.ToString
                End If
                RichEdit_Copy.Document.AppendHtmlText("<BR>")
                RichEdit_Copy.Document.AppendHtmlText(GV_List.GetRowCellDisplayText(Selected_Cells(i1).RowHandle, Selected_Cells(i1).Column))
            Next
            ' SelectAll before Copy ensures the whole built document is copied, not just a caret
            ' position.
            RichEdit_Copy.SelectAll()
            RichEdit_Copy.Copy()
            End Using
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_RTFText_ItemClick)." & vbNewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets Custom_Paste_Perasmata and empties both paste lists, then lets the grid parse the
    ''' clipboard itself.
    ''' </summary>
    Private Sub OnPaste_Text_ItemClick(sender As Object, e As EventArgs)
        Try
            Custom_Paste_Perasmata = 0
            Paste_List_Rows.Clear()
            Paste_List_Cols.Clear()
            GV_List.PasteFromClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnPaste_Text_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub OnPaste_HTMLText_ItemClick(sender As Object, e As EventArgs)
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επικόλληση τιμών σε εξέλιξη...")
            ' Asks for HTML with autoconvert. If no HTML is available the result is Nothing and no
            ' cell is touched.
            Dim CBProper_Data = Clipboard.GetDataObject().GetData(DataFormats.Html, True)
            If CBProper_Data IsNot Nothing Then
                ' Rows are stored by ΜΚ value, not row handle, because RefreshData after each edit
                ' can move rows and change their handles.
                Paste_Cells = GV_List.GetSelectedCells()
                For i1 = 0 To Paste_Cells.Count - 1
                    Paste_List_Rows.Add(GV_List.GetRowCellValue(Paste_Cells(i1).RowHandle, GV_List.Columns("ΜΚ")).ToString)
                    Paste_List_Cols.Add(Paste_Cells(i1).Column.ToString)
                Next
                ' Walks the stored cells in reverse selection order. LocateByDisplayText searches
                ' from row 0 for the first row whose ΜΚ display text matches, and a -1 result
                ' skips the cell.
                For ft = Paste_List_Rows.Count - 1 To 0 Step -1
                    Dim Top_Row As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Paste_List_Rows(ft).ToString)
                    If Top_Row > -1 Then
                        GV_List.FocusedColumn = GV_List.Columns(Paste_List_Cols(ft).ToString)
                        GV_List.FocusedRowHandle = Top_Row
                        GV_List.ShowEditor()
                        If GV_List.ActiveEditor IsNot Nothing Then
                            ' Default firing mode raises EditValueChanged at once instead of
                            ' buffering, so each assignment is seen before the next cell is
                            ' focused.
                            GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
                            ' The whole clipboard HTML string is assigned unchanged to every
                            ' target cell.
                            GV_List.ActiveEditor.EditValue = CBProper_Data.ToString
                        End If
                        GV_List.RefreshData()
                    End If
                Next
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnPaste_HTMLText_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the wait form and empties the paste lists even after an error, so the next
            ' paste starts with empty lists.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            Paste_List_Rows.Clear()
            Paste_List_Cols.Clear()
        End Try
    End Sub
    Private Sub OnPaste_RTFText_ItemClick(sender As Object, e As EventArgs)
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επικόλληση τιμών σε εξέλιξη...")
            ' Reads RTF with autoconvert; without RTF on the clipboard nothing is pasted.
            Dim CBProper_Data = Clipboard.GetDataObject().GetData(DataFormats.Rtf, True)
            If CBProper_Data IsNot Nothing Then
                Using RichEdit_Copy As New RichEditControl
                ' Sets the encoding the hidden RichEditControl uses when it exports the loaded RTF
                ' as HTML below.
                RichEdit_Copy.Options.Export.Html.Encoding = System.Text.Encoding.GetEncoding("Windows-1253")
                RichEdit_Copy.Document.RtfText = CBProper_Data.ToString
                Paste_Cells = GV_List.GetSelectedCells()
                For i1 = 0 To Paste_Cells.Count - 1
                    Paste_List_Rows.Add(GV_List.GetRowCellValue(Paste_Cells(i1).RowHandle, GV_List.Columns("ΜΚ")).ToString)
                    Paste_List_Cols.Add(Paste_Cells(i1).Column.ToString)
                Next
                For ft = Paste_List_Rows.Count - 1 To 0 Step -1
                    Dim Top_Row As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Paste_List_Rows(ft).ToString)
                    If Top_Row > -1 Then
                        GV_List.FocusedColumn = GV_List.Columns(Paste_List_Cols(ft).ToString)
                        GV_List.FocusedRowHandle = Top_Row
                        GV_List.ShowEditor()
                        If GV_List.ActiveEditor IsNot Nothing Then
                            ' Σε περίπτωση που στο κελί υπάρχει αρχική τιμή, η αρχική τιμή αφαιρεί το 1-ο αλφαριθμητικό αγνοώντας το 1ο bullet
                            ' όταν γίνει η μορφοποίηση HTML --> RTF
                            GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
                            ' Every target cell gets the same HTML, converted once from the
                            ' clipboard RTF.
                            GV_List.ActiveEditor.EditValue = RichEdit_Copy.Document.HtmlText
                        End If
                        GV_List.RefreshData()
                    End If
                Next
                End Using
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnPaste_RTFText_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and failure alike, so the wait form never stays open and the lists
            ' are emptied for the next paste.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            Paste_List_Rows.Clear()
            Paste_List_Cols.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one value, taken from the menu's edit item, into every selected cell, then clears the
    ''' selection and calls Fr_Mark_Changed_Values.
    ''' </summary>
    Private Sub OnREPEdit_ValueChanged(sender As Object, e As EventArgs)
        Try
            Dim REP_Item As DXEditMenuItem = TryCast(sender, DXEditMenuItem)
            ' The menus are closed before the grid is refocused cell by cell.
            RibbonControl1.Manager.CloseMenus()
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Μαζική τροποποίηση τιμών σε εξέλιξη...")
            Dim Selected_Cells As GridCell() = GV_List.GetSelectedCells()
            ' These locals hide the form-level lists of the same names, so the shared paste lists
            ' are neither filled nor cleared here.
            Dim Paste_List_Cols As New Generic.List(Of String)
            Dim Paste_List_Rows As New Generic.List(Of Integer)
            For i1 = 0 To Selected_Cells.Count - 1
                Paste_List_Cols.Add(Selected_Cells(i1).Column.FieldName.ToString)
                Paste_List_Rows.Add(GV_List.GetRowCellValue(Selected_Cells(i1).RowHandle, GV_List.Columns("ΜΚ")))
            Next
            For ft = 0 To Paste_List_Cols.Count - 1 ' Παρόλο που Ένα κοινό value θα εισαχθεί στις επιλεγμένες στήλες--> Paste_List_Cols.Count - 1
                GV_List.FocusedColumn = GV_List.Columns(Paste_List_Cols(ft).ToString)
                ' The row is found again by its ΜΚ display text, because each RefreshData can move
                ' rows.
                GV_List.FocusedRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Paste_List_Rows(ft).ToString)
                GV_List.ShowEditor()
                ' Nothing is written when the editor did not open or the menu editor holds no
                ' value.
                If GV_List.ActiveEditor IsNot Nothing AndAlso REP_Item.EditValue IsNot Nothing Then
                    ' No_Need_To_Validate is set to True before each assignment.
                    No_Need_To_Validate = True
                    GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
                    GV_List.ActiveEditor.EditValue = REP_Item.EditValue.ToString
                    GV_List.RefreshData()
                End If
            Next
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnREPEdit_ValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Clears the selection and calls Fr_Mark_Changed_Values after the loop, whether it
            ' finished or failed, then closes the wait form.
            GV_List.ClearSelection()
            Call Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
End Class
