' Handles the employee list form's grid and ribbon events: exporting the list to XLSX, DOCX or
' PDF, custom context menus, custom header, filter-panel and footer painting, clipboard copying
' and adding or editing employees. Each export guards against a missing data source, asks for a
' target file on the desktop, writes it and then offers to open it. Adding an employee runs a
' modal dialog, re-queries only the new row into the temporary table "View_Main_Edited_Rows" of
' TMP_DataSet, copies it into "View_Main" and then focuses it in GV_List. The Copy_Headers_Enabled
' flag is shared between the header check item and the row menu that is rebuilt on every
' right-click.
Imports DevExpress.Export
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting

Partial Public Class Ergazomenoi
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Template Private Parameters ( MAIN LIST ) "

    ' Parameters x DataSets

    ' Parameters ( For Copy )

    ' Parameters ( Templates )
#End Region

#Region " Template Export Data "
    ''' <summary>
    ''' Exports the whole grid control to XLSX. When the grid holds more than one view, a
    ''' MessageControl prompt is shown first. Cancel aborts the export, and its RDG_Value picks
    ''' DataAware ("1") or WYSIWYG mode. Every failure is caught and shown as a warning instead of
    ''' being raised.
    ''' </summary>
    Sub BTN_Export_XLS_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' If we have subview we will show radio buttons so we give the option to choose .
            Dim MSG = New MessageControl()
            ' A view count above one means detail views exist, so only then is the mode choice
            ' offered. With a single view the prompt is skipped and RDG_Value keeps the control's
            ' own initial value.
            If Grid_List.Views.Count > 1 Then
                Dim lf = New UserLookAndFeel(Me)
                lf.SetSkinStyle(SkinStyle.Bezier)

                If DevExpress.XtraEditors.XtraDialog.Show(lf, MSG, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                    ' Just NOOOOOOP[ . ]
                Else
                    Exit Sub
                End If
            End If

            Dim EXPORT_XLS As New XtraSaveFileDialog
            EXPORT_XLS.Filter = "Excel Documents (.xlsx)|*.xlsx"
            EXPORT_XLS.Title = "Αποθήκευση Αρχείου"
            EXPORT_XLS.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' Export runs whenever a file was chosen. The option picked in the subview prompt only
            ' sets the export mode below.
            If EXPORT_XLS.ShowDialog = DialogResult.OK Then
                Dim options As New XlsxExportOptions With {
                            .SheetName = "Δεδομένα Λίστας"
                        }
                ' PrintDetails is set on GV_List and left on afterwards, so detail rows are
                ' included in this and any later export of the view.
                GV_List.OptionsPrint.PrintDetails = True
                ' ExportSettings.DefaultExportType is a static DevExpress setting, so the mode
                ' chosen here also stays in force for later exports anywhere in the application.
                If MSG.RDG_Value = "1" Then
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If

                ' The export goes through Grid_List, the control, rather than GV_List, so that the
                ' chosen export mode and the detail views apply to the whole grid.
                Grid_List.ExportToXlsx(EXPORT_XLS.FileName, options)

                ' The open prompt appears only if Check_File_Exists confirms the file was written.
                ' Process.Start then opens the quoted path with the program associated with its
                ' extension.
                If Check_File_Exists(EXPORT_XLS.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        System.Diagnostics.Process.Start("""" & EXPORT_XLS.FileName & """")
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " + ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the GV_List view to one DOCX file, keeping on-screen row heights. There is no
    ''' detail-view prompt here, and errors are caught and shown as a warning.
    ''' </summary>
    Sub BTN_Export_DOCX_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim EXPORT_DOCX As New XtraSaveFileDialog
            EXPORT_DOCX.Filter = "Word Documents (.docx)|*.docx"
            EXPORT_DOCX.Title = "Αποθήκευση Αρχείου"
            EXPORT_DOCX.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If EXPORT_DOCX.ShowDialog = DialogResult.OK Then
                Dim options As New DocxExportOptions With {
                        .ExportMode = DocxExportMode.SingleFile,
                        .KeepRowHeight = True
                        }

                GV_List.ExportToDocx(EXPORT_DOCX.FileName, options)

                If Check_File_Exists(EXPORT_DOCX.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        System.Diagnostics.Process.Start("""" & EXPORT_DOCX.FileName & """")
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " + ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the GV_List view to PDF with the library's default options, following the same
    ''' guard, save dialog and open prompt as the other exports.
    ''' </summary>
    Sub BTN_Export_PDF_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim EXPORT_PDF As New XtraSaveFileDialog
            EXPORT_PDF.Filter = "PDF Documents (.pdf)|*.pdf"
            EXPORT_PDF.Title = "Αποθήκευση Αρχείου"
            EXPORT_PDF.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If EXPORT_PDF.ShowDialog = DialogResult.OK Then

                GV_List.ExportToPdf(EXPORT_PDF.FileName)

                If Check_File_Exists(EXPORT_PDF.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        System.Diagnostics.Process.Start("""" & EXPORT_PDF.FileName & """")
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " + ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' On a right-click over the ribbon's quick access toolbar, hides the menu entry whose caption
    ''' equals the active localizer's "Customize Quick Access Toolbar" string. Comparing against the
    ''' localized text makes this work under any UI language, and all other entries stay visible.
    ''' Errors are swallowed.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If (e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.Toolbar) Then
                For Each item As BarItemLink In e.CustomizationMenu.ItemLinks
                    item.Visible = (item.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.CustomizeQuickAccessToolbar))
                Next
            End If
        Catch ex As Exception
            ' NOOOP[ . ]
        End Try
    End Sub

    ''' <summary>
    ''' Colours a band header with the band's own header BackColor only while it is drawn inside the
    ''' customization form. Bands without an explicit colour (Color.Empty) keep the skin's look.
    ''' AllowColoring lets the skin painter use the copied colour.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        'SHOW ME MY BAND COLOR
        Try
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
            ' NOOOP[ . ]
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as for bands, applied to column headers in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
            ' NOOOP[ . ]
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' The local GV_List cast from sender shadows the form's field, so the Name checks below refer
    ''' to whichever view raised the event, including a detail view. Row menus are replaced
    ''' entirely, and column menus lose four standard items.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim GV_List As GridView = TryCast(sender, GridView)

        Try


            If e.MenuType = GridMenuType.Row Then
                ' The menu is rebuilt only for a click on a cell of a data row. Group rows and
                ' special rows have negative handles, so right-clicking them leaves the standard
                ' menu untouched.
                If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                    e.Menu.Items.Clear()
                    ' The check item starts from Copy_Headers_Enabled, so the header choice
                    ' survives the menu being cleared and rebuilt on every right-click.
                    e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))

                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                    ' The add, edit, remove and financial card entries appear only for a view
                    ' named "View_Main". Any other view gets just the header toggle and the two
                    ' copy entries.
                    Select Case GV_List.Name.ToString
                        Case "View_Main"
                            e.Menu.Items.Add(New DXMenuItem("Προσθήκη Εργαζόμενου", AddressOf On_add_GV_List, My.Resources.add_16x16) With {
                                                .BeginGroup = True})
                            e.Menu.Items.Add(New DXMenuItem("Διαχείριση Εργαζόμενου", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                            e.Menu.Items.Add(New DXMenuItem("Διαγραφή Εργαζόμενου", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))
                            e.Menu.Items.Add(New DXMenuItem("Οικονομική Καρτέλα Εργαζόμενου", AddressOf On_Oikonomikh_Kartela, My.Resources.currency_16x16) With {
                                                .BeginGroup = True})
                    End Select

                End If
            ElseIf e.MenuType = GridMenuType.Column Then
                ' Column menu items are removed only when the view's Name is "GV_List". Other
                ' views keep the full standard column menu.
                Select Case GV_List.Name.ToString
                    Case "GV_List"
                        e.Menu.Remove(GridStringId.MenuColumnFindFilterShowEmpty)
                        e.Menu.Remove(GridStringId.MenuColumnFilterEditor)
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                        e.Menu.Remove(GridStringId.MenuColumnGroupByThisColumn)
                End Select
            End If

        Catch ex As Exception
            ' NOOOP[ . ]
        End Try
    End Sub

    ''' <summary>
    ''' Restyles the column customization form each time it opens: a light yellow background and a
    ''' Greek title. The cast assumes the form is an XtraForm.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        CType(GV_List.CustomizationForm, XtraForm).BackColor = Color.LightYellow
        CType(GV_List.CustomizationForm, XtraForm).Text = "Διαχείριση Στηλών" 'Title
    End Sub

    ''' <summary>
    ''' Repaints the summary footer only for visible columns whose FieldName is one of the four
    ''' listed. All other footers keep default painting. DefaultDraw runs first, then the cell is
    ''' overdrawn with a blue border and bold Tahoma text. Handled = True stops the grid from
    ''' painting it again.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            If e.Column.Visible = False Then
                Exit Sub
            End If
            If Not {"Κωδ.", "Μισθοί", "Πληρωμές", "Υπόλοιπο Προς Πληρωμή"}.Contains(e.Column.FieldName) Then
                Exit Sub
            End If

            e.DefaultDraw()

            ' Narrow the footer cell rectangle a bit.
            Dim r As Rectangle = e.Bounds
            ' Inflate(-1, -1) shrinks the rectangle by one pixel on each side. For example, 100x20
            ' bounds give a 98x18 inner area, so the blue fill of the full bounds shows as a
            ' one-pixel border.
            r.Inflate(-1, -1)

            ' This font style will be applied to the cell.
            Using f As Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)

                ' This code fills the footer cell rectangle with the Blue brush.
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

                ' Here, the inner area is filled with the column header's background color.
                e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)

                e.Appearance.Font = f
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using

            e.Handled = True
        Catch ex As Exception
            ' NOOOP[ . ]
        End Try
    End Sub

    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try

        Catch ex As Exception
            ' NOOOP[ . ]
        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit form on a double-click that lands on a row or one of its cells. Clicks on
    ''' headers, footers or empty space do nothing. The mouse position comes from the
    ''' DXMouseEventArgs that DevExpress passes with the event.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim Mouse_Pos As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim hInfo As GridHitInfo = TryCast(sender, GridView).CalcHitInfo(Mouse_Pos.Location)
            If hInfo.InRow OrElse hInfo.InRowCell Then

                Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception
            ' NOOOP[ . ]
        End Try
    End Sub


    ''' <summary>
    ''' Blanks the display text of the "Ημ. Απόλυσης" column when its value's text equals the
    ''' literal date string below. The underlying value is unchanged, so sorting and filtering still
    ''' see it. Nothing values and all other columns are left alone.
    ''' </summary>
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try
            If Not {"Ημ. Απόλυσης"}.Contains(e.Column.FieldName) Then Exit Sub
            If e.Value Is Nothing Then Exit Sub

            Select Case e.Column.FieldName
                Case "Ημ. Απόλυσης"
                    ' The match is on ToString output, so it relies on the current culture
                    ' formatting the date exactly as written here, including the Greek AM marker.
                    If e.Value.ToString = "1/1/0100 12:00:00 πμ" Then
                        e.DisplayText = ""
                    End If
                Case Else

            End Select

        Catch ex As Exception
            ' NOOOP[ . ]
        End Try
    End Sub
#Region " ITEM EVENTS ( Copy ) "
    ''' <summary>
    ''' Reads the check item's new state, stores it in Copy_Headers_Enabled for the next menu
    ''' rebuild and applies it to GV_List's CopyColumnHeaders option. A focused detail view keeps
    ''' its own header setting.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        Dim Selected_Item As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If Selected_Item.Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.[True]
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.[False]
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected rows of the focused view, which can be a detail view, as plain text. The
    ''' clipboard mode is set just before each copy because the formatted copy changes the same
    ''' option.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain copy, but in Formatted mode, so the clipboard receives the display
    ''' formatting as well as the text.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region " MENU ITEM EVENTS ( MAIN LIST ) "
    ''' <summary>
    ''' The context-menu handlers only forward to the shared Fr_ routines, so the menu, the toolbar
    ''' and the double-click all run the same add, edit, remove and financial card logic.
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
    Private Sub On_Oikonomikh_Kartela(ByVal sender As Object, ByVal e As EventArgs)
        Fr_Oikonomikh_Kartela()
    End Sub
#End Region

#Region " TOOLBAR ITEM EVENTS ( MAIN LIST ) "
    Private Sub BTN_Add_Record_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Opens the add/edit dialog in add mode (Do_Edit = False) and merges the new employee into the
    ''' list without reloading it. The Finally block disposes the dialog on every path, including
    ''' Cancel and errors.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            Ergazomenoi_Add_Edit.Do_Edit = False
            Dim Result As DialogResult = Ergazomenoi_Add_Edit.ShowDialog()

            If Result = DialogResult.OK Then
                ' A Last_Inserted_ID of zero or less means nothing was inserted, so no search or
                ' merge takes place even after OK.
                If Ergazomenoi_Add_Edit.Last_Inserted_ID > 0 Then
                    Dim Last_Inserted_ID As Integer = Ergazomenoi_Add_Edit.Last_Inserted_ID
                    Dim Row_Handle As Integer = -1

                    ' Search . .
                    Fr_Search_After_Add_Edit_GV_List(Last_Inserted_ID)

                    ' Import Rows to Main Dataset
                    For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' ImportRow copies each fetched row, with its values and row state, into
                        ' View_Main. Normally the WHERE on the id yields one row.
                        TMP_DataSet.Tables("View_Main").ImportRow(row)
                    Next

                    ' Locate New Row
                    Row_Handle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Last_Inserted_ID.ToString)
                    If Row_Handle >= 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(Row_Handle)
                        GV_List.FocusedRowHandle = Row_Handle
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbCrLf & "Σφάλμα:  " + ex.Message & " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Ergazomenoi_Add_Edit.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the Query_GV_List template for a single employee. The WHERE placeholder becomes a
    ''' filter on nr01 (e.g. ID 57 gives "WHERE m0_ergazomenoi.nr01 = 57"), and the HAVING, GROUP
    ''' and ORDER placeholders are emptied.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ByVal ID As Integer)
        Dim Query As String = Query_GV_List

        Query = Query.Replace("[%%WHERE%%]", "WHERE m0_ergazomenoi.nr01 = " & ID)
        Query = Query.Replace("[%%HAVING%%]", "")
        Query = Query.Replace("[%%GROUP%%]", "")
        Query = Query.Replace("[%%ORDER%%]", "")

        ' The previous result table is removed first because a DataSet rejects a second table with
        ' the same name.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(Query, "View_Main_Edited_Rows"))
    End Sub
    ''' <summary>
    ''' Toolbar edit button, forwarding to the same edit routine used by the context menu and the
    ''' double-click.
    ''' </summary>
    Private Sub BTN_Edit_Record_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub
#End Region

End Class
