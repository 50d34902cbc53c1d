' Handles three events of the item grid GV_List on this form: building its right-click menu,
' filling the unbound image column, and saving a cell's value just before it changes. The row menu
' is rebuilt each time it opens. Which copy, paste, edit, undo and clear items appear depends on
' the clicked column, on how many fields the selection spans, and on CHK_Enable_Edit. Menu clicks
' go to handlers such as OnREPEdit_ValueChanged, GV_List_Undo_Value_Change and
' GV_List_Value_To_Zero, and the last two get the clicked row and field through a CellInfo tag.
' The form-level state used here is TMP_DataSet for the filtered lookup tables, Dic_Images as a
' per-item image cache, Fr_dictionary for the entries that the undo item checks, and the
' Old_Cell_Value fields.
Imports System.ComponentModel
Imports System.IO.Compression
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraSplashScreen
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Customises the row menu only when the click lands on a data row inside a column. For
    ''' column-header menus it removes three built-in entries. Any exception is caught and shown to
    ''' the user, so the menu keeps whatever items were added before the error.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Try
            If e.MenuType = GridMenuType.Row Then
                If e.HitInfo.Column IsNot Nothing Then
                    If e.HitInfo.RowHandle > -1 Then
                        ' The default row items are discarded, so the menu shows only the items
                        ' added below.
                        e.Menu.Items.Clear()

                        ' Collects the field name of every selected cell and reduces the list to
                        ' distinct names. Col_List.Count = 1 means the whole selection lies in one
                        ' field, and that gates the image, HTML copy and bulk edit items. In that
                        ' case at least one cell is selected, so Selected_Cell_Collection(0) used
                        ' below always exists.
                        Dim Selected_Cell_Collection As GridCell() = GV_List.GetSelectedCells()

                        ' Check If All Selected Cells Are In The Same Column / Field Name
                        Dim Col_List As New List(Of String)
                        For i As Integer = 0 To Selected_Cell_Collection.Count - 1
                            Col_List.Add(Selected_Cell_Collection(i).Column.FieldName.ToString())
                        Next
                        Col_List = Col_List.Distinct.ToList()

                        'Image Selector
                        If Col_List.Count = 1 AndAlso {"Εικόνα"}.Contains(e.HitInfo.Column.ToString()) Then
                            ' The clicked column decides the items, while Col_List only says how
                            ' many fields the selection spans. A single-field selection on the
                            ' image column gets set and remove image items. Every other case gets
                            ' the copy items.
                            e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Ορισμός Εικόνας", AddressOf On_Image_Set_ItemClick, My.Resources.insertimage_16x16))
                            e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Κατάργηση Εικόνας", AddressOf On_Image_Remove_ItemClick, My.Resources.delete_16x16))
                        Else
                            ' The check state is read from Copy_Headers_Enabled each time the menu
                            ' opens.
                            e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                            e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                            e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                            'CRM - Copy HTML
                            If Col_List.Contains("Συνοπτική Περιγραφή Gr") And Col_List.Count = 1 Then
                                ' HTML copy is offered only when the selection covers the summary
                                ' description field alone.
                                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Html)", AddressOf OnCopy_HTMLText_ItemClick, My.Resources.copy_16x16))
                            End If

                            e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Rtf)", AddressOf OnCopy_RTFText_ItemClick, My.Resources.copy_16x16))
                        End If

                        ' Paste and edit items need both CHK_Enable_Edit checked and a Tag on the
                        ' clicked column. Columns without a Tag offer only copying.
                        If CHK_Enable_Edit.Checked Then
                            If e.HitInfo.Column.Tag IsNot Nothing Then
                                ' The Enabled state reflects the clipboard at the moment the menu
                                ' opens and is not re-evaluated while the menu is shown.
                                e.Menu.Items.Add(New DXMenuItem("Επικόλληση", AddressOf OnPaste_Text_ItemClick, My.Resources.paste_16x16) With {.BeginGroup = True, .Enabled = Clipboard.ContainsText()})

                                ' CRM - Paste HTML
                                If {"Συνοπτική Περιγραφή Gr"}.Contains(e.HitInfo.Column.ToString()) Then
                                    ' Clipboard.GetData returns Nothing when the format is absent.
                                    ' Each formatted paste item is therefore disabled unless the
                                    ' clipboard currently holds HTML or RTF.
                                    Dim HTMLText = Clipboard.GetData(DataFormats.Html)
                                    Dim RtfText = Clipboard.GetData(DataFormats.Rtf)
                                    e.Menu.Items.Add(New DXMenuItem("Επικόλληση (Html)", AddressOf OnPaste_HTMLText_ItemClick, My.Resources.paste_16x16) With {.Enabled = HTMLText IsNot Nothing})
                                    e.Menu.Items.Add(New DXMenuItem("Επικόλληση (Rtf)", AddressOf OnPaste_RTFText_ItemClick, My.Resources.paste_16x16) With {.Enabled = RtfText IsNot Nothing})

                                End If

                                ' Bulk editing from the menu is offered only for a single-field
                                ' selection in one of the listed columns.
                                If Col_List.Count = 1 Then
                                    If {"Ενεργό", "Αντιστοιχία (Κωδ. Εργοστασίου)", "Περιγραφή", "Δεύτερη Περιγραφή", "Barcode", "Προμηθευτής", "Κατασκευαστής", "Τύπος Είδους",
                                    "Μονάδα Μέτρησης", "Δευτερεύουσα Μονάδα Μέτρησης", "Ομάδα", "Υποομάδα", "Οικογένεια", "Υποοικογένεια", "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)",
                                    "Τιμή Αγοράς", "Τιμή Υπερχονδρικής", "Τιμή Χονδρικής", "Τιμή Λιανικής", "Φ.Π.Α", "Συμμετέχει σε Απογραφή", "Παρακολουθεί Serial Number",
                                    "Παρακολουθεί Παρτίδες", "Λεκτικό 1 (Κωδ. Amparex)", "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)", "Λεκτικό 3 (GTIN)", "Λογικό 1 (Συμμετέχει στο B2B)", "Λογικό 2",
                                     "Αριθμός 1 (Ταξινόμηση B2B)"}.Contains(e.HitInfo.Column.ToString()) Then

                                        If Col_List.Count = 1 Then
                                            Select Case e.HitInfo.Column.ToString()

                                                ' Subgroup choices depend on the parent group, so
                                                ' the editor is enabled only if every selected row
                                                ' has the same Ομάδα. Example: three selected cells
                                                ' whose rows hold groups A, A and B stop the loop at
                                                ' the third cell. Temp_Repo1 is left without a data
                                                ' source and the editor is added disabled.
                                                Case "Υποομάδα"
                                                    Dim Enabled1 = True
                                                    Dim Value1 = GV_List.GetRowCellValue(Selected_Cell_Collection(0).RowHandle, GV_List.Columns("Ομάδα")).ToString
                                                    For i As Integer = 1 To Selected_Cell_Collection.Count - 1
                                                        Dim Temp_Value1 = GV_List.GetRowCellValue(Selected_Cell_Collection(i).RowHandle, GV_List.Columns("Ομάδα")).ToString
                                                        If Temp_Value1 <> Value1 Then
                                                            Enabled1 = False
                                                            Exit For
                                                        End If
                                                    Next
                                                    Dim Temp_Repo1 As New RepositoryItemGridLookUpEdit
                                                    If Enabled1 Then
                                                        ' The first row, code '0' with a blank name, is an
                                                        ' empty choice shown alongside the subgroups of the
                                                        ' shared group. The group value is escaped with
                                                        ' MySqlHelper.EscapeString before it is placed
                                                        ' inside the quoted literal.
                                                        Dim SQL1 = "SELECT
    												'0'				AS `Κωδικός`,
	    											' '				AS `Υποομάδα`
		    									UNION SELECT
			    									i22.nr01		AS `Κωδικός`,
				    								i22.p00			AS `Υποομάδα`
					    						FROM [PEG_DB].i22
						    					WHERE i22.p01 = '" & MySqlHelper.EscapeString(Value1) & "' 
ORDER BY `Υποομάδα`"
                                                        ' DataSet.Tables.Add throws when a table with that
                                                        ' name already exists, so the table from the
                                                        ' previous menu opening is removed first. The lookup
                                                        ' then binds to the freshly loaded one.
                                                        If TMP_DataSet.Tables.Contains("YpoOmada_Grid_Filtered") Then TMP_DataSet.Tables.Remove("YpoOmada_Grid_Filtered")
                                                        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL1, "YpoOmada_Grid_Filtered"))
                                                        Temp_Repo1.DataSource = TMP_DataSet.Tables("YpoOmada_Grid_Filtered")
                                                        Temp_Repo1.ValueMember = "Κωδικός"
                                                        Temp_Repo1.DisplayMember = "Υποομάδα"
                                                    End If
                                                    ' Picking a value calls OnREPEdit_ValueChanged. When
                                                    ' Enabled1 is False the editor is still shown, but
                                                    ' disabled and empty.
                                                    e.Menu.Items.Add(New DevExpress.Utils.Menu.DXEditMenuItem("", Temp_Repo1, AddressOf OnREPEdit_ValueChanged, My.Resources.insertcolumns_16x16, Nothing, 100, 0) With {.Enabled = Enabled1, .BeginGroup = True})


                                                ' This follows the subgroup case one level down:
                                                ' families are filtered by the Υποομάδα shared by
                                                ' all selected rows.
                                                Case "Οικογένεια"
                                                    Dim Enabled1 = True
                                                    Dim Value1 = GV_List.GetRowCellValue(Selected_Cell_Collection(0).RowHandle, GV_List.Columns("Υποομάδα")).ToString
                                                    For i As Integer = 1 To Selected_Cell_Collection.Count - 1
                                                        Dim Temp_Value1 = GV_List.GetRowCellValue(Selected_Cell_Collection(i).RowHandle, GV_List.Columns("Υποομάδα")).ToString
                                                        If Temp_Value1 <> Value1 Then
                                                            Enabled1 = False
                                                            Exit For
                                                        End If
                                                    Next
                                                    Dim Temp_Repo1 As New RepositoryItemGridLookUpEdit
                                                    If Enabled1 Then
                                                        Dim SQL1 = "SELECT
												    '0'				AS `Κωδικός`,
    												' '				AS `Οικογένεια`
	    										UNION SELECT
		    										i29.nr01		AS `Κωδικός`,
			    									i29.p00			AS `Οικογένεια`
				    							FROM [PEG_DB].i29
					    						WHERE i29.p01 = '" & MySqlHelper.EscapeString(Value1) & "' 
ORDER BY `Οικογένεια`"
                                                        If TMP_DataSet.Tables.Contains("Oikogeneia_Grid_Filtered") Then TMP_DataSet.Tables.Remove("Oikogeneia_Grid_Filtered")
                                                        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL1, "Oikogeneia_Grid_Filtered"))
                                                        Temp_Repo1.DataSource = TMP_DataSet.Tables("Oikogeneia_Grid_Filtered")
                                                        Temp_Repo1.ValueMember = "Κωδικός"
                                                        Temp_Repo1.DisplayMember = "Οικογένεια"
                                                    End If
                                                    e.Menu.Items.Add(New DevExpress.Utils.Menu.DXEditMenuItem("", Temp_Repo1, AddressOf OnREPEdit_ValueChanged, My.Resources.insertcolumns_16x16, Nothing, 100, 0) With {.Enabled = Enabled1, .BeginGroup = True})


                                                ' Subfamilies are filtered the same way, by the
                                                ' Οικογένεια shared by all selected rows.
                                                Case "Υποοικογένεια"
                                                    Dim Enabled1 = True
                                                    Dim Value1 = GV_List.GetRowCellValue(Selected_Cell_Collection(0).RowHandle, GV_List.Columns("Οικογένεια")).ToString
                                                    For i As Integer = 1 To Selected_Cell_Collection.Count - 1
                                                        Dim Temp_Value1 = GV_List.GetRowCellValue(Selected_Cell_Collection(i).RowHandle, GV_List.Columns("Οικογένεια")).ToString
                                                        If Temp_Value1 <> Value1 Then
                                                            Enabled1 = False
                                                            Exit For
                                                        End If
                                                    Next
                                                    Dim Temp_Repo1 As New RepositoryItemGridLookUpEdit
                                                    If Enabled1 Then
                                                        Dim SQL1 = "SELECT
    												'0'				AS `Κωδικός`,
	    											' '				AS `Υποοικογένεια`
		    									UNION SELECT
			    									i30.nr01		AS `Κωδικός`,
				    								i30.p00			AS `Υποοικογένεια`
					    						FROM [PEG_DB].i30
						    					WHERE i30.p01 = '" & MySqlHelper.EscapeString(Value1) & "' 
ORDER BY `Υποοικογένεια`"
                                                        If TMP_DataSet.Tables.Contains("YpoOikogeneia_Grid_Filtered") Then TMP_DataSet.Tables.Remove("YpoOikogeneia_Grid_Filtered")
                                                        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL1, "YpoOikogeneia_Grid_Filtered"))
                                                        Temp_Repo1.DataSource = TMP_DataSet.Tables("YpoOikogeneia_Grid_Filtered")
                                                        Temp_Repo1.ValueMember = "Κωδικός"
                                                        Temp_Repo1.DisplayMember = "Υποοικογένεια"
                                                    End If
                                                    e.Menu.Items.Add(New DevExpress.Utils.Menu.DXEditMenuItem("", Temp_Repo1, AddressOf OnREPEdit_ValueChanged, My.Resources.insertcolumns_16x16, Nothing, 100, 0) With {.Enabled = Enabled1, .BeginGroup = True})


                                                Case Else
                                                    ' Other columns reuse an existing editor. Check-box
                                                    ' columns get Right_Click_LUE_True_False instead of
                                                    ' a check box, and every other column gets the
                                                    ' focused column's own repository item. The editor
                                                    ' type is read from the focused column, not from the
                                                    ' clicked one.
                                                    Select Case GV_List.FocusedColumn.RealColumnEdit.EditorTypeName

                                                        Case "CheckEdit"
                                                            e.Menu.Items.Add(New DevExpress.Utils.Menu.DXEditMenuItem("", Right_Click_LUE_True_False, AddressOf OnREPEdit_ValueChanged, My.Resources.insertcolumns_16x16, Nothing, 100, 0) With {.BeginGroup = True})


                                                        Case Else
                                                            e.Menu.Items.Add(New DevExpress.Utils.Menu.DXEditMenuItem("", GV_List.FocusedColumn.RealColumnEdit, AddressOf OnREPEdit_ValueChanged, My.Resources.insertcolumns_16x16, Nothing, 100, 0) With {.BeginGroup = True})


                                                    End Select

                                            End Select
                                        End If

                                        ' The undo item carries the clicked row handle, field name
                                        ' and ΜΚ value in a CellInfo tag. It is enabled only if
                                        ' Fr_dictionary holds a key built as ΜΚ, then [[]], then
                                        ' the field name. For example, ΜΚ 1024 in field Περιγραφή
                                        ' gives the key 1024[[]]Περιγραφή.
                                        e.Menu.Items.Add(New DXMenuItem("Επαναφορά Αρχικών Τιμών", AddressOf GV_List_Undo_Value_Change, My.Resources.undo_16x16) With {.Tag = New CellInfo(e.HitInfo.RowHandle, e.HitInfo.Column.FieldName.ToString(), GV_List.GetRowCellValue(e.HitInfo.RowHandle, "ΜΚ").ToString()), .BeginGroup = {"Συνοπτική Περιγραφή Gr"}.Contains(e.HitInfo.Column.ToString()) Or Col_List.Count > 1, .Enabled = Fr_dictionary.ContainsKey(GV_List.GetRowCellValue(e.HitInfo.RowHandle, "ΜΚ").ToString() & "[[]]" & e.HitInfo.Column.FieldName.ToString())})

                                        'CRM - Show Zero Button Check
                                        Dim ShowZeroBtn = False
                                        ' Only the listed columns enable the clear-values item.
                                        ' For other editable columns it is still shown, but
                                        ' disabled.
                                        If {"Αντιστοιχία (Κωδ. Εργοστασίου)", "Περιγραφή", "Δεύτερη Περιγραφή",
                                            "Συνοπτική Περιγραφή Gr", "Barcode", "Προμηθευτής", "Κατασκευαστής", "Ομάδα", "Υποομάδα",
                                            "Οικογένεια", "Υποοικογένεια", "Δευτερεύουσα Μονάδα Μέτρησης",
                                            "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς", "Τιμή Υπερχονδρικής",
                                            "Τιμή Χονδρικής", "Τιμή Λιανικής", "Λεκτικό 1 (Κωδ. Amparex)",
                                            "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)", "Λεκτικό 3 (GTIN)", "Αριθμός 1 (Ταξινόμηση B2B)"}.Contains(e.HitInfo.Column.ToString()) Then
                                            ShowZeroBtn = True
                                        End If
                                        ' The clear item gets the same CellInfo tag as the undo
                                        ' item, so GV_List_Value_To_Zero receives the clicked row,
                                        ' field and ΜΚ value.
                                        e.Menu.Items.Add(New DXMenuItem("Αφαίρεση Τιμών", AddressOf GV_List_Value_To_Zero, My.Resources.delete_16x16) With {.Tag = New CellInfo(e.HitInfo.RowHandle, e.HitInfo.Column.FieldName.ToString(), GV_List.GetRowCellValue(e.HitInfo.RowHandle, "ΜΚ").ToString()), .Enabled = ShowZeroBtn})

                                    End If
                                End If

                            End If
                        End If

                        ' This item has no click handler; it only reports how many cells are
                        ' selected. It is added to every data-row menu, including the image-column
                        ' one.
                        e.Menu.Items.Add(New DXMenuItem("Επιλεγμένα Κελιά: " & Selected_Cell_Collection.Count.ToString()) With {.BeginGroup = True})
                    End If
                End If
            End If

            ' Column-header menus lose three built-in entries, identified by their GridStringId
            ' values.
            If e.MenuType = GridMenuType.Column Then
                e.Menu.Remove(CType(79, GridStringId))
                e.Menu.Remove(CType(96, GridStringId))
                e.Menu.Remove(CType(95, GridStringId))

            End If

        Catch ex As Exception
            ' The message names the handler so the failing event can be told apart from the image
            ' loader's errors.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GV_List_PopupMenuShowing): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Supplies the unbound image column. Images are looked up by the row's ΜΚ value and cached in
    ''' Dic_Images, so an item that has an image is loaded from the database only once. Items
    ''' without an image are never cached, so they are queried again every time the grid asks for
    ''' their value.
    ''' </summary>
    Private Sub GV_List_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles GV_List.CustomUnboundColumnData
        If {"Εικόνα"}.Contains(e.Column.FieldName) Then
            If e.IsGetData Then
                Try
                    ' ListSourceRowIndex is a data-source index, not a row handle, so the value is
                    ' read with GetListSourceRowCellValue. This also works for rows that are not
                    ' currently visible.
                    Dim Item_ID = GV_List.GetListSourceRowCellValue(e.ListSourceRowIndex, "ΜΚ").ToString()
                    If Not Dic_Images.ContainsKey(Item_ID) Then
                        ' The query returns the gallery image id linked to the item, and
                        ' Load_Image_From_Gallery turns that id into a stream. An image is created
                        ' and cached only when the stream is not Nothing.
                        Dim Current_Stream = Mod_Functions.Load_Image_From_Gallery(Mod_SQL_Functions.RETURN_SINGLE_VALUE_LONG("SELECT nr01_image FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = '" & MySqlHelper.EscapeString(Item_ID) & "'"))
                        If Current_Stream IsNot Nothing Then Dic_Images.Add(Item_ID, System.Drawing.Image.FromStream(Current_Stream))
                    End If
                    ' When no image is cached, e.Value is left unset and the cell stays empty.
                    If Dic_Images.ContainsKey(Item_ID) Then e.Value = Dic_Images(Item_ID)
                Catch ex As Exception
                    ' The error is reported inside each per-row request. A failing query can
                    ' therefore raise one message for every row the grid asks about.
                    XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GV_List_CustomUnboundColumnData): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' This runs while a cell is being edited, before the new value is stored in the row, so
    ''' GetRowCellValue still returns the current stored value. That value is saved both raw and as
    ''' display text in Old_Cell_Value and Old_Cell_Value_Formated. Negative row handles, such as
    ''' the new-item row or group rows, are skipped.
    ''' </summary>
    Private Sub GV_List_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GV_List.CellValueChanging
        If e.RowHandle >= 0 Then
            Select Case e.Column.DisplayFormat.FormatType
                ' Numeric columns are formatted with the column's own format string, so the saved
                ' text matches what the cell showed. For example, 12.5 with format string n2
                ' becomes 12.50, using the current culture's decimal separator.
                Case FormatType.Numeric
                    Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName).ToString
                    Old_Cell_Value_Formated = Format(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName), e.Column.DisplayFormat.FormatString)
                ' Other columns take the display text the column produces for the saved raw string
                ' through the grid's GetDisplayTextByColumnValue.
                Case Else
                    Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName).ToString
                    Old_Cell_Value_Formated = GV_List.GetDisplayTextByColumnValue(e.Column, Old_Cell_Value).ToString
            End Select
        End If
    End Sub


End Class
