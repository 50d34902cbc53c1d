' Handles the events of an image gallery form that shows the same records in two DevExpress grid
' views: GV_List as a table and GV_Layout as cards. Both views fill their unbound "Εικόνα" column
' on demand from the shared Dic_Images cache. The cache is keyed by the "Κωδ." value as a string,
' so each image is read from the database only the first time either view asks for it. Filter and
' find-panel text are mirrored between the views, and a left click on a card image opens a
' separate viewer window. Add and edit go through the Image_Gallery_Add_Edit dialog. Afterwards
' only the affected row is fetched again into TMP_DataSet and merged into its "View_Main" table,
' instead of reloading the whole list.
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Layout
Imports MySql.Data.MySqlClient

Partial Public Class Image_Gallery
    Inherits DevExpress.XtraEditors.XtraForm

    '----------------- DECLARATIONS -----------------
    Private ReadOnly Footer_Font As New Font("Tahoma", 10.0F, FontStyle.Bold)

    ''' <summary>
    ''' Frees an icon handle made by Bitmap.GetHicon. Open_Form_To_Show_Image calls it when a viewer
    ''' form is disposed, because Icon.FromHandle does not take ownership of the handle it wraps.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Private Shared Function DestroyIcon(hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Footer_Font is created once with the form and shared by both footer draw handlers, so it is
    ''' disposed only when the form itself is disposed, not after each paint.
    ''' </summary>
    Private Sub Release_Footer_Font(sender As Object, e As EventArgs) Handles Me.Disposed
        Footer_Font.Dispose()
    End Sub

    '------------------------------------------ START GRID LIST ------------------------------------
    '------------------------------------------ START GRID LIST ------------------------------------
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) _
        Handles GV_List.CustomDrawFooterCell

        ' Custom-draws the total footer cell of the "Κωδ." column. The grid paints its default
        ' cell first. The whole bounds are then filled blue, and an area inset by one pixel is
        ' refilled with the column header's back colour, leaving a one-pixel blue frame. Finally
        ' the display text is drawn again in bold Tahoma 10. For bounds of 120×22 at (0,0),
        ' ItemRect becomes (1,1,118,20).
        Try
            If Not e.Column.Visible Then Exit Sub
            ' Every other column keeps the grid's default footer drawing.
            If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

            ' Draw the default footer cell first.
            e.DefaultDraw()

            ' Get cell bounds with a padding of one pixel.
            Dim ItemRect As Rectangle = e.Bounds
            ' A negative Inflate shrinks each side, so width and height each lose two pixels in
            ' total.
            ItemRect.Inflate(-1, -1)

            ' Use the required font
            Dim drawFont As Font = Footer_Font

            ' Clear the whole cell rectangle
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Using Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Back_Brush,
                                         ItemRect)
            End Using

            ' Set the required font for the text draw
            e.Appearance.Font = drawFont

            ' Draw the cell text
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, ItemRect)
            ' Handled = True stops the grid from painting its own footer over the custom drawing.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same drawing as the total footer above to the "Κωδ." cells of the group footers
    ''' shown under each group of rows.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) _
        Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

            ' Draw the default footer cell first.
            e.DefaultDraw()

            ' Get cell bounds with a padding of one pixel.
            Dim ItemRect As Rectangle = e.Bounds
            ItemRect.Inflate(-1, -1)

            ' Use the required font
            Dim drawFont As Font = Footer_Font

            ' Clear the whole cell rectangle
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Using Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Back_Brush,
                                         ItemRect)
            End Using

            ' Set the required font for the text draw
            e.Appearance.Font = drawFont

            ' Draw the cell text
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, ItemRect)
            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit dialog when a data row is double-clicked.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim Mouse_EventArgs As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)

            Dim View As GridView = TryCast(sender, GridView)
            ' CalcHitInfo maps the click point to a grid element. Clicks on headers, footers or
            ' empty space fail the check below and are ignored.
            Dim hi As GridHitInfo = View.CalcHitInfo(Mouse_EventArgs.Location)

            'Abort if not clicked over data cell.
            If Not (hi.InRow OrElse hi.InRowCell) Then Exit Sub

            Fr_Edit_Record_GV_List() 'Edit 

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Supplies the "Εικόνα" unbound column of the table view. The row's "Κωδ." value becomes a
    ''' string key into Dic_Images, and a missing image is loaded once through
    ''' Mod_Functions.Load_Image_From_Gallery. The cached Image is then returned as the cell value.
    ''' When no image comes back, e.Value is left unset and the cell stays empty.
    ''' </summary>
    Private Sub GV_List_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) _
        Handles GV_List.CustomUnboundColumnData

        If Not {"Εικόνα"}.Contains(e.Column.FieldName) Then Exit Sub

        ' When IsGetData is False the grid is pushing a value back into the column; nothing is
        ' stored for it, so those calls end here.
        If Not e.IsGetData Then Exit Sub

        Try
            Dim ID As String = GV_List.GetListSourceRowCellValue(e.ListSourceRowIndex, "Κωδ.").ToString

            ''''''''''''''''''''''''''''''''''''''
            'Read Images from Server Database
            ''''''''''''''''''''''''''''''''''''''
            If Not Dic_Images.ContainsKey(ID) Then

                ' CInt needs a numeric code; a non-numeric key throws and is reported by the catch
                ' below.
                Dim ms As IO.MemoryStream = Mod_Functions.Load_Image_From_Gallery(CInt(ID))
                If ms IsNot Nothing Then
                    ' The stream is not disposed. GDI+ needs the source stream of an image built
                    ' by FromStream for as long as the image is used.
                    Dim READ_Image As Image = Image.FromStream(ms)
                    Dic_Images.Add(ID, READ_Image)
                End If

            End If

            ' Checked again because the load above may have added nothing.
            If Dic_Images.ContainsKey(ID) Then
                e.Value = Dic_Images.Item(ID)
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GV_List_CustomUnboundColumnData): " & vbNewLine & ex.Message,
                   "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    ''' <summary>
    ''' Copies the table view's filter to the card view, so both show the same subset of records.
    ''' </summary>
    Private Sub GV_List_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GV_List.ColumnFilterChanged
        Try
            GV_Layout.ActiveFilterString = GV_List.ActiveFilterString
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                "Μη Αναμενόμενο Σφάλμα (GV_List_ColumnFilterChanged)." & vbNewLine & "Σφάλμα: " & ex.Message &
                " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GV_List_ParseFindPanelText(sender As Object, e As DevExpress.Data.ParseFindPanelTextEventArgs) _
        Handles GV_List.ParseFindPanelText
        Try
            ' Find text flows from the table to the cards only while Chk_List is checked.
            ' GV_Layout_ParseFindPanelText does the reverse under Chk_Tables.
            If Chk_List.Checked Then GV_Layout.FindFilterText = GV_List.FindFilterText
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                "Μη Αναμενόμενο Σφάλμα (GV_List_ParseFindPanelText)." & vbNewLine & "Σφάλμα: " & ex.Message &
                " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GV_List_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles GV_List.RowCellClick
    End Sub
    '------------------------------------------ END GRID LIST --------------------------------------
    '------------------------------------------ END GRID LIST --------------------------------------

    '------------------------------------------ START LAYOUT ---------------------------------------
    '------------------------------------------ START LAYOUT ---------------------------------------
    Private Sub GV_Layout_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) _
        Handles GV_Layout.CustomUnboundColumnData

        '''''''''''''''''''''''''''''''''''''''''''''''''
        ' If the picture is already a part of the record,
        ' disable it's loading from the database to save
        ' the network traffic.
        '''''''''''''''''''''''''''''''''''''''''''''''''
        If Not {"Εικόνα"}.Contains(e.Column.FieldName) Then Exit Sub
        If Not e.IsGetData Then Exit Sub

        Try
            ' Shares Dic_Images with GV_List_CustomUnboundColumnData, so an image loaded by either
            ' view is reused by the other. Here the image is loaded by a direct SELECT of the Pic
            ' column matched on nr01. The key is passed through MySqlHelper.EscapeString before
            ' being placed inside the quoted literal.
            Dim ID As String = GV_Layout.GetListSourceRowCellValue(e.ListSourceRowIndex, "Κωδ.").ToString

            ''''''''''''''''''''''''''''''''''''''''
            ' Read and save in Dictionary if not exist
            ' Ανάγνωση εικόνων και αποθήκευση στο Dictionary αν δεν υπάρχει το item για το ID.
            ''''''''''''''''''''''''''''''''''''''''
            If Not Dic_Images.ContainsKey(ID) Then
                'Read Image Stream from Databank
                '-----------------------------------
                Using ms1 As New System.IO.MemoryStream(Mod_SQL_Functions.RETURN_IMAGE_STREAM("SELECT Pic FROM [DEM_DB].m0_image_gallery WHERE nr01 = '" & MySqlHelper.EscapeString(ID) & "' LIMIT 1"))
                    Using Src_Image As Image = Image.FromStream(ms1)
                        ' Copying into a new Bitmap detaches the cached image from ms1. The Using
                        ' blocks can then dispose the stream and the source image while the copy
                        ' stays valid.
                        Dim READ_Image As Image = New Bitmap(Src_Image)

                        Dic_Images.Add(ID, READ_Image)
                    End Using
                End Using
            End If
            e.Value = Dic_Images.Item(ID)

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(
                "Μη Αναμενόμενο Σφάλμα (GV_Layout_CustomUnboundColumnData)." & vbNewLine & "Σφάλμα: " & ex.Message &
                " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GV_Layout_ParseFindPanelText(sender As Object, e As DevExpress.Data.ParseFindPanelTextEventArgs) _
        Handles GV_Layout.ParseFindPanelText
        Try
            ' Find text flows from the cards to the table only while Chk_Tables is checked.
            If Chk_Tables.Checked Then GV_List.FindFilterText = GV_Layout.FindFilterText
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(
                "Μη Αναμενόμενο Σφάλμα (GV_List_ParseFindPanelText)." & vbNewLine & "Σφάλμα: " & ex.Message &
                " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Opens the full-size viewer when a card's image field is left-clicked. The field is matched
    ''' by its caption, not its field name.
    ''' </summary>
    Private Sub GV_Layout_FieldValueClick(sender As Object, e As DevExpress.XtraGrid.Views.Layout.Events.FieldValueClickEventArgs) Handles GV_Layout.FieldValueClick
        Try
            'Abort if left mouse button not pressed.
            If e.Button <> MouseButtons.Left Then Exit Sub
            ' A click that is not on a field carries no column.
            If e.Column Is Nothing Then Exit Sub
            'Abort if not clicked over the image field.
            If e.Column.Caption.ToString() <> "Εικόνα" Then Exit Sub

            Dim ID As String = GV_Layout.GetRowCellValue(e.RowHandle, "Κωδ.").ToString
            ' The lookup relies on the image having been cached by
            ' GV_Layout_CustomUnboundColumnData when the card was drawn; an unknown key ends in
            ' the catch below.
            If Not Dic_Images.Item(ID) Is Nothing Then
                Open_Form_To_Show_Image(Dic_Images.Item(ID), GV_Layout.GetRowCellValue(e.RowHandle, "Περιγραφή").ToString())
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_RowCellClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Open a new form to display the selected Image with original size.
    ''' </summary>
    ''' <param name="New_Image">Image to display</param>
    ''' <param name="New_Image_Name">Title of the form</param>
    Private Sub Open_Form_To_Show_Image(New_Image As Image, New_Image_Name As String)
        ' The window is shown with Show, not ShowDialog, so several viewers can stay open beside
        ' the gallery. Its outer size is set to the image's pixel size, and Zoom mode rescales the
        ' picture to fit whenever the window is resized.
        Try

            '''''''''''''''''''''''''
            ' DevExpress.XtraEditors
            Dim pictureEdit1 As New DevExpress.XtraEditors.PictureEdit With {.Image = New_Image, .Dock = DockStyle.Fill}
            ' GetHicon allocates an unmanaged icon handle, which the Disposed handler added below
            ' releases.
            Dim hIcon As IntPtr = My.Resources.insertimage_16x16.GetHicon
            Dim fm As New Form With {.Icon = System.Drawing.Icon.FromHandle(hIcon), .Text = New_Image_Name, .Width = pictureEdit1.Image.Width, .Height = pictureEdit1.Image.Height}
            ' user32 exists only on Windows (under Mono the call throws), so elsewhere the handle stays.
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then AddHandler fm.Disposed, Sub(s As Object, ev As EventArgs) DestroyIcon(hIcon)
            pictureEdit1.Properties.SizeMode = PictureSizeMode.Zoom
            fm.Controls.Add(pictureEdit1)
            fm.Width = pictureEdit1.Image.Width
            fm.Height = pictureEdit1.Image.Height
            fm.Show()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                "Μη Αναμενόμενο Σφάλμα (Open_Form_To_Show_Image)." & vbNewLine & "Σφάλμα: " & ex.Message &
                " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '------------------------------------------ END LAYOUT -----------------------------------------
    '------------------------------------------ END LAYOUT -----------------------------------------

    '------------------------------------------ COMMON_SEARCH -------------------------------------
    '------------------------------------------ COMMON_SEARCH -------------------------------------

    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        ' Keeps the Copy_Headers_Enabled flag and GV_List's clipboard header option in step with
        ' the check state of the menu item that raised the event. The sender is expected to be a
        ' DXMenuCheckItem.
        If TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True

        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' The clipboard mode is set just before each copy. This way the plain-text and
            ' formatted commands share one view setting without either leaving it wrong for the
            ' other.
            Dim gv As GridView = TryCast(Grid_List.FocusedView, GridView)
            gv.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            gv.CopyToClipboard()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim gv As GridView = TryCast(Grid_List.FocusedView, GridView)
            gv.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            gv.CopyToClipboard()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '------------------------------------------ ADD_EDIT_REMOVE -----------------------------------
    '------------------------------------------ ADD_EDIT_REMOVE -----------------------------------
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        ' The context-menu entries and the toolbar buttons call the same three routines, so both
        ' paths behave alike.
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Adds a record through the dialog, then shows it without reloading the list. The new ID is
    ''' fetched into "View_Main_Edited_Rows" and imported into "View_Main". It is then located in
    ''' GV_List by its "Κωδ." display text and made the only selected and focused row.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            Dim Last_Inserted_ID As Integer
            Dim GV_List_RowHandler As Integer

            ' Do_Edit = False puts the shared dialog in add mode.
            Image_Gallery_Add_Edit.Do_Edit = False 'Αρχικοποίηση για να δείξω ότι είναι ADD

            ' Requiring Last_Inserted_ID > 0 skips the refresh when the dialog closes with OK but
            ' reports no saved row.
            If Image_Gallery_Add_Edit.ShowDialog() = DialogResult.OK AndAlso Image_Gallery_Add_Edit.Last_Inserted_ID > 0 Then
                Last_Inserted_ID = Image_Gallery_Add_Edit.Last_Inserted_ID
                GV_List_RowHandler = -1
                Fr_Search_After_Add_Edit_GV_List(Last_Inserted_ID)

                'Γεμίζει το TMP_DataSet.Tables("View_Main") με τα μοναδικά Edited rows του TMP_DataSet.Tables("View_Main_Edited_Rows")
                '-------------------------------------------------------------------------------------------------------------------
                For Each r As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' ImportRow appends a copy of each fetched row to View_Main; normally there is
                    ' one row, since the query is limited to the new ID.
                    TMP_DataSet.Tables("View_Main").ImportRow(r)
                Next

                'Find + αντιστοίχιση DataTable row με GV_List.GetRowHandle
                '---------------------------------------------------------
                GV_List_RowHandler = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Last_Inserted_ID.ToString)

                ' LocateByDisplayText compares text, so ID 57 is searched as "57" from row 0. It
                ' returns a negative handle when no row shows that value, for example when the
                ' active filter hides it. In that case the current selection is left alone.
                If GV_List_RowHandler >= 0 Then
                    GV_List.ClearSelection()
                    GV_List.SelectRow(GV_List_RowHandler)
                    GV_List.FocusedRowHandle = GV_List_RowHandler
                End If
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & Chr(13) & Chr(10) & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after every outcome, including cancel and errors.
            Image_Gallery_Add_Edit.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the placeholders in Query_GV_List to fetch just one record. For ID 57, the [%%WHERE%%]
    ''' marker becomes "WHERE Images.nr01 = 57" and the HAVING, GROUP and ORDER markers are removed.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)
        Dim Sql_Query_To_Execute As String = Query_GV_List
        Sql_Query_To_Execute = Sql_Query_To_Execute.Replace("[%%WHERE%%]", "WHERE Images.nr01 = " & ID)
        Sql_Query_To_Execute = Sql_Query_To_Execute.Replace("[%%HAVING%%]", "")
        Sql_Query_To_Execute = Sql_Query_To_Execute.Replace("[%%GROUP%%]", "")
        Sql_Query_To_Execute = Sql_Query_To_Execute.Replace("[%%ORDER%%]", "")
        '''''''''''''''''''
        ' To Add το select query στο new dataset 
        '''''''''''''''''''
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        ' The old table is removed first because DataTableCollection.Add throws on a duplicate
        ' name, and both callers read the result under this fixed name.
        TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Sql_Query_To_Execute, "View_Main_Edited_Rows"))

    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Edits the focused record. It checks that a record is focused, locks it through
    ''' Mod_SQL_Functions and opens the dialog in edit mode. After OK it fetches the row again and
    ''' overwrites the matching View_Main rows. The lock is released in Finally.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        Dim GV_List_RowHandler As Integer
        Dim Selected_ID As Integer = -1
        Try
            ' The checks short-circuit in order, so the "Κωδ." cell is read only once a focused
            ' row with a non-negative handle exists.
            If (Query_GV_List = "") OrElse (GV_List.RowCount < 1) OrElse (GV_List.FocusedRowHandle < 0) OrElse
               (GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString() = "") Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            GV_List_RowHandler = GV_List.FocusedRowHandle
            ' Selected_ID is set before locking, so Finally unlocks the same ID; it stays -1 when
            ' the guard above exits first.
            Selected_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            'Check & Lock for save editing
            If Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, Selected_ID) = False Then Exit Sub

            Image_Gallery_Add_Edit.Do_Edit = True
            Image_Gallery_Add_Edit.Do_Edit_ID = Selected_ID
            If Image_Gallery_Add_Edit.ShowDialog() = DialogResult.OK Then
                Fr_Search_After_Add_Edit_GV_List(Selected_ID)

                'Ανανέωση γραμμής στο DataTable με αποθηκευμένα τα στοιχεία (edited-rows) 
                'από το TMP_DataSet.Tables("View_Main_Edited_Rows) που επιστρέφει την edited εγγραφή

                'Μέθοδος ανανέωσης με βάση το row.ItemArray = edited row.ItemArray 
                'απο το TMP_DataSet.Tables("View_Main_Edited_Rows) που επιστρέφει την edited εγγραφή
                '-------------------------------------------------------------------------------------------------
                For Each EditedRow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' For ID 57 the filter is "[Κωδ.] = 57"; the brackets are needed because the
                    ' column name contains a dot.
                    For Each r As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Selected_ID)
                        Dim Row_Index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(r)
                        ' Assigning ItemArray overwrites every column in place, so the row keeps
                        ' its position in the table.
                        If (Row_Index >= 0) Then TMP_DataSet.Tables("View_Main").Rows(Row_Index).ItemArray = EditedRow.ItemArray
                    Next
                Next

                ' Dropping the cached image makes the unbound-column handlers reload it from the
                ' database the next time the cell's value is requested.
                If Dic_Images.ContainsKey(Selected_ID.ToString()) Then Dic_Images.Remove(Selected_ID.ToString())

            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every way out of the Try, including the guard exit and a failed lock.
            Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, Selected_ID)
            Image_Gallery_Add_Edit.Dispose()
        End Try
    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub


End Class
