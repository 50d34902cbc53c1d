' Builds the empty line table behind the order grid and handles the grid view's drawing,
' formatting, context menu, selection and row-count events. Fr_Make_DataSet puts a schema-only
' "View_Main" table bound to Grid_List into TMP_DataSet, plus a same-shaped "Deleted_Rows" table;
' later handlers read that table, its columns by alias and the view's footer summaries. Rows whose
' "Α/Α" is -1 are painted red and can only be restored, while other rows can be edited or deleted.
' Row-count changes lock or unlock the header controls and copy the footer totals into the total
' spin editors. Most handlers swallow exceptions silently, so a failing step just leaves the
' grid's default behaviour in place.
Imports DevExpress.Office.Utils
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports MySql.Data.MySqlClient

Partial Public Class Paraggelies_Add_Edit
    Inherits XtraForm

    '-----For Fr_Load_Data_GridData------------------------------------------------------------------------------------
    Private Sub Fr_Make_DataSet()
        Try
            ' The SELECT has no FROM clause, so it yields a single row of literals whose aliases
            ' become the grid's column names and whose literal shapes set each column's type, for
            ' example 0.000 as a decimal and '' as a string. Other handlers find columns by these
            ' exact aliases, so renaming one means updating the field-name lists below as well.
            Query_GV_List = "SELECT
                0       AS `Α/Α`,
                0       AS `Κωδ. Εγγραφής Είδους`,
                0       AS `Κωδ. Εγγραφής Serial Number`,
                0       AS `ΜΚ Είδους`,
                ''      AS `Κωδ. Είδους`,
                ''      AS `Κωδ. Εργοστασίου`,
                ''      AS `Barcode`,
                ''      AS `Περιγραφή`,
                ''      AS `Δεύτερη Περιγραφή`,
                0       AS `Κωδ. Αποθήκης Κίνησης`,
                ''      AS `Αποθήκη Κίνησης`,
                0       AS `ΜΚ Serial Number`,
                ''      AS `Serial Number`,
                ''      AS `Barcode ΕΟΠΥΥ`,
                0       AS `Κωδ. Υποομάδας`,
                ''      AS `Υποομάδα`,
                0       AS `Κωδ. Συσκευασίας`,
                0.000   AS `Τιμή Λιανικής`,
                0.000   AS `Τιμή Χονδρικής`,
                0.000   AS `Τιμή Υπερχονδρικής`,
                0.000   AS `Τιμή Κόστους`,
                0.00    AS `Ποσότητα`,
                0.000   AS `Τιμή`,
                0.000   AS `Αρχικό Σύνολο`,
                0.000   AS `Έκπτωση (%)`,
                0.00    AS `Έκπτωση (€)`,
                0       AS `Τύπος Επιδότησης`,
                0.000   AS `Επιδότηση ΕΟΠΥΥ (%)`,
                0.00    AS `Επιδότηση ΕΟΠΥΥ (€)`,
                0.00000 AS `Επιπλέον Αξία`,
                0.00    AS `Καθαρό`,
                0       AS `Κωδ. Φ.Π.Α`,
                0.00    AS `Φ.Π.Α (%)`,
                0.00    AS `Φ.Π.Α (€)`,
                0.00    AS `Σύνολο`,
                ''      AS `Ημ. Καταχώρησης`,
                ''      AS `Χρήστης Καταχώρησης`,
                ''      AS `Ημ. Τελευταίας Τροποποίησης`,
                ''      AS `Χρήστης Τελευταίας Τροποποίησης`"

            ' One query string feeds both tables, so "View_Main" and "Deleted_Rows" end up with
            ' the same columns.
            Dim Selected_Query_GV_List As String = Query_GV_List

            'Προσθήκη DataTable εάν δεν υπάρχει'
            If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")
            ' Removing an existing "View_Main" first lets this method run again, because
            ' DataSet.Tables.Add throws when a table of that name is already present. The Clear
            ' that follows drops the placeholder row and keeps only the schema, so the grid starts
            ' empty.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Selected_Query_GV_List, "View_Main"))

            'Clean Table or Tables
            TMP_DataSet.Tables("View_Main").Clear()

            'Link View--Grid
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

            'Προσθήκη DataTable για τις διαγραμμένες εγγραφές'
            TMP_DataSet.Tables.Add(RETURN_TABLE(Selected_Query_GV_List, "Deleted_Rows"))

        Catch ex As Exception
            ' The wait form is closed before the message box so the box is not left hidden behind
            ' it.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '-----Function For Button BTN_Layout_Restore_ItemClick--------------------------------------------------------------
    Private Sub BTN_Layout_Restore_ItemClick(sender As Object, e As EventArgs) Handles BTN_Layout_Restore.Click
        Try
            ' The wait form is shown only if not already visible, and DoEvents lets it paint its
            ' description before the layout work blocks the UI thread.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...") : Application.DoEvents()

            Dim TMP_View As BandedGridView
            ' Each view in the grid has its stored layout deleted, keyed by this form's name and
            ' the view's name. The loop variable is a BandedGridView, so a view of another type
            ' would throw and land in the catch.
            For Each TMP_View In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, TMP_View.Name)
            Next

            ' Runs only after every stored layout has been deleted.
            Fr_Arxikopoihsh_View_Main()
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '-----Function For GridView CustomDrawBandHeader-------------------------------------------------------------------- 
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' Applies only while drawing inside the customization form: a band with an explicit
            ' header back colour keeps it there, and AllowColoring lets that colour show instead
            ' of the skin's. Color.Empty means no colour was set, so such bands keep default
            ' painting.
            If e.Info.CustomizationForm AndAlso e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    '-----Function For GridView CustomDrawColumnHeader------------------------------------------------------------------
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            ' Same rule as the band header handler, applied to column headers in the customization
            ' form.
            If e.Info.CustomizationForm AndAlso e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then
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

    '-----Function for MenuShowing in GridView--------------------------------------------------------------------------
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim SelectedView As GridView = TryCast(sender, GridView)
        Try
            ' Row menus appear only when the click hits a column inside a row, and RowHandle > -1
            ' excludes group rows and the new-item row, whose handles are negative.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing Then
                If e.HitInfo.RowHandle > -1 Then

                    'ΚΕΦΑΛΙΔΑ ΑΠΟ ΜΕΝΟΥ ΑΝΤΙΓΡΑΦΩΝ ΣΤΗΝ GRIDVIEW'
                    e.Menu.Items.Clear() : e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                    ' The default row menu was cleared above; the check item shows the current
                    ' Copy_Headers_Enabled value, so the header choice carries over between
                    ' openings.
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", New EventHandler(AddressOf OnCopy_PainText_ItemClick), My.Resources.copy_16x16))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", New EventHandler(AddressOf OnCopy_Formated_ItemClick), My.Resources.copy_16x16))

                    Select Case SelectedView.Name.ToString()
                        Case "View_Main"
                            ' Edit and delete are enabled only with exactly one selected cell and
                            ' a focused row whose "Α/Α" is not "-1"; restore is the mirror case.
                            ' For example, a single selected cell on a row with "Α/Α" 5 enables
                            ' edit and delete and disables restore. The test uses the focused row,
                            ' not the row under the mouse.
                            e.Menu.Items.Add(New DXMenuItem("Διαχείριση Εγγραφής", New EventHandler(AddressOf On_Edit_GV_List), My.Resources.edit_16x16) With {.BeginGroup = True, .Enabled = If(GV_List.GetSelectedCells.Count = 1 And GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Α/Α")).ToString <> "-1", True, False)})
                            e.Menu.Items.Add(New DXMenuItem("Διαγραφή Εγγραφής", New EventHandler(AddressOf On_Remove_GV_List), My.Resources.remove_16x16) With {.Enabled = If(GV_List.GetSelectedCells.Count = 1 And GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Α/Α")).ToString <> "-1", True, False)})
                            e.Menu.Items.Add(New DXMenuItem("Επαναφορά Εγγραφής", New EventHandler(AddressOf On_Recall_GV_List), My.Resources.undo_16x16) With {.Enabled = If(GV_List.GetSelectedCells.Count = 1 And GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Α/Α")).ToString = "-1", True, False)})
                    End Select
                End If
            End If

            ' On View_Main the footer menu loses its average, sum, min, max and customize items
            ' and one separator, so those summaries cannot be picked there;
            ' GV_List_RowCountChanged reads the summaries on "Καθαρό" and "Φ.Π.Α (€)".
            If e.MenuType = GridMenuType.Footer Then
                Select Case SelectedView.Name.ToString()
                    Case "View_Main"
                        'Remove Default DevExpress Menus'
                        e.Menu.Remove(GridStringId.MenuFooterAverage)
                        e.Menu.Remove(GridStringId.MenuFooterSum)
                        e.Menu.Remove(GridStringId.MenuFooterSeparator)
                        e.Menu.Remove(GridStringId.MenuFooterCustomize)
                        e.Menu.Remove(GridStringId.MenuFooterMin)
                        e.Menu.Remove(GridStringId.MenuFooterMax)
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    '-----Function For GridView CustomDrawCell--------------------------------------------------------------------------
    Private Sub GV_List_CustomDrawFooterCell(ByVal sender As Object, ByVal e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            ' Only visible columns among the five listed get the custom footer; every other footer
            ' cell is drawn by the grid as usual.
            If Not e.Column.Visible Then Exit Sub

            'Προαιρετικό Columns που θέλεις να αλλάξεις χρώμα'
            If Not {"Περιγραφή", "Ποσότητα", "Καθαρό", "Φ.Π.Α (€)", "Σύνολο"}.Contains(e.Column.FieldName) Then Exit Sub

            ' The standard cell is painted first, then painted over: blue across the full bounds,
            ' then the header back colour over a rectangle shrunk by one pixel on each side. This
            ' leaves a 1-pixel blue border; a 100x20 cell gets a 98x18 inner fill at offset 1,1.
            e.DefaultDraw()

            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)
            ' A bold font is created for each paint and disposed once the text is drawn.
            Dim TMP_Font_Style As New Font("Tahoma", 10, FontStyle.Bold)
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), rect)
            e.Appearance.Font = TMP_Font_Style
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            TMP_Font_Style.Dispose()
            ' Handled stops the grid from drawing its own footer over the custom one.
            e.Handled = True

        Catch ex As Exception

        End Try

    End Sub

    '-----Function For GridView CustomRowCellEdit----------------------------------------------------------------------- 
    Private Sub GV_List_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles GV_List.CustomRowCellEdit
        Try
            'Συναρτήσου με ποιο column θέλεις να αλλάξεις το RepositoryItem
            If e.Column.FieldName <> "Τύπος Επιδότησης" Then Exit Sub

            ' The new-item row keeps the column's editor. Otherwise "0" clears the per-cell
            ' editor, "1" and "2" pick TextEdit_Enhlikas and TextEdit_Paidi, and any other value
            ' leaves the editor the grid proposed. These codes match the display texts in
            ' GV_List_CustomColumnDisplayText.
            If e.RowHandle <> GridControl.NewItemRowHandle Then

                Select Case e.CellValue.ToString

                    'Αλλαγή RepositoryItem για το Τύπος Επιδότησης
                    Case "0"
                        e.RepositoryItem = Nothing
                    Case "1"
                        e.RepositoryItem = TextEdit_Enhlikas
                    Case "2"
                        e.RepositoryItem = TextEdit_Paidi
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    '-----Function For GridView RowCountChanged------------------------------------------------------------------------- 
    Private Sub GV_List_RowCountChanged(sender As Object, e As EventArgs) Handles GV_List.RowCountChanged
        Try
            ' Any row in "View_Main" disables the four header controls; they come back only once
            ' the table has no rows.
            If TMP_DataSet.Tables.Contains("View_Main") = True AndAlso TMP_DataSet.Tables("View_Main").Rows.Count > 0 Then
                LUE_Kathestws_FPA.Enabled = False
                LUE_Pros.Enabled = False
                LUE_Timokatalogos.Enabled = False
                CHK_Times_Me_FPA.Enabled = False
            Else
                LUE_Kathestws_FPA.Enabled = True
                LUE_Pros.Enabled = True
                LUE_Timokatalogos.Enabled = True
                CHK_Times_Me_FPA.Enabled = True
            End If

            'Ενημέρωση σύνολα'
            SPIN_Teliko_Synolo_Kathara_A.Value = CType(GV_List.Columns("Καθαρό").SummaryItem.SummaryValue, Decimal)
            ' The totals come from the footer summaries, and the grand total is their sum, for
            ' example 100.00 + 24.00 = 124.00.
            SPIN_Teliko_Synolo_FPA_A.Value = CType(GV_List.Columns("Φ.Π.Α (€)").SummaryItem.SummaryValue, Decimal)
            SPIN_Teliko_Synolo_A.Value = SPIN_Teliko_Synolo_Kathara_A.Value + SPIN_Teliko_Synolo_FPA_A.Value

        Catch ex As Exception

        End Try
    End Sub

    '-----Function For GridView CustomColumnDisplayText----------------------------------------------------------------- 
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try
            ' In the listed amount columns a zero shows as blank. "Τύπος Επιδότησης" shows blank
            ' for 0 and text for 1 and 2, while other codes keep their default text. A DBNull
            ' value makes the Decimal conversion throw, and the catch then leaves the default
            ' text.
            If Not e.Column.Visible Then Exit Sub

            If Not {"Έκπτωση (%)", "Έκπτωση (€)", "Επιδότηση ΕΟΠΥΥ (%)", "Επιδότηση ΕΟΠΥΥ (€)", "Επιπλέον Αξία", "Αποτέλεσμα Επιδότησης ΕΟΠΥΥ", "Τύπος Επιδότησης"}.Contains(e.Column.FieldName) Then Exit Sub

            Select Case e.Column.FieldName
                Case "Έκπτωση (%)", "Έκπτωση (€)", "Επιδότηση ΕΟΠΥΥ (%)", "Επιδότηση ΕΟΠΥΥ (€)", "Επιπλέον Αξία", "Αποτέλεσμα Επιδότησης ΕΟΠΥΥ"
                    If CType(e.Value, Decimal) = 0 Then
                        e.DisplayText = ""
                    End If

                    'Συμπλήρωση όνομα σχετικά με επιλογή του repositoryitem combo
                Case "Τύπος Επιδότησης"
                    If CType(e.Value, Decimal) = 0 Then
                        e.DisplayText = ""
                    ElseIf CType(e.Value, Decimal) = 1 Then
                        e.DisplayText = "Ενήλικας"
                    ElseIf CType(e.Value, Decimal) = 2 Then
                        e.DisplayText = "Ανήλικος"
                    End If

            End Select
        Catch ex As Exception

        End Try
    End Sub

    '-----Function For GridView DoubleClick ----------------------------------------------------------------------------
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim TMP_DXMouseEventArgs As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim TMP_GridView As GridView = TryCast(sender, GridView)
            ' The mouse position is turned into hit information, so edit opens only for
            ' double-clicks on a row or row cell, never on headers, footers or empty space.
            Dim info As GridHitInfo = TMP_GridView.CalcHitInfo(TMP_DXMouseEventArgs.Location)

            Select Case info.InRow OrElse info.InRowCell
                Case True
                    Fr_Edit_Record_GV_List()
            End Select

        Catch ex As Exception

        End Try
    End Sub

    '-----Function For DataRowStyle------------------------------------------------------------------------------------
    Private Sub GV_List_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GV_List.RowStyle
        Try
            ' Negative handles, meaning group and new-item rows, are skipped; a data row whose
            ' "Α/Α" is "-1" turns red, the same marker the context menu tests.
            If e.RowHandle >= 0 Then
                Select Case GV_List.GetRowCellValue(e.RowHandle, "Α/Α").ToString
                    Case "-1"
                        e.Appearance.BackColor = Color.Red
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    '-----Function For SelectionChanged--------------------------------------------------------------------------------
    Private Sub GV_List_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GV_List.SelectionChanged
        Try
            ' All three buttons are disabled first, so every early exit leaves them off. Only a
            ' single focused data row with an "Α/Α" value reaches Fr_Manage_List_Buttons, which
            ' decides what to enable.
            BTN_Edit_Record.Enabled = False
            BTN_Remove_Record.Enabled = False
            BTN_Recall_Record.Enabled = False

            If GV_List.FocusedRowHandle < 0 OrElse GV_List.GetSelectedRows().Length > 1 Then Exit Sub
            If GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Α/Α")) Is Nothing Then Exit Sub

            Fr_Manage_List_Buttons()

        Catch ex As Exception

        End Try
    End Sub

    '-----Function For Με Προαιρετικό Column που θέλεις να αλλάξεις χρώμα----------------------------------------------- 
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            'Precautions'
            If Not e.Column.Visible Then Exit Sub

            'Επέλεξε όλα τα columns που θέλεις να αλλάξεις χρώμα
            If Not {"Κωδ. Αποθήκης Κίνησης", "Αποθήκη Κίνησης"}.Contains(e.Column.FieldName) Then Exit Sub

            ' A row's warehouse code or name turns orange when it differs from the form's
            ' TXT_Apothikh_Kwd or LUE_Apothikh text. The comparison is by string, so "5" and "05"
            ' count as different.
            Select Case e.Column.FieldName

                'Column StockID'
                Case "Κωδ. Αποθήκης Κίνησης"
                    If e.CellValue.ToString <> TXT_Apothikh_Kwd.Text Then
                        e.Appearance.BackColor = Color.Orange
                    End If

                    'Column StockName'
                Case "Αποθήκη Κίνησης"
                    If e.CellValue.ToString <> LUE_Apothikh.Text Then
                        e.Appearance.BackColor = Color.Orange
                    End If

            End Select

        Catch ex As Exception

        End Try
    End Sub

    'OnCopy Functions
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        Dim Item As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)

        ' The check state is applied to every view in the grid and stored in Copy_Headers_Enabled,
        ' which the next context menu reads for its check mark.
        For i As Integer = 0 To Grid_List.Views.Count - 1
            Dim TMP_GV As GridView = CType(Grid_List.Views(i), GridView)

            If Item.Checked Then
                Copy_Headers_Enabled = True
                TMP_GV.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
            Else
                Copy_Headers_Enabled = False
                TMP_GV.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            End If
        Next
    End Sub
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The clipboard mode is set on each click because both copy items share this one view
        ' option, so a previous choice would otherwise persist.
        GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
        GV_List.CopyToClipboard()

    End Sub
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        'Instruct GC to perform formatted clipboard operations.
        GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
        GV_List.CopyToClipboard()
    End Sub

    ''' <summary>
    ''' These wrappers adapt the menu's EventHandler signature to the parameterless edit, remove and
    ''' recall routines, which double-click and the buttons also use.
    ''' </summary>
    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub
    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub
    Private Sub On_Recall_GV_List(sender As Object, e As EventArgs)
        Fr_Recall_Record_GV_List()
    End Sub

End Class
