' Logs edits in the GV_List grid and works out the row's three "Νέα Τιμή" columns from a base
' price, a markup and VAT. It also handles clipboard copy and paste and a bulk edit that writes
' one value into every selected cell. The cell-change handler compares each edit with
' Old_Cell_Value, which must be set before the edit starts. It skips logging while Undo_Active is
' set. It then calls one of three price functions, which use the same formula with settings from
' DR_Timok_L, DR_Timok_X or DR_Timok_Y.
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base

Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid

Partial Public Class Eidh_markup
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Records a user edit into the change dictionary and keeps the row's new-price columns up to
    ''' date, then shows the dictionary size.
    ''' </summary>
    Private Sub GV_List_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GV_List.CellValueChanged
        Try
            ' The new-price and audit columns are left out, so values this handler writes into
            ' them are not logged as user edits and do not start another recalculation.
            If {"Νέα Τιμή Λιανικής", "Νέα Τιμή Χονδρικής", "Νέα Τιμή Υπερχονδρικής",
                "Ημ. Καταχώρησης", "Χρήστης Καταχώρησης",
                "Ημ. Τελευταίας Τροποποίησης", "Χρήστης Τελευταίας Τροποποίησης"}.Contains(e.Column.FieldName) Then
                Exit Sub
            End If

            ' A change is handled only when the new text differs from Old_Cell_Value, so retyping
            ' the same value adds nothing to the dictionary.
            If Old_Cell_Value <> e.Value.ToString Then

                Dim SaveKey As String = ""
                Dim SubSaveKey As String = ""

                ' Each change keeps two forms of the new value. Numeric columns use a US-culture
                ' number string plus the display-format text. Other columns use the raw string
                ' plus the editor's display text for it.
                Select Case e.Column.DisplayFormat.FormatType
                    Case FormatType.Numeric
                        SaveKey = CDbl(e.Value).ToString(US_Culture.NumberFormat)
                        SubSaveKey = Format(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName), e.Column.DisplayFormat.FormatString)
                    Case Else
                        SaveKey = e.Value.ToString
                        SubSaveKey = GV_List.GetDisplayTextByColumnValue(e.Column, SaveKey).ToString
                End Select

                ' Undo_Active being set means the value is being restored rather than edited, so
                ' it must not be logged again.
                If Undo_Active = False Then
                    Add_To_Dictionary(e.RowHandle.ToString, GV_List.GetRowCellValue(e.RowHandle, "ΜΚ").ToString, e.Column.FieldName.ToString, e.Column.Tag.ToString, Old_Cell_Value, Old_Cell_Value_Formated, SaveKey, SubSaveKey)
                End If

                ' With markup pricing on, the edited column decides the step. Typing a current
                ' price switches markup pricing off. A markup edit recalculates only its own tier.
                ' Changing the flag, cost or purchase price recalculates all three.
                If CBool(GV_List.GetRowCellValue(e.RowHandle, "Υπολογισμός Τιμών από Markup")) = True Then
                    Select Case e.Column.ToString
                        Case "Τιμή Λιανικής", "Τιμή Χονδρικής", "Τιμή Υπερχονδρικής"
                            GV_List.SetRowCellValue(e.RowHandle, "Υπολογισμός Τιμών από Markup", 0)
                        Case "Markup Λιανικής"
                            GV_List.SetRowCellValue(e.RowHandle, "Νέα Τιμή Λιανικής", Fr_Ypologismos_Neas_Timhs_L(e.RowHandle))
                        Case "Markup Χονδρικής"
                            GV_List.SetRowCellValue(e.RowHandle, "Νέα Τιμή Χονδρικής", Fr_Ypologismos_Neas_Timhs_X(e.RowHandle))
                        Case "Markup Υπερχονδρικής"
                            GV_List.SetRowCellValue(e.RowHandle, "Νέα Τιμή Υπερχονδρικής", Fr_Ypologismos_Neas_Timhs_Y(e.RowHandle))
                        Case "Υπολογισμός Τιμών από Markup", "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς"
                            GV_List.SetRowCellValue(e.RowHandle, "Νέα Τιμή Λιανικής", Fr_Ypologismos_Neas_Timhs_L(e.RowHandle))
                            GV_List.SetRowCellValue(e.RowHandle, "Νέα Τιμή Χονδρικής", Fr_Ypologismos_Neas_Timhs_X(e.RowHandle))
                            GV_List.SetRowCellValue(e.RowHandle, "Νέα Τιμή Υπερχονδρικής", Fr_Ypologismos_Neas_Timhs_Y(e.RowHandle))
                    End Select
                Else
                    ' With markup pricing off, every logged edit copies the current three prices
                    ' into the new-price columns, so the new prices simply match the existing
                    ' ones.
                    GV_List.SetRowCellValue(e.RowHandle, "Νέα Τιμή Λιανικής", CDec(GV_List.GetRowCellValue(e.RowHandle, "Τιμή Λιανικής")))
                    GV_List.SetRowCellValue(e.RowHandle, "Νέα Τιμή Χονδρικής", CDec(GV_List.GetRowCellValue(e.RowHandle, "Τιμή Χονδρικής")))
                    GV_List.SetRowCellValue(e.RowHandle, "Νέα Τιμή Υπερχονδρικής", CDec(GV_List.GetRowCellValue(e.RowHandle, "Τιμή Υπερχονδρικής")))
                End If

            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_CellValueChanged)." & vbNewLine &
                          "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                          "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs in Finally, so the counter is refreshed even when the column is skipped or an
            ' error was shown.
            TXT_Changed_Values.EditValue = Fr_dictionary.Count.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Works out the new price for the DR_Timok_L tier as base × (1 + markup/100) × VAT factor,
    ''' rounded by price band. For example, base 10, markup 50 and VAT 24 with Me_FPA on give 15 ×
    ''' 1.24 = 18.6.
    ''' </summary>
    Private Function Fr_Ypologismos_Neas_Timhs_L(RowHandle As Integer) As Decimal
        Try
            Dim Timh_L As Decimal
            Timh_L = 0

            ' The base price column is the one whose Tag equals "[PEG_DB]." plus the field named
            ' in Pedio_Timhs_Agoras. If no column matches, the base stays 0 and the current price
            ' is returned unchanged.
            For I As Integer = 0 To GV_List.Columns.Count - 1
                If GV_List.Columns(I).Tag IsNot Nothing AndAlso GV_List.Columns(I).Tag.ToString = "[PEG_DB]." + DR_Timok_L("Pedio_Timhs_Agoras").ToString Then
                    Timh_L = CDec(GV_List.GetRowCellValue(RowHandle, GV_List.Columns(I)))
                    Exit For
                End If
            Next

            ' A zero markup on the row falls back to the default markup in DR_Timok_L.
            Dim MarkupL As Decimal = If(CDec(GV_List.GetRowCellValue(RowHandle, "Markup Λιανικής")) = 0, CDec(DR_Timok_L("Markup")), CDec(GV_List.GetRowCellValue(RowHandle, "Markup Λιανικής")))

            ' A result is computed only when both base and markup are positive. Otherwise the
            ' existing "Τιμή Λιανικής" is kept.
            If Timh_L > 0 And MarkupL > 0 Then
                Dim FPA As Decimal
                ' The VAT factor is 1 when Me_FPA is off or the row's "Φ.Π.Α" is 0. Otherwise it
                ' is 1 + rate/100, for example 24 gives 1.24.
                FPA = If(CBool(DR_Timok_L("Me_FPA")) = False Or (CDec(GV_List.GetRowCellValue(RowHandle, "Φ.Π.Α")) = 0), 1, 1 + (CDec(GV_List.GetRowCellValue(RowHandle, "Φ.Π.Α")) / 100))
                Dim Ypo As Decimal = (Timh_L + ((Timh_L * MarkupL) / 100)) * FPA
                ' Rounding depends on price band. Below Max_Price_1 it uses Round_Decimals_1,
                ' below Max_Price_2 it uses Round_Decimals_2, and anything higher uses
                ' Round_Decimals_3. Math.Round on Decimal rounds midpoints to even, so 2.345 at 2
                ' decimals gives 2.34.
                Return If(Ypo < CDec(DR_Timok_L("Max_Price_1")), (Math.Round(Ypo, CInt(DR_Timok_L("Round_Decimals_1")))), If(Ypo < CDec(DR_Timok_L("Max_Price_2")), (Math.Round(Ypo, CInt(DR_Timok_L("Round_Decimals_2")))), Math.Round(Ypo, CInt(DR_Timok_L("Round_Decimals_3")))))
            End If

            Return CDec(GV_List.GetRowCellValue(RowHandle, "Τιμή Λιανικής"))
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Ypologismos_Neas_Timhs_L)." & vbNewLine &
                         "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                         "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After an error the current price is returned, so the new-price cell ends up equal to
            ' the existing one.
            Return CDec(GV_List.GetRowCellValue(RowHandle, "Τιμή Λιανικής"))
        End Try
    End Function

    ''' <summary>
    ''' Same formula as the DR_Timok_L tier, but with the settings in DR_Timok_X, the "Markup
    ''' Χονδρικής" column, and "Τιμή Χονδρικής" as the fallback.
    ''' </summary>
    Private Function Fr_Ypologismos_Neas_Timhs_X(RowHandle As Integer) As Decimal
        Try
            Dim Timh_X As Decimal
            Timh_X = 0

            For I As Integer = 0 To GV_List.Columns.Count - 1
                If GV_List.Columns(I).Tag IsNot Nothing AndAlso GV_List.Columns(I).Tag.ToString = "[PEG_DB]." + DR_Timok_X("Pedio_Timhs_Agoras").ToString Then
                    Timh_X = CDec(GV_List.GetRowCellValue(RowHandle, GV_List.Columns(I)))
                    Exit For
                End If
            Next

            ' A zero row markup falls back to the default in DR_Timok_X.
            Dim MarkupX As Decimal = If(CDec(GV_List.GetRowCellValue(RowHandle, "Markup Χονδρικής")) = 0, CDec(DR_Timok_X("Markup")), CDec(GV_List.GetRowCellValue(RowHandle, "Markup Χονδρικής")))

            If Timh_X > 0 And MarkupX > 0 Then
                Dim FPA As Decimal
                FPA = If(CBool(DR_Timok_X("Me_FPA")) = False Or (CDec(GV_List.GetRowCellValue(RowHandle, "Φ.Π.Α")) = 0), 1, 1 + (CDec(GV_List.GetRowCellValue(RowHandle, "Φ.Π.Α")) / 100))
                Dim Ypo As Decimal = (Timh_X + ((Timh_X * MarkupX) / 100)) * FPA
                ' Uses the same three price bands and rounding steps, read from DR_Timok_X.
                Return If(Ypo < CDec(DR_Timok_X("Max_Price_1")), (Math.Round(Ypo, CInt(DR_Timok_X("Round_Decimals_1")))), If(Ypo < CDec(DR_Timok_X("Max_Price_2")), (Math.Round(Ypo, CInt(DR_Timok_X("Round_Decimals_2")))), Math.Round(Ypo, CInt(DR_Timok_X("Round_Decimals_3")))))
            End If

            Return CDec(GV_List.GetRowCellValue(RowHandle, "Τιμή Χονδρικής"))
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Ypologismos_Neas_Timhs_X)." & vbNewLine &
                         "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                         "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return CDec(GV_List.GetRowCellValue(RowHandle, "Τιμή Χονδρικής"))
        End Try
    End Function

    ''' <summary>
    ''' Same formula as the other two tiers, but with DR_Timok_Y, the "Markup Υπερχονδρικής" column,
    ''' and "Τιμή Υπερχονδρικής" as the fallback.
    ''' </summary>
    Private Function Fr_Ypologismos_Neas_Timhs_Y(RowHandle As Integer) As Decimal
        Try
            Dim Timh_Y As Decimal
            Timh_Y = 0

            For I As Integer = 0 To GV_List.Columns.Count - 1
                If GV_List.Columns(I).Tag IsNot Nothing AndAlso GV_List.Columns(I).Tag.ToString = "[PEG_DB]." + DR_Timok_Y("Pedio_Timhs_Agoras").ToString Then
                    Timh_Y = CDec(GV_List.GetRowCellValue(RowHandle, GV_List.Columns(I)))
                    Exit For
                End If
            Next

            ' A zero row markup falls back to the default in DR_Timok_Y.
            Dim MarkupY As Decimal = If(CDec(GV_List.GetRowCellValue(RowHandle, "Markup Υπερχονδρικής")) = 0, CDec(DR_Timok_Y("Markup")), CDec(GV_List.GetRowCellValue(RowHandle, "Markup Υπερχονδρικής")))

            If Timh_Y > 0 And MarkupY > 0 Then
                Dim FPA As Decimal
                FPA = If(CBool(DR_Timok_Y("Me_FPA")) = False Or (CDec(GV_List.GetRowCellValue(RowHandle, "Φ.Π.Α")) = 0), 1, 1 + (CDec(GV_List.GetRowCellValue(RowHandle, "Φ.Π.Α")) / 100))
                Dim Ypo As Decimal = (Timh_Y + ((Timh_Y * MarkupY) / 100)) * FPA
                ' Uses the same three price bands and rounding steps, read from DR_Timok_Y.
                Return If(Ypo < CDec(DR_Timok_Y("Max_Price_1")), (Math.Round(Ypo, CInt(DR_Timok_Y("Round_Decimals_1")))), If(Ypo < CDec(DR_Timok_Y("Max_Price_2")), (Math.Round(Ypo, CInt(DR_Timok_Y("Round_Decimals_2")))), Math.Round(Ypo, CInt(DR_Timok_Y("Round_Decimals_3")))))
            End If

            Return CDec(GV_List.GetRowCellValue(RowHandle, "Τιμή Υπερχονδρικής"))

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Ypologismos_Neas_Timhs_Y)." & vbNewLine &
                         "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                         "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return CDec(GV_List.GetRowCellValue(RowHandle, "Τιμή Υπερχονδρικής"))
        End Try
    End Function

    ''' <summary>
    ''' Copies the menu item's check state into both Copy_Headers_Enabled and the grid's clipboard
    ''' option, so the flag and later copies agree.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If (TryCast(sender, DXMenuCheckItem)).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Copies the selection as plain text. The clipboard mode stays set afterwards, so later copies
    ''' use it too until another mode is chosen.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine &
                          "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                          "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selection in formatted mode, which then stays as the grid's clipboard mode.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine &
                          "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                          "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the paste pass counter and the row and column lists before pasting, so nothing left
    ''' over from an earlier paste affects this one.
    ''' </summary>
    Private Sub OnPaste_Text_ItemClick(sender As Object, e As EventArgs)
        Try
            Custom_Paste_Perasmata = 0
            Paste_List_Rows.Clear()
            Paste_List_Cols.Clear()

            GV_List.PasteFromClipboard()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnPaste_Text_ItemClick)." & vbNewLine &
                          "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                          "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the menu editor's value into every selected cell one at a time through the grid's
    ''' in-place editor, under a wait form.
    ''' </summary>
    Private Sub OnREPEdit_ValueChanged(sender As Object, e As EventArgs)
        Try
            Dim REPEdit As DXEditMenuItem = TryCast(sender, DXEditMenuItem)
            ' Menus are closed first so the grid can take focus and open editors.
            RibbonControl1.Manager.CloseMenus()

            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Μαζική τροποποίηση τιμών σε εξέλιξη...")

            ' Each cell's field name and its row's ΜΚ code go into two parallel lists, so index J
            ' in one matches index J in the other.
            Dim Selected_Cells() As GridCell = GV_List.GetSelectedCells
            Dim Selected_Columns As New List(Of String)
            Dim Selected_Codes As New List(Of Integer)

            For I As Integer = 0 To Selected_Cells.Count - 1
                Selected_Columns.Add(Selected_Cells(I).Column.FieldName.ToString)
                Selected_Codes.Add(CInt(GV_List.GetRowCellValue(Selected_Cells(I).RowHandle, GV_List.Columns("ΜΚ"))))
            Next

            For J As Integer = 0 To Selected_Columns.Count - 1
                GV_List.FocusedColumn = GV_List.Columns(Selected_Columns(J).ToString)
                ' The row is found again by its ΜΚ display text, searching from row 0. This does
                ' not rely on row handles staying the same after each RefreshData.
                GV_List.FocusedRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Selected_Codes(J).ToString)
                GV_List.ShowEditor()
                ' Cells whose editor does not open are skipped, as is everything when the menu
                ' value is Nothing.
                If GV_List.ActiveEditor IsNot Nothing Then
                    If REPEdit.EditValue IsNot Nothing Then
                        ' No_Need_To_Validate is set before the value is assigned, and the value
                        ' is given as text for the editor to convert.
                        No_Need_To_Validate = True
                        GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = EditValueChangedFiringMode.Default
                        GV_List.ActiveEditor.EditValue = REPEdit.EditValue.ToString
                        GV_List.RefreshData()
                    End If
                End If
            Next

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnREPEdit_ValueChanged)." & vbNewLine &
                          "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                          "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Whether or not an error occurred, the selection is cleared, changed values are
            ' marked and the wait form is closed.
            GV_List.ClearSelection()
            Fr_Mark_Changed_Values()

            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If

        End Try
    End Sub

End Class
