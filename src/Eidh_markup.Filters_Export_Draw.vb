' Keeps per-user, per-form saved row filters for the GV_List grid, exports the grid to Excel, Word
' or PDF, and custom-draws some parts of the grid and ribbon. Fr_Load_Row_Filters reloads the
' user's filters into the "Filters" table of TMP_DataSet and binds that table to the lookup.
' LUE_Row_Filter.EditValue holds the selected row's nr01 code, and EditValueChanged copies that
' row's stored expression into GV_List.ActiveFilterString. The save, update, rename and delete
' handlers write to m0_settings_layout_filters, then call Fr_Load_Row_Filters and, except delete,
' select the row again by its code so the filter applies once more.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.Utils.Extensions
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Band
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Eidh_markup
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Φίλτρα Γραμμών"

    ''' <summary>
    ''' Rebuilds the filter list from the database and clears the selection, so it must run after
    ''' every change to the table. Clearing EditValue raises EditValueChanged when a filter was
    ''' selected, which also clears the grid filter.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            ' The Greek aliases are the column names used by the lookup binding below and by every
            ' handler that reads DRV("Όνομα Φίλτρου") or DRV("Filter"), so renaming an alias means
            ' changing all of them. Rows are limited to the current user and to this form's Name,
            ' so each form keeps its own list.
            Dim Filters As String = "SELECT nr01 AS 'Κωδ.', " &
                                    "name AS `Όνομα Φίλτρου`, " &
                                    "Value AS `Filter` " &
                                    "FROM [DEM_DB].m0_settings_layout_filters" &
                                    " WHERE Type = 'Filter' AND User = '" & EscapeSTR(My.Forms.MainForm.Username) & "' AND Form_Name = '" & Me.Name & "'"

            ' A DataSet cannot hold two tables with the same name, so the old "Filters" table is
            ' removed before the fresh one is added.
            If TMP_DataSet.Tables.Contains("Filters") = True Then
                TMP_DataSet.Tables.Remove("Filters")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(Filters, "Filters"))
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates lookup columns in data source order (code, name, filter), so
            ' index 1 below is the name column used for typing searches.
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The filter expression stays in the data source for EditValueChanged to read but is
            ' hidden from the dropdown.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." &
                                vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the chosen code back into its lookup row and applies that row's stored criteria text.
    ''' A null selection removes any grid filter.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim DRV As DataRowView = DirectCast(Me.REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                GV_List.ActiveFilterString = DRV("Filter").ToString()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." &
                                vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the grid's current filter under a name the user types, then selects the new row so it
    ''' is both listed and active.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' ActiveFilterString is an empty string when the grid has no filter, so nothing is
            ' stored in that case.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim fname As New DevExpress.XtraEditors.TextEdit
            Dim fnarg As New DevExpress.XtraEditors.XtraInputBoxArgs With {
                .Caption = "Νέο Φίλτρο",
                .Prompt = "Όνομα Φίλτρου:",
                .Editor = fname,
                .DefaultButtonIndex = 0
            }

            ' XtraInputBox.Show returns Nothing when the dialog is cancelled, which skips the
            ' insert.
            Dim xresult = XtraInputBox.Show(fnarg)
            If xresult IsNot Nothing Then
                ' Names are cut to 50 characters. The cut value is also what the matching loop
                ' compares against, so it matches the stored name.
                xresult = String_Limit(xresult.ToString, 50)

                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (" & vbCrLf &
                                "'" & EscapeSTR(My.Forms.MainForm.Username) & "', " & vbCrLf &
                                "'" & Me.Name & "', " & vbCrLf &
                                "'Filter', " & vbCrLf &
                                "'" & EscapeSTR(xresult.ToString) & "', " & vbCrLf &
                                "'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' The expression is kept before the reload because clearing the lookup during the
                ' reload can clear ActiveFilterString.
                Dim Saved_Filter As String = GV_List.ActiveFilterString
                Call Fr_Load_Row_Filters()

                ' Matching is by name and filter, so an older filter of the same name is not picked.
                Dim DRV As DataRowView = Nothing
                ' The loop keeps the last matching row it sees, so if several rows share this name
                ' and expression, the one enumerated last is selected.
                For Each View_Row As DataRowView In TMP_DataSet.Tables("Filters").DefaultView
                    If View_Row.Item("Όνομα Φίλτρου").ToString = xresult.ToString AndAlso View_Row.Item("Filter").ToString = Saved_Filter Then DRV = View_Row
                Next
                ' Setting the code raises EditValueChanged, which applies the saved expression to
                ' the grid again.
                LUE_Row_Filter.EditValue = CULng(DRV("Κωδ."))
                XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." &
                                vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected filter after the user confirms it by name.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim DRV As DataRowView = DirectCast(Me.REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
            Dim fname As String = DRV("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & fname & "] ?", "Μήνυμα Επιβεβαίωσης",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                ' The grid filter is cleared because the filter it came from no longer exists. The
                ' reload then leaves the lookup empty.
                GV_List.ClearColumnsFilter()
                Call Fr_Load_Row_Filters()

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." &
                                vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the selected filter's stored expression with the grid's current filter. The name
    ''' is kept.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The code is read before the reload, because Fr_Load_Row_Filters sets EditValue to
            ' Nothing.
            Dim CodeValue As String = LUE_Row_Filter.EditValue.ToString()

            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbCrLf &
                            "Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & CodeValue & "'")

            Call Fr_Load_Row_Filters()
            ' Selecting the code again applies the updated expression through EditValueChanged.
            LUE_Row_Filter.EditValue = CULng(CodeValue)

            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.",
                                "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." &
                                vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the stored name of the selected filter. Its code and expression stay the same.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The code is kept here for the same reason as in the update handler: the reload
            ' clears the selection.
            Dim CodeValue As String = LUE_Row_Filter.EditValue.ToString()

            Dim fname As New DevExpress.XtraEditors.TextEdit
            Dim fnarg As New DevExpress.XtraEditors.XtraInputBoxArgs With {
                .Caption = "Μετονομασία Φίλτρου",
                .Prompt = "Νέο Όνομα Φίλτρου:",
                .Editor = fname,
                .DefaultButtonIndex = 0
            }

            Dim xresult = XtraInputBox.Show(fnarg)
            If xresult IsNot Nothing Then
                ' Cut to 50 characters, the same limit used when saving.
                xresult = String_Limit(xresult.ToString, 50)

                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " &
                                "Name = '" & EscapeSTR(xresult.ToString) & "' WHERE nr01 = '" & CodeValue & "'")

                Call Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = CULng(CodeValue)

                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Eξαγωγή"

    ''' <summary>
    ''' Exports the rows and columns GV_List currently shows to .xlsx. Nothing happens when the grid
    ''' has no data source.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLS.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then Exit Sub

            Dim RF As New DevExpress.XtraEditors.XtraSaveFileDialog() With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If RF.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim exop As New XlsxExportOptions()
                exop.SheetName = "Δεδομένα Λίστας"
                GV_List.ExportToXlsx(RF.FileName, exop)
            End If

            ' The success prompt depends on the file being found at the dialog's path, not on the
            ' dialog result.
            If Check_File_Exists(RF.FileName) = True Then
                Dim ANS As DialogResult = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' The path is wrapped in quotes so a path with spaces stays one argument.
                If ANS = System.Windows.Forms.DialogResult.Yes Then Process.Start("""" & RF.FileName & """")
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List to .docx as one file laid out page by page, keeping the grid's row heights.
    ''' </summary>
    Private Sub BTN_Export_DOC_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then Exit Sub

            Dim RF As New DevExpress.XtraEditors.XtraSaveFileDialog() With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If RF.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim exop As New DocxExportOptions() With {.ExportMode = DocxExportMode.SingleFilePageByPage, .KeepRowHeight = True}
                GV_List.ExportToDocx(RF.FileName, exop)
            End If

            ' Uses the same check-then-offer-to-open step as the Excel export.
            If Check_File_Exists(RF.FileName) = True Then
                Dim ANS As DialogResult = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ANS = System.Windows.Forms.DialogResult.Yes Then Process.Start("""" & RF.FileName & """")
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List to PDF with default export options.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then Exit Sub

            Dim RF As New DevExpress.XtraEditors.XtraSaveFileDialog() With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
            If RF.ShowDialog = Windows.Forms.DialogResult.OK Then
                GV_List.ExportToPdf(RF.FileName)
            End If

            ' Uses the same check-then-offer-to-open step as the other exports.
            If Check_File_Exists(RF.FileName) = True Then
                Dim ANS As DialogResult = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ANS = System.Windows.Forms.DialogResult.Yes Then Process.Start("""" & RF.FileName & """")
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

    ' Αφαίρεση κουμπιού απο το popup menu των buttons.
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        ' Any exception is swallowed, so the menu still shows, just unchanged.
        Try
            ' Only one hit-test kind is handled. Menus opened anywhere else are left alone.
            If e.HitInfo.HitTest <> CType(10, RibbonHitTest) Then Exit Sub
            For Each page In e.CustomizationMenu.ItemLinks
                Dim link As BarItemLink = CType(page, BarItemLink)
                ' The item to hide is found by comparing captions with the active bar localizer's
                ' string rather than fixed text, so the match follows the current UI language.
                ' Every other item is set visible.
                link.Visible = link.Caption <> BarLocalizer.Active.GetLocalizedString(CType(24, BarString))
            Next
        Catch ex As Exception

        End Try
    End Sub

#Region "Grid Designs"

    ''' <summary>
    ''' In the customization form, a band with its own header back color is painted in that color,
    ''' so it looks the same there as in the grid. AllowColoring lets the skinned header use the
    ''' custom back color.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If (e.Info.CustomizationForm AndAlso ((Not e.Band Is Nothing) And e.Band.AppearanceHeader.BackColor <> Color.Empty)) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the band header, applied to column headers shown in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If (e.Info.CustomizationForm AndAlso ((Not e.Column Is Nothing) And e.Column.AppearanceHeader.BackColor <> Color.Empty)) Then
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
    ''' Created once and shared by both footer handlers, so no font is made on each paint.
    ''' </summary>
    Private Shared ReadOnly FooterFixFont As New Font("Tahoma", 10, FontStyle.Bold)

    ''' <summary>
    ''' Custom-paints the total footer cell of the "ΜΚ" column only. Every other cell, and a hidden
    ''' "ΜΚ" column, is left to default drawing.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible OrElse Not {"ΜΚ"}.Contains(e.Column.FieldName) Then Exit Sub ' Eδώ αλλάζει το αντίστοιχο footer.

            ' The default cell is drawn first, and the fills below paint over it.
            e.DefaultDraw()
            Dim R As Rectangle = e.Bounds
            ' R is shrunk by one pixel on each side. For bounds 100×20 at (0,0), R is 98×18 at
            ' (1,1), so the blue fill of the full bounds shows as a one-pixel border around the
            ' aquamarine inner area.
            R.Inflate(-1, -1)

            Dim FixFont As Font
            FixFont = FooterFixFont

            ' e.g. define your own footer row appearance. 
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

            ' The Select lets each listed field get its own inner color. It only has a case for
            ' "ΜΚ", which matches the filter above.
            Select Case e.Column.FieldName
                Case "ΜΚ"
                    e.Graphics.FillRectangle(Brushes.Aquamarine, R)
            End Select

            e.Appearance.Font = FixFont
            ' The cell's display text is drawn inside R with the shared bold font, so it sits
            ' within the inner area.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, R)
            ' Handled stops the grid from drawing the cell again over the custom painting.
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same painting as the total footer, applied to the "ΜΚ" cell in group row footers, with a red
    ''' border instead of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible OrElse Not {"ΜΚ"}.Contains(e.Column.FieldName) Then Exit Sub ' Eδώ αλλάζει το αντίστοιχο footer.

            ' Default drawing runs first here too, then the fills paint over it.
            e.DefaultDraw()
            Dim R As Rectangle = e.Bounds
            R.Inflate(-1, -1)

            Dim FixFont As Font
            FixFont = FooterFixFont

            ' e.g. define your own footer row appearance. 
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)

            Select Case e.Column.FieldName
                Case "ΜΚ"
                    e.Graphics.FillRectangle(Brushes.Aquamarine, R)
            End Select

            ' Same shared font and inner-rectangle text drawing as the total footer cell.
            e.Appearance.Font = FixFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, R)
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
