' Event handlers for the form's grid views, covering cell colouring, error icons, blanked display
' text, custom summaries, row highlighting, button enabling, double-click editing and context-menu
' actions. Most handlers are shared by several views and branch on the sender view's Name, so the
' literals "View_Main", "View_Katakermatismenes_Yphresies", "View_Yphresies_Ana_Etos" and
' "View_Agores" must match the view names. The View_Main summary keeps a running count in the
' form-level field Custom_Calc_SUM across the Start, Calculate and Finalize phases. Menu handlers
' call PerformClick on toolbar buttons, so menu, double-click and toolbar all reach the same click
' code.
Imports DevExpress.XtraEditors

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Paints store-item cells red when the row's Περιγραφή Είδους Αποθήκης equals "[Δεν Βρέθηκε]".
    ''' Each visible cell raises this event, so the cheap exits come before any cell reads. An
    ''' exception is swallowed, and the cell then keeps its default appearance.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle, GV_Katakermatismenes_Yphresies.RowCellStyle
        Try
            'Formating For View : (Υπηρεσίες, View_Main), (Κατακερματισμένες Υπηρεσίες, View_Katakermatismenes_Yphresies)
            If e.RowHandle < 0 : Exit Sub : End If
            If Not e.Column.Visible : Exit Sub : End If

            ' This outer filter is the union of the columns handled by both views, so a column
            ' must also appear in the view's inner Case list to be coloured.
            Dim Valid_Columns() As String = New String() {"ΜΚ Είδους Αποθήκης", "Κωδ. Είδους Αποθήκης", "Περιγραφή Είδους Αποθήκης", "Ενεργό Είδος Αποθήκης", "Τιμή Αγοράς Είδους Αποθήκης", "Τιμή Πώλησης Είδους Αποθήκης"}
            If Not Valid_Columns.Contains(e.Column.FieldName) : Exit Sub : End If

            ' The view raising the event is recovered from sender, and its Name picks the branch
            ' below.
            Dim G1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(sender, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

            Select Case G1.Name
                Case "View_Main"
                    Select Case e.Column.FieldName
                        Case "ΜΚ Είδους Αποθήκης", "Κωδ. Είδους Αποθήκης", "Ενεργό Είδος Αποθήκης", "Περιγραφή Είδους Αποθήκης", "Τιμή Αγοράς Είδους Αποθήκης", "Τιμή Πώλησης Είδους Αποθήκης"
                            ' A missing description leaves the cell unchanged, and ToString is
                            ' never called on Nothing.
                            If G1.GetRowCellValue(e.RowHandle, "Περιγραφή Είδους Αποθήκης") Is Nothing Then Exit Sub
                            If G1.GetRowCellValue(e.RowHandle, "Περιγραφή Είδους Αποθήκης").ToString() = "[Δεν Βρέθηκε]" Then e.Appearance.BackColor = Color.Red
                    End Select

                Case "View_Katakermatismenes_Yphresies"
                    Select Case e.Column.FieldName
                        ' Τιμή Αγοράς Είδους Αποθήκης is absent from this list, so that cell is
                        ' never coloured red in this view even though it passes the outer filter.
                        Case "ΜΚ Είδους Αποθήκης", "Κωδ. Είδους Αποθήκης", "Ενεργό Είδος Αποθήκης", "Περιγραφή Είδους Αποθήκης", "Τιμή Πώλησης Είδους Αποθήκης"
                            If G1.GetRowCellValue(e.RowHandle, "Περιγραφή Είδους Αποθήκης") Is Nothing Then Exit Sub
                            If G1.GetRowCellValue(e.RowHandle, "Περιγραφή Είδους Αποθήκης").ToString() = "[Δεν Βρέθηκε]" Then e.Appearance.BackColor = Color.Red
                    End Select

            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints nothing itself. It sets the error-icon flags on the cell's view info before default
    ''' drawing, so the cell shows an icon whose tooltip is the given text. Example: a View_Main row
    ''' with Ενεργό = 0 gets the icon on its Περιγραφή Υπηρεσίας cell.
    ''' </summary>
    Private Sub GV_List_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell, GV_Katakermatismenes_Yphresies.CustomDrawCell
        Try
            Dim G1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(sender, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

            Dim Valid_Columns() As String = New String() {"Περιγραφή Υπηρεσίας", "Περιγραφή Είδους Αποθήκης"}
            If Not Valid_Columns.Contains(e.Column.FieldName) : Exit Sub : End If

            ' GridCellInfo exposes the editor view info that holds ShowErrorIcon and
            ' ErrorIconText.
            Dim InfoCell As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridCellInfo = TryCast(e.Cell, DevExpress.XtraGrid.Views.Grid.ViewInfo.GridCellInfo)

            Select Case G1.Name
                Case "View_Main"
                    Select Case e.Column.FieldName
                        Case "Περιγραφή Υπηρεσίας"
                            If G1.GetRowCellValue(e.RowHandle, "Ενεργό") Is Nothing Then Exit Sub
                            ' The test is on text, so only a flag whose string form is exactly "0"
                            ' marks the row inactive. Any other value leaves the cell as drawn.
                            If G1.GetRowCellValue(e.RowHandle, "Ενεργό").ToString() = "0" Then
                                InfoCell.ViewInfo.ErrorIconText = "Η Υπηρεσία είναι Ανενεργή"
                                InfoCell.ViewInfo.ShowErrorIcon = True
                            End If
                        Case "Περιγραφή Είδους Αποθήκης"
                            If G1.GetRowCellValue(e.RowHandle, "Ενεργό Είδος Αποθήκης") Is Nothing Then Exit Sub
                            If G1.GetRowCellValue(e.RowHandle, "Ενεργό Είδος Αποθήκης").ToString() = "0" Then
                                InfoCell.ViewInfo.ErrorIconText = "Το Είδος Αποθήκης είναι Ανενεργό"
                                InfoCell.ViewInfo.ShowErrorIcon = True
                            End If
                    End Select

                ' Only the store-item description gets an icon here, and the service description
                ' is left alone in this view.
                Case "View_Katakermatismenes_Yphresies"
                    Select Case e.Column.FieldName
                        Case "Περιγραφή Είδους Αποθήκης"
                            If G1.GetRowCellValue(e.RowHandle, "Ενεργό Είδος Αποθήκης") Is Nothing Then Exit Sub
                            If G1.GetRowCellValue(e.RowHandle, "Ενεργό Είδος Αποθήκης").ToString() = "0" Then
                                InfoCell.ViewInfo.ErrorIconText = "Το Είδος Αποθήκης είναι Ανενεργό"
                                InfoCell.ViewInfo.ShowErrorIcon = True
                            End If
                    End Select
            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the shown text and leaves the cell value itself untouched. In View_Main a
    ''' negative code shows as an empty cell, for example -5 in Κωδ.; a positive code keeps its
    ''' text. In View_Katakermatismenes_Yphresies a zero profit percentage shows as blank.
    ''' </summary>
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText, GV_Katakermatismenes_Yphresies.CustomColumnDisplayText
        Try
            If Not e.Column.Visible Then Exit Sub

            Dim Valid_Columns() As String = New String() {"Κωδ.", "Κωδ. Υπηρεσίας Κατακερματισμού", "Ποσοστό Κέρδους"}
            If Not Valid_Columns.Contains(e.Column.FieldName) : Exit Sub : End If

            Dim G1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(sender, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

            Select Case G1.Name
                Case "View_Main"
                    Select Case e.Column.FieldName
                        Case "Κωδ.", "Κωδ. Υπηρεσίας Κατακερματισμού"
                            ' A value that cannot convert to Integer raises an exception that the
                            ' Catch absorbs, and the text is left as it was.
                            If CType(e.Value, Integer) < 0 Then e.DisplayText = ""
                    End Select
                Case "View_Katakermatismenes_Yphresies"
                    Select Case e.Column.FieldName
                        Case "Ποσοστό Κέρδους"
                            ' Only a value whose text is exactly "0" is blanked, because the
                            ' comparison is on text and not on numeric value.
                            If e.Value.ToString = "0" Then e.DisplayText = ""
                    End Select
            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' DevExpress calls this handler with Start, then Calculate once per row, then Finalize. Each
    ''' case sets e.TotalValue at Finalize. The same handler serves total and group summaries of
    ''' three views.
    ''' </summary>
    Private Sub GV_List_CustomSummaryCalculate(sender As Object, e As DevExpress.Data.CustomSummaryEventArgs) Handles GV_List.CustomSummaryCalculate, GV_Katakermatismenes_Yphresies.CustomSummaryCalculate, GV_Yphresies_Ana_Etos.CustomSummaryCalculate
        Try
            Dim MyFieldName As String = ""

            ' Total items are GridColumnSummaryItem and group items are GridGroupSummaryItem. If
            ' neither flag is set, the name stays "" and nothing is calculated.
            If e.IsTotalSummary = True Then MyFieldName = TryCast(e.Item, DevExpress.XtraGrid.GridColumnSummaryItem).FieldName
            If e.IsGroupSummary = True Then MyFieldName = TryCast(e.Item, DevExpress.XtraGrid.GridGroupSummaryItem).FieldName
            If MyFieldName = "" Then Exit Sub

            Dim G1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(sender, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

            Select Case G1.Name
                Case "View_Main"
                    Select Case MyFieldName
                        Case "Κωδ. Υπηρεσίας Κατακερματισμού"
                            Select Case e.SummaryProcess
                                Case DevExpress.Data.CustomSummaryProcess.Start
                                    ' Resetting at Start stops repeated recalculations from adding
                                    ' onto an earlier count. The field is shared, so one summary's
                                    ' three phases must finish before another summary starts on
                                    ' this column.
                                    Custom_Calc_SUM = 0

                                Case DevExpress.Data.CustomSummaryProcess.Calculate
                                    ' Counts rows with a positive code. Example: codes 3, -1, 0
                                    ' and 7 give a total of 2.
                                    If CType(G1.GetRowCellValue(e.RowHandle, "Κωδ. Υπηρεσίας Κατακερματισμού"), Integer) > 0 Then Custom_Calc_SUM += 1

                                Case DevExpress.Data.CustomSummaryProcess.Finalize
                                    e.TotalValue = Custom_Calc_SUM
                            End Select

                        Case "Ποσοστό Κέρδους"
                            If e.SummaryProcess <> DevExpress.Data.CustomSummaryProcess.Finalize Then Exit Sub
                            ' Reads the already computed summary values of the Κέρδος and Πωλήσεις
                            ' columns instead of summing rows. Example: 250 profit on 1000 sales
                            ' gives 25. Zero sales returns 0, which keeps the division from
                            ' running.
                            e.TotalValue = If(CType(G1.Columns("Πωλήσεις").SummaryItem.SummaryValue, Decimal) = 0, 0, (CType(G1.Columns("Κέρδος").SummaryItem.SummaryValue, Decimal) / CType(G1.Columns("Πωλήσεις").SummaryItem.SummaryValue, Decimal)) * 100)
                    End Select

                Case "View_Katakermatismenes_Yphresies"
                    Select Case MyFieldName
                        Case "Αγορές"
                            If e.SummaryProcess <> DevExpress.Data.CustomSummaryProcess.Finalize Then Exit Sub
                            ' The total is the value at row handle 0, not a sum of the column. An
                            ' empty view gives 0.
                            e.TotalValue = If(G1.RowCount > 0, CType(G1.GetRowCellValue(0, G1.Columns("Αγορές")), Decimal), 0)

                        Case "Κέρδος"
                            If e.SummaryProcess <> DevExpress.Data.CustomSummaryProcess.Finalize Then Exit Sub
                            e.TotalValue = If(G1.RowCount > 0, CType(G1.GetRowCellValue(0, G1.Columns("Κέρδος")), Decimal), 0)

                        Case "Ποσοστό Κέρδους"
                            If e.SummaryProcess <> DevExpress.Data.CustomSummaryProcess.Finalize Then Exit Sub
                            ' Uses the same percentage rule as View_Main over this view's own
                            ' totals. Example: 50 profit on 200 sales gives 25.
                            Dim Total_Kerdos As Decimal = CType(G1.Columns("Κέρδος").SummaryItem.SummaryValue, Decimal)
                            Dim Total_Pwoleseis As Decimal = CType(G1.Columns("Πωλήσεις").SummaryItem.SummaryValue, Decimal)
                            e.TotalValue = If(Total_Pwoleseis = 0, 0, (Total_Kerdos / Total_Pwoleseis) * 100)
                    End Select

                Case "View_Yphresies_Ana_Etos"
                    Select Case MyFieldName
                        Case "Μέσος Όρος Κέρδους"
                            Select Case e.SummaryProcess
                                Case DevExpress.Data.CustomSummaryProcess.Finalize
                                    Dim Total_Kerdos As Decimal = CType(G1.Columns("Κέρδος").SummaryItem.SummaryValue, Decimal)
                                    Dim Total_Ananewseis As Decimal = CType(G1.Columns("Ανανεώσεις").SummaryItem.SummaryValue, Decimal)
                                    ' Average profit per renewal is total profit divided by total
                                    ' renewals. Example: 1200 over 4 renewals gives 300. A zero
                                    ' total of renewals returns 0 directly.
                                    e.TotalValue = If(Total_Ananewseis = 0, 0, (Total_Kerdos / Total_Ananewseis))
                            End Select
                    End Select
            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Colours the focused row gold only while its detail is expanded. HighPriority lets this row
    ''' colour win over cell-level appearances such as the red from RowCellStyle.
    ''' </summary>
    Private Sub GV_List_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GV_List.RowStyle
        If e.RowHandle >= 0 Then
            Dim g1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(sender, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)
            If e.RowHandle = g1.FocusedRowHandle And g1.GetMasterRowExpanded(e.RowHandle) Then
                e.Appearance.BackColor = Color.Gold
                e.HighPriority = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' All four buttons are disabled first, and then only the pair for the newly focused view is
    ''' enabled. A Nothing view or any other view name leaves all four disabled.
    ''' </summary>
    Private Sub Grid_List_FocusedViewChanged(sender As Object, e As DevExpress.XtraGrid.ViewFocusEventArgs) Handles Grid_List.FocusedViewChanged
        Try
            Me.BTN_Yphresia_Edit.Enabled = False
            Me.BTN_Yphresia_Delete.Enabled = False
            Me.BTN_Agores_Edit.Enabled = False
            Me.BTN_Agores_Eidous_Delete.Enabled = False

            If e.View Is Nothing Then Exit Sub

            Select Case e.View.Name
                ' Service edit and delete work from the main view and from
                ' View_Katakermatismenes_Yphresies. Purchase buttons work only from View_Agores.
                Case "View_Main", "View_Katakermatismenes_Yphresies"
                    Me.BTN_Yphresia_Edit.Enabled = True
                    Me.BTN_Yphresia_Delete.Enabled = True

                Case "View_Agores"
                    Me.BTN_Agores_Edit.Enabled = True
                    Me.BTN_Agores_Eidous_Delete.Enabled = True

            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Routes a double-click on a data row to the matching edit button. A focused handle below
    ''' zero, such as a group row, does nothing.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick, GV_Katakermatismenes_Yphresies.DoubleClick, GV_Agores.DoubleClick
        Try
            Dim g1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(sender, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)
            If g1.FocusedRowHandle < 0 Then Exit Sub

            Select Case g1.Name
                Case "View_Main"
                    Dim Κωδ As Long = CType(g1.GetRowCellValue(g1.FocusedRowHandle, g1.Columns("Κωδ.")), Long)

                    If Κωδ < 0 Then
                        Dim Κωδ_Υπηρ_Κατακ As Long = CType(g1.GetRowCellValue(g1.FocusedRowHandle, g1.Columns("Κωδ. Υπηρεσίας Κατακερματισμού")), Long)
                    End If
                    ' In View_Main the edit runs for any focused data row, whether its code is
                    ' negative or not.
                    BTN_Yphresia_Edit.PerformClick()

                Case "View_Katakermatismenes_Yphresies"
                    Dim Κωδ_Value As String = g1.GetRowCellValue(g1.FocusedRowHandle, g1.Columns("Κωδ.")).ToString()

                    ' A code that is not numeric, or is 0 or below, does nothing. Example: "12"
                    ' opens the edit, while "0" or "-3" is ignored.
                    If IsNumeric(Κωδ_Value) Then
                        If CType(Κωδ_Value, Integer) <= 0 Then
                            Exit Sub
                        Else
                            BTN_Yphresia_Edit.PerformClick()
                        End If
                    End If

                Case "View_Agores"
                    Dim Κωδ_Value As String = g1.GetRowCellValue(g1.FocusedRowHandle, g1.Columns("Κωδ.")).ToString()
                    If IsNumeric(Κωδ_Value) Then
                        If CType(Κωδ_Value, Integer) <= 0 Then Exit Sub
                        BTN_Agores_Edit.PerformClick()
                    End If
            End Select

        Catch ex As Exception
            ' This handler reports errors in a message box, including the inner exception's full
            ' text, where the styling handlers stay silent.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_DoubleClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Menu"
    ''' <summary>
    ''' Keeps the check state in Copy_Headers_Enabled and applies it to GV_List only. The other
    ''' views' clipboard options are not touched.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked = True Then
            Copy_Headers_Enabled = True
            Me.GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            Me.GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' The mode set here stays on GV_List after the copy, so later copies from that view
            ' also use plain text until another mode is chosen.
            Me.GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            Me.GV_List.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            ' Switches GV_List to formatted copying, which likewise persists for later copies.
            Me.GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            Me.GV_List.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each menu handler only forwards to a toolbar button's PerformClick, so the add, edit and
    ''' delete code lives in the button handlers.
    ''' </summary>
    Private Sub On_Yphresia_Add(sender As Object, e As EventArgs)
        BTN_Yphresia_Add.PerformClick()
    End Sub

    Private Sub On_Yphresia_Edit(sender As Object, e As EventArgs)
        BTN_Yphresia_Edit.PerformClick()
    End Sub

    Private Sub On_Yphresia_Delete(sender As Object, e As EventArgs)
        BTN_Yphresia_Delete.PerformClick()
    End Sub

    ''' <summary>
    ''' Uses the same forwarding as the handlers above, sending the menu action to BTN_Sygxwneysh.
    ''' </summary>
    Private Sub On_Yphresia_Sygxwneysh(sender As Object, e As EventArgs)
        Me.BTN_Sygxwneysh.PerformClick()
    End Sub

    ''' <summary>
    ''' Purchase-item menu actions forward to the View_Agores toolbar buttons in the same way.
    ''' </summary>
    Private Sub On_Eidos_Agora_Add(sender As Object, e As EventArgs)
        BTN_Agores_Eidous_Add.PerformClick()
    End Sub

    Private Sub On_Agora_Edit(sender As Object, e As EventArgs)
        BTN_Agores_Edit.PerformClick()
    End Sub

    Private Sub On_Agora_Delete(sender As Object, e As EventArgs)
        BTN_Agores_Eidous_Delete.PerformClick()
    End Sub
#End Region

End Class
