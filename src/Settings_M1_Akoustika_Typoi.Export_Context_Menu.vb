' Handles exporting, copying, the right-click menu and custom drawing for a form whose banded grid
' view GV_List shows a list of records read from the database. Each export handler first checks
' that the view is bound, asks for a target path in a save dialog, writes the file and then offers
' to open it. The row context menu is rebuilt on each right-click. Its copy items use the
' clipboard options, and its record items call the same Fr_Add/Edit/Remove routines used by the
' ribbon button and by double-click. The image column is filled on demand per row and cached in
' Dic_Images by code, and most drawing handlers swallow exceptions so that a failure falls back to
' default drawing.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.Spreadsheet
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.Utils.Extensions
Imports DevExpress.Export
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Drawing.Printing
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraGrid.Localization

Partial Public Class Settings_M1_Akoustika_Typoi
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Export"
    ''' <summary>
    ''' XLSX export. Only when the grid holds more than one view does it show the MessageControl
    ''' dialog. The RDG_Value read later from that control then picks data-aware export for "1" and
    ''' WYSIWYG export for any other value.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        Try
            ' Only an unbound view is rejected here; a bound but empty list passes this check and
            ' is exported as it is.
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The control is created outside the If so that its RDG_Value can still be read after
            ' the save dialog, even when the child-list dialog was skipped.
            Dim mycontrol As MessageControl = New MessageControl()

            '' Show the dialog
            If Grid_List.Views.Count > 1 Then
                ' A separate UserLookAndFeel gives only this dialog the Bezier skin and leaves the
                ' form's own skin unchanged.
                Dim CustomLookAndFeel As UserLookAndFeel = New UserLookAndFeel(Me)
                CustomLookAndFeel.SetSkinStyle(SkinStyle.Bezier)
                If DevExpress.XtraEditors.XtraDialog.Show(CustomLookAndFeel, mycontrol, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                Else
                    ' Cancel, or closing the dialog, stops the export before the save dialog
                    ' appears.
                    Exit Sub
                End If
            End If

            Dim Dialog As New XtraSaveFileDialog
            Dialog.Filter = "Excel Documents (.xlsx)|*.xlsx"
            Dialog.Title = "Αποθήκευση Αρχείου"
            Dialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' The sheet name is fixed, so every export writes its data to a sheet with the
                ' same name.
                Dim xlsxoptions As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}
                If mycontrol.RDG_Value = "1" Then '' Save To Original Format
                    ' DefaultExportType is a static library setting, so the chosen mode also stays
                    ' in effect for any export run later in the process until it is set again.
                    DevExpress.Export.ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = ExportType.WYSIWYG
                    '' Save As Plain Text
                End If
                ' Export goes through the grid control Grid_List rather than through GV_List,
                ' which the DOCX and PDF handlers use.
                Grid_List.ExportToXlsx(Dialog.FileName, xlsxoptions)

                ' The success prompt appears only when Check_File_Exists reports the file;
                ' otherwise the handler ends without any message.
                If Check_File_Exists(Dialog.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in quotes and handed to the shell, which opens it
                        ' with the application associated with .xlsx.
                        System.Diagnostics.Process.Start("""" & Dialog.FileName & """")
                    End If
                End If

            End If

        Catch ex As Exception
            ' Any exception raised from the dialogs through to the export and the file opening
            ' ends up here as a warning box that shows its message.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' DOCX export of GV_List as a single file that keeps row heights. Unlike XLSX, it shows no
    ''' child-list dialog and sets no export mode.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

        Try
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Dialog As New XtraSaveFileDialog
            Dialog.Filter = "Word Documents (.docx)|*.docx"
            Dialog.Title = "Αποθήκευση Αρχείου"
            Dialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim options = New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(Dialog.FileName, options)
                If Check_File_Exists(Dialog.FileName) = True Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        System.Diagnostics.Process.Start("""" & Dialog.FileName & """")
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' PDF export of GV_List with the library's default options; the checks and the open prompt
    ''' follow the same flow as the other two exports.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Dialog As New XtraSaveFileDialog
            Dialog.Filter = "PDF Documents (.pdf)|*.pdf"
            Dialog.Title = "Αποθήκευση Αρχείου"
            Dialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                GV_List.ExportToPdf(Dialog.FileName)
                If Check_File_Exists(Dialog.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        System.Diagnostics.Process.Start("""" & Dialog.FileName & """")
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End Try

    End Sub

#End Region

    '' Remove Captions From Menu 
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        ' When the hit test matches the given RibbonHitTest value, every link in the ribbon
        ' customization menu whose caption equals the given localized BarString is hidden. Because
        ' the match is by caption, it follows the active localizer's language; any error is
        ' ignored and the menu stays as it is.
        Try

            If e.HitInfo.HitTest = CType(10, RibbonHitTest) Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    link.Visible = link.Caption <> BarLocalizer.Active.GetLocalizedString(CType(24, BarString))
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub

    '' Band Header Check Custom Color
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' Applies only to the column customization form. It copies a band's own header back
            ' colour so that the band keeps that colour in the customization list, and
            ' AllowColoring lets that colour be painted over the skin.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    '' Column Header Check Custom Color
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            ' Same rule as for bands: a column header with its own back colour keeps that colour
            ' inside the customization form.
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
        ' These colours apply each time the panel is drawn, whatever the skin.
        e.Appearance.ForeColor = Color.Blue
    End Sub

#Region "RightClick Menu"

    ''' <summary>
    ''' Builds the right-click menu. On a data cell the default items are replaced by copy items
    ''' and, for View_Main only, record actions; on a column header two built-in items are removed
    ''' for View_Main.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Dim View As GridView = TryCast(sender, GridView)

        Try

            '' Row Menu 
            If e.MenuType = GridMenuType.Row Then
                If e.HitInfo.Column IsNot Nothing Then
                    ' Negative row handles (group rows, new-item row) leave here before Clear, so
                    ' those rows keep the default menu.
                    If Not e.HitInfo.RowHandle > -1 Then
                        Exit Sub
                    End If

                    e.Menu.Items.Clear()

                    ' The check state is read from Copy_Headers_Enabled, so the menu shows the
                    ' choice last made with OnHeaders_Enabled_ItemCheck.
                    Dim HeaderEnable As New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck)
                    e.Menu.Items.Add(HeaderEnable)

                    Dim CopyText As New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16)
                    e.Menu.Items.Add(CopyText)

                    Dim CopyFormat As New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16)
                    e.Menu.Items.Add(CopyFormat)

                    ' The branch is chosen by the name of the view that raised the event; a view
                    ' with any other name gets only the header and copy items.
                    Select Case View.Name.ToString
                        Case "View_Main"

                            '' Add Record
                            Dim Record_Add As New DXMenuItem("Προσθήκη Τύπου", AddressOf On_add_GV_List, My.Resources.add_16x16)
                            Record_Add.BeginGroup = True
                            e.Menu.Items.Add(Record_Add)

                            '' Edit Record
                            Dim Record_Edit As New DXMenuItem("Διαχείριση Τύπου", AddressOf On_Edit_GV_List, My.Resources.edit_16x16)
                            e.Menu.Items.Add(Record_Edit)

                            '' Delete Record
                            Dim Record_Remove As New DXMenuItem("Διαγραφή Τύπου", AddressOf On_Remove_GV_List, My.Resources.remove_16x16)
                            ' The delete item is shown but disabled, so Fr_Remove_Record_GV_List
                            ' cannot be reached from this menu.
                            Record_Remove.Enabled = False
                            e.Menu.Items.Add(Record_Remove)

                        Case Else

                    End Select

                End If
            End If

            '' Column Menu 
            If e.MenuType = GridMenuType.Column Then

                Select Case View.Name.ToString
                    Case "View_Main"
                        ' Removes two built-in column-menu items by their GridStringId; every
                        ' other default item stays.
                        e.Menu.Remove(CType(96, GridStringId))
                        e.Menu.Remove(CType(95, GridStringId))

                    Case Else

                End Select

            End If

        Catch ex As Exception
        End Try

    End Sub

    '' Customization Form 
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' The customization form already exists when this event fires, so its colour and title can
        ' be set directly.
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    '' Headers Copy Enabled
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        ' The field and the clipboard option are updated together. The next popup then shows the
        ' same check state, and copies from GV_List include or leave out headers to match.
        If TryCast(sender, DXMenuCheckItem).Checked = True Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    '' Copy Paintext 
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try

            ' Copies from whichever view has focus, which can be a child view, while the header
            ' option is set only on GV_List. If the focused view is not a GridView, view is
            ' Nothing and the error appears in the message box below.
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' ClipboardMode stays set on the view, so later copies, including keyboard copies,
            ' also use plain text until the other menu item changes it.
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            view.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    '' Copy Formated 
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try

            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' Formatted mode keeps the cell formatting in the copied data; like plain text, it
            ' stays set on the view.
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            view.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    '' Add Record 
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        ' Uses the same routine as BTN_Add_Record, so both paths open the same add flow.
        Fr_Add_Record_GV_List()
    End Sub

    '' Edit Record
    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        ' Uses the same routine as double-clicking a row.
        Fr_Edit_Record_GV_List()
    End Sub

    '' Remove Record 
    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

#End Region

    ''' <summary>
    ''' Custom draw for the summary footer of the visible "Κωδ." column only. The cell is framed in
    ''' blue, filled with the column's header back colour and given bold Tahoma 10 text; Handled
    ''' stops the grid from painting over it.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

            ' The default paint runs first and is then covered by the custom fill.
            e.DefaultDraw()
            Dim bounds As Rectangle = e.Bounds
            ' Shrinks the inner area by one pixel on each side: bounds (0,0,100,20) become
            ' (1,1,98,18). Filling the full bounds blue and then this inner area leaves a 1-pixel
            ' blue border.
            bounds.Inflate(-1, -1)

            Using f As New Font("Tahoma", 10, FontStyle.Bold), br As New SolidBrush(e.Column.AppearanceHeader.BackColor)
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(br, bounds)
            e.Appearance.Font = f
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, bounds)
            End Using
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same drawing as the summary footer, but for group row footers and with a red border instead
    ''' of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()
            Dim bounds As Rectangle = e.Bounds
            bounds.Inflate(-1, -1)

            Using f As New Font("Tahoma", 10, FontStyle.Bold), br As New SolidBrush(e.Column.AppearanceHeader.BackColor)
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(br, bounds)
            e.Appearance.Font = f
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, bounds)
            End Using
            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Supplies the unbound "Εικόνα" column. It reads the row's "Κωδ." value and loads the picture
    ''' from m1_akoustika_typoi once per code into Dic_Images, then returns the cached image.
    ''' </summary>
    Private Sub GV_List_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GV_List.CustomUnboundColumnData
        If New String() {"Εικόνα"}.Contains(e.Column.FieldName) Then

            If e.IsGetData Then
                Try

                    ' This reads the list-source row, so the result does not depend on sorting or
                    ' filtering. A Nothing cell value makes ToString throw, and the error box
                    ' below is shown.
                    Dim nr01 As String = GV_List.GetListSourceRowCellValue(e.ListSourceRowIndex, "Κωδ.").ToString()
                    If Not Dic_Images.ContainsKey(nr01) Then
                        ' Doubles backslashes and single quotes before the code is placed inside
                        ' the SQL literal: O'Neil becomes O''Neil and a\b becomes a\\b. LIMIT 1
                        ' takes the first matching row.
                        Dim nr01_Sql As String = nr01.Replace("\", "\\").Replace("'", "''")
                        Dim PIC = Load_Image_From_Gallery(RETURN_SINGLE_VALUE_LONG("SELECT Picture FROM [DEM_DB].m1_akoustika_typoi WHERE nr01 = '" & nr01_Sql & "' LIMIT 1"))
                        ' Nothing is cached when no image comes back, so such codes run the query
                        ' again each time the cell is requested, and their value stays empty.
                        If PIC IsNot Nothing Then
                            Dic_Images.Add(nr01, Image.FromStream(PIC))
                        End If
                    End If

                    If Dic_Images.ContainsKey(nr01) Then
                        e.Value = Dic_Images(nr01)
                    End If

                Catch ex As Exception
                    XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GV_List_CustomUnboundColumnData): " & ControlChars.NewLine & ex.Message, "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                End Try
            End If

        End If
    End Sub

    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try

            ' The mouse position comes from the event args. If they are not DXMouseEventArgs, the
            ' resulting exception is swallowed and nothing happens.
            Dim dxMouse As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)

            '' Perform GridView HitTest in response to DoubleClick
            Dim info As GridHitInfo = TryCast(sender, GridView).CalcHitInfo(dxMouse.Location)

            '' Check whether a DoubleClick is performed within a Row Unit Area
            If info.InRow OrElse info.InRowCell Then

                ' Only double-clicks on a row or cell open editing; headers, footers and empty
                ' space are ignored.
                Fr_Edit_Record_GV_List()

            End If

        Catch ex As Exception
        End Try
    End Sub

#Region "RowCellCustomDraw"
    ''' <summary>
    ''' Colours a visible cell of the "Περιγραφή Είδους Τιμολόγησης" column red when its text is
    ''' exactly "[Δεν Βρέθηκε]". Only that cell changes, not the whole row.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try

            If e.RowHandle < 0 Then Exit Sub '' Ignore newItemRow 
            If e.Column.Visible = False Then Exit Sub
            If New String() {"Περιγραφή Είδους Τιμολόγησης"}.Contains(e.Column.FieldName) Then
                ' A Nothing cell value throws here; the exception is swallowed and the cell keeps
                ' its default look.
                If e.CellValue.ToString() = "[Δεν Βρέθηκε]" Then '' Red Row Color 
                    e.Appearance.BackColor = Color.Red
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The ribbon button calls the same routine as the context-menu add item.
    ''' </summary>
    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub

End Class
