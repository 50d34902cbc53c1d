' Event handlers of the Syndromes form that style, draw and format the two grid views, enable the
' edit and delete buttons for whichever view has focus, handle clipboard copying, and route
' toolbar, popup-menu and double-click actions to the add, edit and delete routines. Handlers
' shared by GV_List and GV_Ananewseis tell the views apart by their Name, "View_Main" or
' "View_Ananewseis", so renaming a view changes which branch runs. The styling handlers read other
' cells of the same row through GetRowCellValue and compare the values as text. Most handlers end
' in an empty Catch, so an exception during painting or formatting is dropped and the grid keeps
' its default look. The add path opens the add/edit dialog, copies the saved row into TMP_DataSet
' and then focuses it.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.Export
Imports System.ComponentModel
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Utils.Gesture
Imports System.Diagnostics.Eventing
Imports DevExpress.Utils.Maps
Imports System.Linq.Expressions
Imports DevExpress.XtraLayout.Helpers
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository

Partial Public Class Syndromes
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One bold font, shared by all instances and reused on every footer paint, so no Font is
    ''' created per cell.
    ''' </summary>
    Private Shared ReadOnly Footer_Font As Font = New Font("Tahoma", 10, FontStyle.Bold)

    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell, GV_Ananewseis.CustomDrawRowFooterCell
        Try

            If e.Column.Visible = False Then Exit Sub

            Dim gv_Temp As GridView = TryCast(sender, GridView)

            ' Each view's list limits which footers get the custom drawing; a view with any other
            ' Name falls through, and every visible column of it is drawn this way.
            Select Case gv_Temp.Name

                Case "View_Main"

                    If {"Κωδ.", "Πρόβλεψη Τιμής Ανανέωσης", "Σύνολο Ανανεώσεων", "Αγορές", "Πωλήσεις", "Κέρδος"}.Contains(e.Column.FieldName) = False Then
                        Exit Sub
                    End If

                Case "View_Ananewseis"

                    If {"Κωδ.", "Σύνολο Αγοράς", "Σύνολο Πώλησης", "Σύνολο Κέρδους"}.Contains(e.Column.FieldName) = False Then
                        Exit Sub
                    End If

            End Select

            ' The default footer is drawn first and then painted over: the full bounds are filled
            ' red, and the area shrunk by one pixel on each side is filled with the header's back
            ' color, leaving a one-pixel red frame; bounds of 100x20 at 0,0 give an inner rect of
            ' 98x18 at 1,1.
            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)
            Dim fnt As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), rect)


            ' The text is drawn in the shared bold font inside the inner rect, and Handled = True
            ' stops the grid from drawing the cell again over it.
            e.Appearance.Font = fnt
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Gives each renewal type in GV_Ananewseis its own
    ''' editor. The new-item row, empty cells and unknown types keep the column's default editor.
    ''' </summary>
    Private Sub GV_Ananewseis_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles GV_Ananewseis.CustomRowCellEdit
        Try

            If {"Τύπος Ανανέωσης"}.Contains(e.Column.FieldName) = False Then
                Exit Sub
            End If

            If e.RowHandle = GridControl.NewItemRowHandle OrElse e.CellValue Is Nothing Then
                Exit Sub
            End If

            Select Case e.CellValue.ToString()
                Case "Ανανέωση"
                    e.RepositoryItem = TextEdit_Ananewsh
                Case "Επέκταση"
                    e.RepositoryItem = TextEdit_Epektash
                Case "Πίστωση"
                    e.RepositoryItem = TextEdit_Pistwsh
            End Select

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Colors cells in both views. The field-name list is a quick pre-filter, and the view Name
    ''' then decides which rules apply.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle, GV_Ananewseis.RowCellStyle

        Try
            Dim gv_Temp As BandedGridView = TryCast(sender, BandedGridView)

            ' Negative handles belong to group rows and the new-item row, which have no data row
            ' to read.
            If e.RowHandle < 0 Then Exit Sub ' Check if Row Handle is OK
            If e.Column.Visible = False Then
                Exit Sub
            End If

            If {"Κωδ. Πελάτη", "Ενεργός Πελάτης", "Πελάτης", "Κωδ. Υπηρεσίας", "Ενεργή Υπηρεσία", "Περιγραφή Υπηρεσίας", "Περιοδικότητα Ανανέωσης", "Πώληση με Κατακερματισμό", "Ημ. Επόμενης Ανανέωσης", "Τύπος Ανανέωσης"}.Contains(e.Column.FieldName) = False Then
                Exit Sub
            End If

            Select Case gv_Temp.Name
                Case "View_Main"
                    Select Case e.Column.FieldName
                        ' The three customer columns of a row turn red together when the "Πελάτης"
                        ' cell holds the literal "[Δεν Βρέθηκε]"; a missing value or any other
                        ' text leaves them unstyled.
                        Case "Κωδ. Πελάτη", "Ενεργός Πελάτης", "Πελάτης"


                            If gv_Temp.GetRowCellValue(e.RowHandle, "Πελάτης") Is Nothing Then Exit Sub
                            If gv_Temp.GetRowCellValue(e.RowHandle, "Πελάτης").ToString <> "[Δεν Βρέθηκε]" Then Exit Sub

                            e.Appearance.BackColor = Color.Red

                        ' The same rule applies to the five service columns, keyed on the
                        ' "Περιγραφή Υπηρεσίας" cell.
                        Case "Κωδ. Υπηρεσίας", "Ενεργή Υπηρεσία", "Περιγραφή Υπηρεσίας", "Περιοδικότητα Ανανέωσης", "Πώληση με Κατακερματισμό"

                            If gv_Temp.GetRowCellValue(e.RowHandle, "Περιγραφή Υπηρεσίας") Is Nothing Then Exit Sub
                            If gv_Temp.GetRowCellValue(e.RowHandle, "Περιγραφή Υπηρεσίας").ToString <> "[Δεν Βρέθηκε]" Then Exit Sub

                            e.Appearance.BackColor = Color.Red


                        Case "Ημ. Επόμενης Ανανέωσης"
                            If gv_Temp.GetRowCellValue(e.RowHandle, "Ημ. Επόμενης Ανανέωσης") Is Nothing Then Exit Sub
                            ' Orange marks a next-renewal value at or before today's midnight. A
                            ' value of today with a time of 15:00 is greater than Now.Date, so it
                            ' exits and stays unstyled.
                            If CDate(gv_Temp.GetRowCellValue(e.RowHandle, "Ημ. Επόμενης Ανανέωσης")) > Now.Date Then Exit Sub

                            e.Appearance.BackColor = Color.Orange

                    End Select
                Case "View_Ananewseis"
                    Select Case e.Column.FieldName
                        ' In the renewals view only the type column is colored, one color per
                        ' known type text; any other text keeps the default color.
                        Case "Τύπος Ανανέωσης"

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
    ''' Runs for GV_List only and shows the cell's error icon with a tooltip text. e.Handled stays
    ''' False, so the grid still draws the cell normally, with the icon.
    ''' </summary>
    Private Sub GV_List_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        Try
            If {"Πελάτης", "Περιγραφή Υπηρεσίας", "Ημ. Επόμενης Ανανέωσης"}.Contains(e.Column.FieldName) = False Then
                Exit Sub
            End If

            Dim ci As GridCellInfo = TryCast(e.Cell, GridCellInfo)

            Select Case e.Column.FieldName
                Case "Πελάτης"
                    ' The icon appears unless the "Ενεργός Πελάτης" text is exactly "1". A missing
                    ' value shows no icon, but any other text, such as "0" or "True", does.
                    If GV_List.GetRowCellValue(e.RowHandle, "Ενεργός Πελάτης") Is Nothing Then Exit Sub
                    If GV_List.GetRowCellValue(e.RowHandle, "Ενεργός Πελάτης").ToString = "1" Then Exit Sub

                    ci.ViewInfo.ErrorIconText = "Ο Πελάτης είναι Ανενεργός"
                    ci.ViewInfo.ShowErrorIcon = True
                Case "Περιγραφή Υπηρεσίας"
                    If GV_List.GetRowCellValue(e.RowHandle, "Ενεργή Υπηρεσία") Is Nothing Then Exit Sub
                    If GV_List.GetRowCellValue(e.RowHandle, "Ενεργή Υπηρεσία").ToString = "1" Then Exit Sub

                    ci.ViewInfo.ErrorIconText = "Η υπηρεσία είναι Ανενεργή"
                    ci.ViewInfo.ShowErrorIcon = True
            End Select


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the shown text; the underlying values used for sorting and filtering stay as
    ''' they are.
    ''' </summary>
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try

            If {"Τιμή Αγοράς", "Ημ. Έναρξης", "Ημ. Τελευταίας Ανανέωσης", "Ημ. Επόμενης Ανανέωσης", "Μήνας Ανανέωσης"}.Contains(e.Column.FieldName) = False Then
                Exit Sub
            End If

            If e.Value Is Nothing Then
                Exit Sub
            End If

            Select Case e.Column.FieldName

                Case "Τιμή Αγοράς"
                    ' Reads the "View_Main" table row directly by list-source index, which holds
                    ' only while that table is the grid's list source in the same row order. The
                    ' purchase price is hidden when that row's "Πώληση με Κατακερματισμό" reads
                    ' "1".
                    If TMP_DataSet.Tables("View_Main").Rows(e.ListSourceRowIndex).Item("Πώληση με Κατακερματισμό").ToString = "1" Then
                        e.DisplayText = ""
                    End If

                Case "Ημ. Έναρξης", "Ημ. Τελευταίας Ανανέωσης", "Ημ. Επόμενης Ανανέωσης", "Μήνας Ανανέωσης"
                    ' The value's ToString text, which follows the current culture's date and time
                    ' format, is matched against this fixed placeholder text, and on a match the
                    ' cell shows empty.
                    If e.Value.ToString = "1/1/0100 12:00:00 πμ" Then
                        e.DisplayText = ""
                    End If

            End Select




        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colors the focused row gold only while its detail is expanded. HighPriority lets this color
    ''' override the grid's own focused and selected row appearance.
    ''' </summary>
    Private Sub GV_List_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GV_List.RowStyle
        If e.RowHandle >= 0 Then
            Dim view As GridView = TryCast(sender, GridView)

            If e.RowHandle = view.FocusedRowHandle And view.GetMasterRowExpanded(e.RowHandle) = True Then
                e.Appearance.BackColor = Color.Gold
                e.HighPriority = True
            End If
        End If
    End Sub

    Private Sub Grid_List_FocusedViewChanged(sender As Object, e As ViewFocusEventArgs) Handles Grid_List.FocusedViewChanged
        Try
            'Βάση της πρώτης ενέργειας θέτει στο Enabled=False τα Κουμπια του Grid

            BTN_Syndromh_Edit.Enabled = False
            BTN_Syndromh_Delete.Enabled = False

            BTN_Ananewsh_Edit.Enabled = False
            BTN_Ananewsh_Delete.Enabled = False

            ' All four buttons were disabled above, so only the pair for the newly focused view is
            ' turned back on; a null view, or one with another Name, leaves every edit and delete
            ' button off.
            If e.View Is Nothing Then Exit Sub

            Select Case e.View.Name
                Case "View_Main"
                    BTN_Syndromh_Edit.Enabled = True
                    BTN_Syndromh_Delete.Enabled = True

                Case "View_Ananewseis"
                    BTN_Ananewsh_Edit.Enabled = True
                    BTN_Ananewsh_Delete.Enabled = True
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the editor that matches the double-clicked view, but only when the hit test lands on a
    ''' row or a cell; clicks on headers, footers or empty space do nothing.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick, GV_Ananewseis.DoubleClick
        Try
            Dim args As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
            Dim view As GridView = TryCast(sender, GridView)
            Dim info As GridHitInfo = view.CalcHitInfo(args.Location)
            If info.InRow OrElse info.InRowCell Then

                Select Case view.Name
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
    ''' Keeps the Copy_Headers_Enabled flag and both views' CopyColumnHeaders option in step with
    ''' the check state of the menu item.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If (TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem)).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
            GV_Ananewseis.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True

        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            GV_Ananewseis.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

        End If
    End Sub

    ''' <summary>
    ''' The mode is set on the focused view before copying and stays set there, so later copies from
    ''' that view use it until the other copy command changes it.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View_Temp As GridView = TryCast(Grid_List.FocusedView, GridView)
            View_Temp.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            View_Temp.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View_Temp As GridView = TryCast(Grid_List.FocusedView, GridView)
            View_Temp.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View_Temp.CopyToClipboard()


        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' These popup-menu handlers and the toolbar handlers below call the same Fr_ routines, so both
    ''' entry points behave alike.
    ''' </summary>
    Private Sub On_add_Syndromhs(sender As Object, e As EventArgs)
        Fr_Syndromh_Add()
    End Sub

    Private Sub On_Edit_Syndromhs(sender As Object, e As EventArgs)
        Fr_Syndromh_Edit()
    End Sub

    Private Sub On_Delete_Syndromhs(sender As Object, e As EventArgs)
        Fr_Syndromh_Delete()
    End Sub

    Private Sub On_Ananewsh_Syndromhs(sender As Object, e As EventArgs)
        Fr_Syndromh_Ananewsh_Add()
    End Sub

    Private Sub On_Ananewsh_Edit(sender As Object, e As EventArgs)
        Fr_Syndromh_Ananewsh_Edit()
    End Sub

    Private Sub On_Ananewsh_Delete(sender As Object, e As EventArgs)
        Fr_Syndromh_Ananewsh_Delete()
    End Sub

#Region "Buuton Click"


    Private Sub BTN_Syndromh_add_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Syndromh_add.ItemClick
        Fr_Syndromh_Add()
    End Sub

    Private Sub BTN_Syndromh_Edit_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Syndromh_Edit.ItemClick
        Fr_Syndromh_Edit()
    End Sub

    Private Sub BTN_Syndromh_Delete_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Syndromh_Delete.ItemClick
        Fr_Syndromh_Delete()
    End Sub

    Private Sub BTN_Ananewsh_Syndromhs_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Ananewsh_Syndromhs.ItemClick
        Fr_Syndromh_Ananewsh_Add()
    End Sub

    Private Sub BTN_Ananewsh_Edit_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Ananewsh_Edit.ItemClick
        Fr_Syndromh_Ananewsh_Edit()
    End Sub

    Private Sub BTN_Ananewsh_Delete_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Ananewsh_Delete.ItemClick
        Fr_Syndromh_Ananewsh_Delete()
    End Sub

#End Region


#Region "Private Functions"

    ''' <summary>
    ''' Adds a subscription: checks the user's right, opens the dialog in add mode, then brings the
    ''' new row into the grid and focuses it.
    ''' </summary>
    Private Sub Fr_Syndromh_Add()
        Try
            ' This Exit Sub still passes through Finally, so the dialog is disposed even when
            ' access is refused.
            If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Προσθήκη Συνδρομής") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Syndromes_Add_Edit.Do_Edit = False

            If Syndromes_Add_Edit.ShowDialog = DialogResult.OK Then
                ' An OK result with an ID of zero or less adds nothing to the grid.
                If Syndromes_Add_Edit.Last_Inserted_ID > 0 Then

                    Dim Last_Inserted_IDx As Integer = Syndromes_Add_Edit.Last_Inserted_ID
                    Dim rowIndex As Integer = -1

                    Call Fr_Search_After_Add_Edit_GV_List(Last_Inserted_IDx)

                    ' Copies the rows of "View_Main_Edited_Rows" into the grid's "View_Main"
                    ' table, and ImportRow keeps their values and row state. This must come before
                    ' the lookup below, which can find only rows already in the view.
                    For Each DR_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        TMP_DataSet.Tables("View_Main").ImportRow(DR_Row)
                    Next

                    ' Searches the "Κωδ." column from the first row for the ID as text, so ID 57
                    ' matches the display text "57". The result is a row handle, and -1 (not
                    ' found) leaves selection and focus as they were.
                    rowIndex = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Last_Inserted_IDx.ToString)

                    If rowIndex >= 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(rowIndex)
                        GV_List.FocusedRowHandle = rowIndex

                    End If

                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Add)." & vbCrLf & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every path, including cancel, refused access and errors, so the dialog is
            ' released after each use.
            Syndromes_Add_Edit.Dispose()
        End Try

    End Sub

#End Region


End Class
