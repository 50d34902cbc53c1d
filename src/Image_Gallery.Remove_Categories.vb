' Handles image and category maintenance for the gallery form: deleting the focused image record,
' switching the grid between two views, adding, renaming and deleting categories, and refreshing
' the category lookup and filter lists. Database changes are mirrored into the already loaded grid
' rows in place, so no full reload is needed. State is shared through TMP_DataSet. "View_Main"
' feeds the list. "Categories_Edit" is rebuilt by Fr_Load_Categories_Edit, which then calls
' Fr_Load_Categories_Filters to copy it into "Image_Galery_Categories_Filters", so the copy only
' ever runs after the source table exists. A nested user control offers a two-choice radio
' question.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.DXErrorProvider

Partial Public Class Image_Gallery
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' User control stacking four labels and a single-column radio group in a docked layout; the
    ''' chosen option is read back as "1" or "2" through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        ''' <summary>
        ''' Returns the radio group's EditValue as text; it is "1" from construction until the user
        ''' picks the other item.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        ''' <summary>
        ''' These declaration initializers are replaced in the constructor, and only the constructor
        ''' instances are placed on the panel.
        ''' </summary>
        ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl()
        ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl()
        ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl()
        ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl()

        ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup()
        Public Sub New()
            ' LayoutControl items appear top to bottom in the order AddItem is called below.
            Dim mainPanel As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

            Question_Label1 = New DevExpress.XtraEditors.LabelControl() With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}
            Question_Label2 = New DevExpress.XtraEditors.LabelControl() With {.Text = ""}
            ' EditValue "1" equals Radio_Item1.Value, so the first option starts selected.
            RDG_Type = New RadioGroup With {.EditValue = "1"}

            Question_Label3 = New DevExpress.XtraEditors.LabelControl() With {.Text = ""}
            Question_Label4 = New DevExpress.XtraEditors.LabelControl() With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            Dim Radio_Item1 As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim Radio_Item2 As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}

            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {Radio_Item1, Radio_Item2})
            ' One column lists the two options vertically.
            RDG_Type.Properties.Columns = 1

            mainPanel.AddItem(String.Empty, Question_Label1)
            mainPanel.AddItem(String.Empty, Question_Label2)
            mainPanel.AddItem(" ", RDG_Type)
            mainPanel.AddItem(String.Empty, Question_Label3)
            mainPanel.AddItem("  ", Question_Label4)

            Me.Controls.Add(mainPanel)
            ' Size scales with the main form's ratios; for example a ratio of 2 on both axes gives
            ' 300 high by 1000 wide.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio
        End Sub
    End Class


    ''' <summary>
    ''' Deletes the focused image row after a lock and two confirmations. It removes it from the
    ''' database first and then from the in-memory "View_Main" table, so the grid drops the row
    ''' without requerying.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        ' Starts at -1 so the error message still shows a value if a failure happens before the id
        ' is read.
        Dim Remove_ID As Integer = -1
        Try
            ' OrElse short-circuits, so GetRowCellValue is only reached once a row exists and the
            ' focused handle is non-negative (group and filter rows have negative handles).
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Selected_Record_Handle As Integer = GV_List.FocusedRowHandle
            ' The cell value is implicitly converted to Integer; a non-numeric value throws and
            ' lands in the Catch below.
            Remove_ID = GV_List.GetRowCellValue(Selected_Record_Handle, "Κωδ.")

            ' If Lock_Record_For_Edit returns False, the method stops before any prompt is shown.
            If Lock_Record_For_Edit(SQL_Table_Name, Remove_ID) = False Then
                Exit Sub
            End If

            ' Both confirmations must be answered Yes; a No on either leaves the database and grid
            ' untouched.
            If XtraMessageBox.Show("Θέλετε να διαγράψετε την εικόνα [Κωδ. " & Remove_ID & "] και όλες τις συχετισμένες κινήσεις ?" & vbCrLf & "Η εικόνα θα χαθεί και από όσες εγγραφές σχετίζονται.", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then


                    ' The row is matched on nr01, the column shown in the grid as "Κωδ.".
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & Remove_ID & "'")

                    ' Select returns a separate array, so removing each row from the table while
                    ' looping does not disturb the enumeration.
                    Dim DRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Remove_ID)
                    For Each DRow_SEL In DRow
                        TMP_DataSet.Tables("View_Main").Rows.Remove(DRow_SEL)
                    Next
                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & Remove_ID & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' This handler and the next keep the two checks exclusive. Checking List unchecks Tables,
    ''' whose handler sets List to True again with no change. Unchecking List checks Tables, which
    ''' switches the grid to GV_Layout. So exactly one stays on, like radio buttons.
    ''' </summary>
    Private Sub Chk_List_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_List.CheckedChanged
        If Chk_List.Checked = True Then
            Chk_Tables.Checked = False
            Grid_List.MainView = GV_List
        Else
            Chk_Tables.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Mirror of Chk_List_CheckedChanged; a checked Tables shows GV_Layout, otherwise the List
    ''' handler takes over.
    ''' </summary>
    Private Sub Chk_Tables_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Tables.CheckedChanged
        If Chk_Tables.Checked = True Then
            Chk_List.Checked = False
            Grid_List.MainView = GV_Layout
        Else
            Chk_List.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new category from an input box, reloads the category lists and selects the new
    ''' entry.
    ''' </summary>
    Private Sub BTN_Add_Kathgoria_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Kathgoria.ItemClick
        Try
            Dim TEXT_EDIT As New DevExpress.XtraEditors.TextEdit

            Dim Args As XtraInputBoxArgs = New XtraInputBoxArgs()
            Args.Caption = "Νέα Κατηγορία"
            Args.Prompt = "Όνομα Κατηγορίας:"
            Args.Editor = TEXT_EDIT
            Args.DefaultButtonIndex = 0

            Dim result As Object = XtraInputBox.Show(Args)
            ' A Nothing result from the input box skips the insert entirely.
            If result IsNot Nothing Then
                result = String_Limit(result.ToString, 50)
                ' The INSERT and SELECT LAST_INSERT_ID() run as one batch, so the returned number
                ' is the nr01 generated for this row on this connection.
                Dim CODE As Integer = DATABASE_UPDATE_RETURN_LAST_ID("INSERT INTO [DEM_DB].m0_image_gallery_categories (Name) VALUES ('" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(result.ToString) & "'); SELECT LAST_INSERT_ID();")

                ' The reload runs first because it clears EditValue and rebuilds the lookup
                ' source; selecting afterwards finds the new id in the fresh table.
                Fr_Load_Categories_Edit()
                LUE_Kathgories_Edit.EditValue = CODE.ToString

                XtraMessageBox.Show("Η νέα κατηγορία αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Add_Kathgoria_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the selected category in the database, reloads the lists, reselects it, and rewrites
    ''' the name in every matching grid row.
    ''' </summary>
    Private Sub BTN_Rename_Kathgoria_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Kathgoria.ItemClick
        Try
            If LUE_Kathgories_Edit.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει κατηγορία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Column 1 of the lookup row is "Περιγραφή" (the SELECT order is Κωδ., Περιγραφή,
            ' Εικόνες). It is read before the reload replaces that table.
            Dim Old_Name As String = CType(REP_LUE_Kathgories_Edit.GetDataSourceRowByKeyValue(LUE_Kathgories_Edit.EditValue), DataRowView)(1).ToString
            Dim Category_Id As String = LUE_Kathgories_Edit.EditValue.ToString

            Dim TEXT_EDIT As New DevExpress.XtraEditors.TextEdit

            Dim Args As XtraInputBoxArgs = New XtraInputBoxArgs()
            Args.Caption = "Μετονομασία Κατηγορίας"
            Args.Prompt = "Νέο Όνομα Κατηγορίας:"
            Args.Editor = TEXT_EDIT
            Args.DefaultButtonIndex = 0

            Dim result As Object = XtraInputBox.Show(Args)
            If result IsNot Nothing Then
                result = String_Limit(result.ToString, 50)
                ' The UPDATE is keyed by the id captured earlier, not by the name.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_image_gallery_categories SET Name = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(result.ToString) & "' WHERE nr01 = '" & Category_Id & "'")

                Fr_Load_Categories_Edit()
                ' The reload set EditValue to Nothing, so the renamed category is selected again
                ' here.
                LUE_Kathgories_Edit.EditValue = CULng(Category_Id)

                ' The grid is updated in place instead of reloaded. Rows are matched by displayed
                ' category name, not by id. The search matches regardless of case, so a new name equal
                ' to the old one apart from case still matches the updated row: it then goes on from
                ' the next row, otherwise it starts over, since an updated row no longer matches.
                Dim Find_Row As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("Κατηγορία"), Old_Name)
                Do While Find_Row >= 0
                    GV_List.SetRowCellValue(Find_Row, GV_List.Columns("Κατηγορία"), result)
                    Find_Row = GV_List.LocateByDisplayText(If(String.Equals(result.ToString, Old_Name, StringComparison.CurrentCultureIgnoreCase), Find_Row + 1, 0), GV_List.Columns("Κατηγορία"), Old_Name)
                Loop

                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία της επιλεγμένης κατηγορίας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Kathgoria_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a category together with its images and their linked m0_image_apothikhs rows, then
    ''' removes the matching grid rows and reloads the lists.
    ''' </summary>
    Private Sub BTN_Delete_Kathgoria_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Kathgoria.ItemClick
        Try
            If LUE_Kathgories_Edit.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει κατηγορία προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Category_Name As String = CType(REP_LUE_Kathgories_Edit.GetDataSourceRowByKeyValue(LUE_Kathgories_Edit.EditValue), DataRowView)(1).ToString
            If XtraMessageBox.Show("Θέλετε να διαγράψετε την κατηγορία [" & Category_Name & "] ? Προσοχή, θα γίνει διαγραφή όλων των εικόνων της κατηγορίας", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
                ' Order matters: the m0_image_apothikhs delete finds rows through a join on
                ' m0_image_gallery. So it runs before the images of the category are deleted,
                ' while those rows still exist.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_image_gallery_categories WHERE nr01 = '" & LUE_Kathgories_Edit.EditValue.ToString & "'")
                DATABASE_DELETE("DELETE [DEM_DB].m0_image_apothikhs
                    FROM [DEM_DB].m0_image_apothikhs
                    LEFT JOIN [DEM_DB].m0_image_gallery ON m0_image_apothikhs.nr01_image = m0_image_gallery.nr01
                    WHERE m0_image_gallery.category = '" & LUE_Kathgories_Edit.EditValue.ToString & "'")
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_image_gallery WHERE category = '" & LUE_Kathgories_Edit.EditValue.ToString & "'")


                ' Each search restarts at row 0 because DeleteRow shifts the later rows up; the
                ' loop ends when LocateByDisplayText returns a negative handle.
                Dim Find_Row As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("Κατηγορία"), Category_Name)
                Do While Find_Row >= 0
                    GV_List.DeleteRow(Find_Row)
                    Find_Row = GV_List.LocateByDisplayText(0, GV_List.Columns("Κατηγορία"), Category_Name)
                Loop

                ' Reloading refreshes the image counts and the filter list without the deleted
                ' category.
                Fr_Load_Categories_Edit()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the category table with an image count per category. The LEFT JOIN keeps categories
    ''' without images, and COUNT(Images.nr01) ignores their NULLs, so they show 0.
    ''' </summary>
    Private Sub Fr_Load_Categories_Edit()
        Try
            Dim NEWSQL As String = "
				SELECT
					Categories.nr01 AS `Κωδ.`,
					Categories.name AS `Περιγραφή`,
                    COUNT(Images.nr01) AS `Εικόνες`
				FROM [DEM_DB].m0_image_gallery_categories AS `Categories`
                LEFT JOIN [DEM_DB].m0_image_gallery AS `Images` ON Categories.nr01 = Images.category
                GROUP BY Categories.nr01"

            ' DataSet.Tables.Add throws on a duplicate table name, so any previous copy is removed
            ' first.
            If TMP_DataSet.Tables.Contains("Categories_Edit") Then TMP_DataSet.Tables.Remove("Categories_Edit")
            TMP_DataSet.Tables.Add(RETURN_TABLE(NEWSQL, "Categories_Edit"))

            REP_LUE_Kathgories_Edit.DisplayMember = "Περιγραφή"
            REP_LUE_Kathgories_Edit.ValueMember = "Κωδ."
            REP_LUE_Kathgories_Edit.DataSource = TMP_DataSet.Tables("Categories_Edit")

            ' PopulateColumns creates the lookup columns from the data source; the Columns(...)
            ' lookups below need them to exist. Search index 1 searches by "Περιγραφή".
            REP_LUE_Kathgories_Edit.PopulateColumns()
            REP_LUE_Kathgories_Edit.AutoSearchColumnIndex = 1

            REP_LUE_Kathgories_Edit.Columns("Κωδ.").Width = 10
            REP_LUE_Kathgories_Edit.Columns("Περιγραφή").Width = 40
            REP_LUE_Kathgories_Edit.Columns("Εικόνες").Width = 15

            ' Clears the selection; callers that want an item selected set it after this method
            ' returns.
            LUE_Kathgories_Edit.EditValue = Nothing
            ' Must run after the table above is added, since the filter list is copied from
            ' "Categories_Edit".
            Fr_Load_Categories_Filters()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Categories_Edit)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Categories_Filters()
        Try
            If TMP_DataSet.Tables.Contains("Image_Galery_Categories_Filters") Then TMP_DataSet.Tables.Remove("Image_Galery_Categories_Filters")
            ' Copy gives the filter combo its own table with the same rows, so it does not share a
            ' DataTable with the lookup. It is renamed before being added to avoid a name clash.
            Dim New_DataTable = TMP_DataSet.Tables("Categories_Edit").Copy
            New_DataTable.TableName = "Image_Galery_Categories_Filters"

            TMP_DataSet.Tables.Add(New_DataTable)

            REP_Combo_Kathgories.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Combo_Kathgories.DisplayMember = "Περιγραφή"
            REP_Combo_Kathgories.ValueMember = "Κωδ."
            REP_Combo_Kathgories.DataSource = TMP_DataSet.Tables("Image_Galery_Categories_Filters")

            ' GetItems builds the Items list from the data source so the loop can check them; with
            ' three categories, items 0 to 2 are all checked.
            REP_Combo_Kathgories.GetItems()
            For I As Integer = 0 To REP_Combo_Kathgories.Items.Count - 1
                REP_Combo_Kathgories.Items(I).CheckState = CheckState.Checked
            Next

            ' The edit value is set to every checked item, so all categories start selected in the
            ' filter.
            Combo_Kathgories_Filters.EditValue = REP_Combo_Kathgories.GetCheckedItems
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Categories_Filters)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Switches off the find panel and row filter toggles, then saves each view's layout under the
    ''' form name and the view name before disposing the form.
    ''' </summary>
    Private Sub Image_Gallery_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' TryCast yields Nothing for a view that is not a BandedGridView. The resulting exception
        ' is swallowed, so one failing view does not stop the others from being saved.
        For Each View As Object In Grid_List.ViewCollection
            Try
                Dim stream As New MemoryStream()
                TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(stream)
                Save_Grid_Layout(Me.Name, TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, stream.ToArray())
            Catch ex As Exception
            End Try
        Next

        Me.Dispose()
    End Sub

End Class
