' Drives the inventory list grid GV_List: it custom-paints the band and column headers, the filter
' panel and the footers, builds the right-click menu for clipboard copy and add, edit and delete,
' and runs the add and edit flow through the Apografh_Apothikhs_Add_Edit dialog. When the dialog
' returns OK, Fr_Search_After_Add_Edit_GV_List reruns Query_GV_List for the one affected ID into
' the TMP_DataSet table "View_Main_Edited_Rows". The add and edit routines then append those rows
' to "View_Main", or overwrite the matching ones, so the grid updates without reloading the whole
' list. Editing takes a record lock first and releases it in Finally. Most event handlers swallow
' their exceptions without telling the user.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices.WindowsRuntime
Imports System.Text.RegularExpressions
Imports DevExpress.Data.ODataLinq.Helpers
Imports DevExpress.Skins
Imports DevExpress.Utils
Imports DevExpress.Utils.Behaviors.Common
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Drawing.Helpers
Imports DevExpress.Utils.Extensions
Imports DevExpress.Utils.Filtering.Internal
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraPrinting
Imports MySql.Data.MySqlClient

Partial Public Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs only when the menu is opened over the Quick Access Toolbar, and there it hides the
    ''' single entry that moves the toolbar below the ribbon.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QAT Then
                For Each link As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    ' The caption is compared with the active localizer's text rather than a fixed
                    ' string, so the match holds under any ribbon language; every other entry is
                    ' set visible.
                    link.Visible = (link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.ShowQATBelowRibbonCaption))
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Takes effect only inside the column customization form: a band that has its own header back
    ''' colour is painted with it, and AllowColoring lets the skin painter apply that colour. Any
    ''' exception is swallowed.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the band header handler, applied to column headers shown in the customization
    ''' form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's context menu; on any error the menu is shown as the grid built it.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim view As GridView = TryCast(sender, GridView)

        Try

            ' Only a row menu opened over a column of a data row is replaced, since group rows
            ' have negative handles; the built-in items are cleared first.
            If e.MenuType = GridMenuType.Row AndAlso Not e.HitInfo.Column Is Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()

                ' The check state comes from Copy_Headers_Enabled, so the choice is kept between
                ' openings of the menu.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                ' Add, edit, delete and the count command appear only when the view raising the
                ' event is named "View_Main"; any other view gets only the copy items.
                Select Case view.Name.ToString

                    Case "View_Main"

                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Απογραφής", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Απογραφής", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Απογραφής", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))
                        ' Starts the stock count by clicking BTN_Apografh_Start, so it does
                        ' exactly what that button does.
                        e.Menu.Items.Add(New DXMenuItem("Απογραφή Ειδών Λίστας", AddressOf OnApografh_Edit_ItemClick, My.Resources.cube_16x16) With {.BeginGroup = True})

                End Select
            End If

            ' The footer summary menu for "View_Main" loses its average and sum sort entries;
            ' every other summary option stays.
            If e.MenuType = GridMenuType.Summary Then
                Select Case view.Name.ToString
                    Case "View_Main"
                        e.Menu.Remove(GridStringId.MenuFooterSortAverage)
                        e.Menu.Remove(GridStringId.MenuFooterSortSum)
                End Select
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time the column chooser opens, so its colour and title are reapplied every time.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        With GV_List
            .CustomizationForm.BackColor = Color.LightYellow
            .CustomizationForm.Text = "Διαχείριση Στηλών"
        End With

    End Sub

    ''' <summary>
    ''' Paints only the visible footer cells of the three listed columns; all other cells keep the
    ''' grid's default drawing.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If e.Column.Visible = False Then Return

            If New String() {"Κωδ.", "Κόστος (Αποθήκης)", "Κόστος (Φυσικής Απογραφής)"}.Contains(e.Column.FieldName) = False Then Return

            ' The default skin is drawn first, and the fills below then paint over it.
            e.DefaultDraw()

            ' The fill area is the cell shrunk one pixel on each side; bounds at (10,5) sized
            ' 100x20 give r at (11,6) sized 98x18, so the blue fill shows as a one-pixel border
            ' around the header colour.
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)

            ' Create a new Font object that increases the label size.
            Using tmp_font_NEW As New Font("Tahoma", 10, FontStyle.Bold), tmp_brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)

                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(tmp_brush, r)

                ' The font is only used inside the Using block and is disposed as soon as the text
                ' is drawn.
                e.Appearance.Font = tmp_font_NEW
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using
            ' Marking the event handled stops the grid from drawing the cell again over the custom
            ' paint.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same painting to group footer cells, but with a red one-pixel border so they
    ''' stand apart from the blue-bordered total footer.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If e.Column.Visible = False Then Return

            If New String() {"Κωδ.", "Κόστος (Αποθήκης)", "Κόστος (Φυσικής Απογραφής)"}.Contains(e.Column.FieldName) = False Then Return

            e.DefaultDraw()

            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)

            ' Create a new Font object that increases the label size.
            Using tmp_font_NEW As New Font("Tahoma", 10, FontStyle.Bold), tmp_brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)

                e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                e.Graphics.FillRectangle(tmp_brush, r)

                e.Appearance.Font = tmp_font_NEW
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit dialog only when the double-click lands on a row or a cell; headers, footers
    ''' and empty space do nothing. A failed cast causes an error that is swallowed.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim tmp_mouseEventArgs As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim tmp_Grid_Hit_Info As GridHitInfo = TryCast(sender, GridView).CalcHitInfo(tmp_mouseEventArgs.Location)

            If tmp_Grid_Hit_Info.InRow OrElse tmp_Grid_Hit_Info.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub GV_List_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles GV_List.FocusedRowChanged
    End Sub

    ''' <summary>
    ''' Stores the choice in Copy_Headers_Enabled, which the context menu reads, and sets whether
    ''' copied data starts with column headers.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' The clipboard mode is set just before copying because both copy items share this one grid
    ''' setting, and the last mode chosen stays in effect.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the selected rows with formatting kept; otherwise it works like the plain-text copy.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Context menu items and toolbar buttons call the same routines, so both paths behave the
    ''' same.
    ''' </summary>
    Private Sub On_add_GV_List(ByVal sender As Object, ByVal e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(ByVal sender As Object, ByVal e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(ByVal sender As Object, ByVal e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

    Private Sub OnApografh_Edit_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        BTN_Apografh_Start.PerformClick()
    End Sub

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()

    End Sub

    ''' <summary>
    ''' Opens the dialog in add mode and, on OK, loads the new record and selects it in the grid.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Dim tmp_row_index As Integer
        Try
            ' Do_Edit = False puts the dialog into add mode; the new key comes back in
            ' Last_Inserted_ID.
            Apografh_Apothikhs_Add_Edit.Do_Edit = False

            If Apografh_Apothikhs_Add_Edit.ShowDialog() = DialogResult.OK Then
                ' A key of zero or less means nothing was stored, so the grid is left as it is.
                If Apografh_Apothikhs_Add_Edit.Last_Inserted_ID > 0 Then
                    Dim Last_Inserted_ID As Long = Apografh_Apothikhs_Add_Edit.Last_Inserted_ID

                    ' Set the initial ROW Index.
                    tmp_row_index = -1

                    ' Insert the new Query.
                    Fr_Search_After_Add_Edit_GV_List(Last_Inserted_ID)

                    ' Import the new row into the main table so it's available into the collection GRID.
                    For Each tmp_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' ImportRow copies each fetched row into the bound "View_Main" table,
                        ' which makes the new record show up in the grid.
                        TMP_DataSet.Tables("View_Main").ImportRow(tmp_Row)
                    Next

                    ' Find the row inside the GRID that corresponds to the ID.
                    tmp_row_index = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Last_Inserted_ID.ToString)

                    ' LocateByDisplayText scans from row 0 for the key text in column "Κωδ." and
                    ' returns a negative value if it is not found, for example when a filter hides
                    ' it; then nothing is selected.
                    If tmp_row_index >= 0 Then
                        ' First clear the current selected row of the GRID.
                        GV_List.ClearSelection()

                        ' Select Row (After Locate).
                        GV_List.SelectRow(tmp_row_index)

                        ' Set Focus to the New Row of the GRID.
                        GV_List.FocusedRowHandle = tmp_row_index

                    End If
                End If

            End If
        Catch ex As Exception
            ' The dialog is disposed in Finally on every exit, whatever it returned.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbNewLine & "Σφάλμα:  " & ex.Message & " " &
                    If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Release the Window Object.
            Apografh_Apothikhs_Add_Edit.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Fills the placeholders of the list query template for a single record: for ID 42 the WHERE
    ''' becomes "WHERE m0_apografh.nr01 = 42", grouped by nr01 so each record gives one row, with no
    ''' HAVING or ORDER. ID is a Long, so only digits go into the text. The old
    ''' "View_Main_Edited_Rows" table is removed first because DataSet table names must be unique.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ByVal ID As Long)
        Dim tmp_SQL_QUERY As String

        ' Copy the ready sql Query.
        tmp_SQL_QUERY = Query_GV_List

        ' Replace the Search parameters (WHERE).
        tmp_SQL_QUERY = tmp_SQL_QUERY.Replace("[%%WHERE%%]", "WHERE m0_apografh.nr01 = " & ID)

        ' Replace the Search parameters (HAVING).
        tmp_SQL_QUERY = tmp_SQL_QUERY.Replace("[%%HAVING%%]", "")

        ' Replace the Search parameters (GROUP BY).
        tmp_SQL_QUERY = tmp_SQL_QUERY.Replace("[%%GROUP%%]", "GROUP BY m0_apografh.nr01")

        ' Replace the Search parameters (ORDER BY).
        tmp_SQL_QUERY = tmp_SQL_QUERY.Replace("[%%ORDER%%]", "")

        ' Remove the existing Table.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")

        ' Add the newly updated table into the collection of DataTables.
        TMP_DataSet.Tables.Add(RETURN_TABLE(tmp_SQL_QUERY, "View_Main_Edited_Rows"))

    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()

    End Sub

    ''' <summary>
    ''' Locks the focused record, opens the dialog in edit mode and, on OK, copies the refreshed
    ''' values into the matching row of "View_Main".
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        Dim ID As Integer = -1

        Try
            ' OrElse short-circuits, so the cell is only read after the query, the row count and
            ' the focused handle have been checked.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                Dim tmp_Row_Index As Integer = GV_List.FocusedRowHandle
                ' ID stays -1 until this point. The Finally block runs on every exit, including
                ' both Exit Sub branches.
                ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")
            End If

            ' First check to see if someone else is already EDITING this record. If that's true inform user and exit.
            If Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then
                ' When the lock cannot be taken, the dialog is never opened.
                Exit Sub
            Else
                ' Edit mode together with Do_Edit_ID tells the dialog which record to load.
                Apografh_Apothikhs_Add_Edit.Do_Edit = True
                Apografh_Apothikhs_Add_Edit.Do_Edit_ID = ID
            End If

            If Apografh_Apothikhs_Add_Edit.ShowDialog() = DialogResult.OK Then
                ' The refreshed rows come from the same query template as "View_Main", so their
                ' column layout matches and ItemArray can be copied one to one.
                Fr_Search_After_Add_Edit_GV_List(ID)

                ' Import the new row into the main table so it's available into the collection GRID.
                For Each tmp_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' First find if the old row already exists.
                    Dim tmp_Found_Rows() As DataRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)

                    ' If the row exists then update the information.
                    For Each tmp_Found_Row As DataRow In tmp_Found_Rows

                        ' Find the Index of the row.
                        Dim tmp_Found_Row_index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(tmp_Found_Row)

                        ' Assigning ItemArray overwrites every column of the existing row in
                        ' place, so the row keeps its position in the grid; a row with key 42 gets
                        ' the newly fetched values for key 42.
                        If tmp_Found_Row_index >= 0 Then
                            ' Copy the values of the new row into the old row.
                            TMP_DataSet.Tables("View_Main").Rows(tmp_Found_Row_index).ItemArray = tmp_Row.ItemArray
                        End If

                    Next

                Next

            End If
        Catch ex As Exception
            ' Any failure is reported here, and Finally still removes the lock and disposes the
            ' dialog.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                            If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Remove the LOCK.
            Unlock_Record_After_Edit(SQL_Table_Name, ID)

            ' Release the Window Object.
            Apografh_Apothikhs_Add_Edit.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The toolbar button and the context menu item call the same delete routine.
    ''' </summary>
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()

    End Sub

End Class
