' Drives the add, edit and delete commands for the main record grid, the parts sub-dialogs, layout
' saving on close, and a small export-choice control. After the add/edit dialog returns OK, the
' record's ID is used to re-query just that row into the View_Main_Edited_Rows table of
' TMP_DataSet. That table is then imported into View_Main or copied over its matching rows, so the
' grid updates without reloading the whole list. Edit and delete take a record lock first and
' release it on each exit path, and Dic_Images entries keyed by the ID's string are dropped when a
' record changes or goes. Grid rows are matched by the Κωδ. column, whose value is the nr01 key
' used in the queries.
Imports System.IO
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.Export
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Control
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraReports.Parameters
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Menu
Imports System.Drawing.Imaging

Partial Public Class Settings_M1_Akoustika_Typoi
    Inherits DevExpress.XtraEditors.XtraForm

    ' LIST GLOBAL VARIABLES (TABLE AND OTHERs)

#Region " BUTTONs COMMANDs "

    '========================================================//**\\========================================================'
    ' 1) INSERT A NEW RECORD IN MAIN TABLE
    Private Sub Fr_Add_Record_GV_List()
        ' Opens the add/edit dialog in insert mode and, on OK with a positive Last_Inserted_ID,
        ' pulls the new row from the database into View_Main and focuses it; an ID of 0 or less
        ' leaves the grid untouched.
        Dim Last_ID_Inserted As Integer
        Dim Grid_Row_Index As Integer
        Dim Row As DataRow
        Try

            ' Set before ShowDialog because the edit routine sets it True on the same dialog, so
            ' each caller must set its own mode.
            Settings_M1_Akoustika_Typoi_Add_Edit.Do_Edit = False
            If Settings_M1_Akoustika_Typoi_Add_Edit.ShowDialog = DialogResult.OK Then
                If Settings_M1_Akoustika_Typoi_Add_Edit.Last_Inserted_ID > 0 Then
                    Last_ID_Inserted = Settings_M1_Akoustika_Typoi_Add_Edit.Last_Inserted_ID
                    Grid_Row_Index = -1

                    Call Fr_Search_After_Add_Edit_GV_List(Last_ID_Inserted)

                    ' ImportRow copies each fetched row, with its values and row state, into
                    ' View_Main.
                    For Each Row In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        TMP_DataSet.Tables("View_Main").ImportRow(Row)
                    Next

                    ' Searches the Κωδ. column's display text from row handle 0 for the new ID,
                    ' e.g. ID 57 matches the row showing "57"; a negative result means no such row
                    ' was found, so selection is left alone.
                    Grid_Row_Index = Me.GV_List.LocateByDisplayText(0, Me.GV_List.Columns("Κωδ."), Last_ID_Inserted.ToString)
                    If Grid_Row_Index >= 0 Then
                        ' Clearing first leaves the new row as the only selected one before it is
                        ' also made the focused row.
                        Me.GV_List.ClearSelection()
                        Me.GV_List.SelectRow(Grid_Row_Index)
                        Me.GV_List.FocusedRowHandle = Grid_Row_Index
                    End If
                End If
            End If

        Catch Exception_ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbNewLine &
                                "Σφάλμα:  " &
                                Exception_ex.Message & " " & If(Exception_ex.InnerException IsNot Nothing, Exception_ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        Finally
            ' Runs on every path, including cancel and error; disposing the default form instance
            ' means the next access builds a fresh dialog with its fields reset.
            Settings_M1_Akoustika_Typoi_Add_Edit.Dispose()
        End Try
    End Sub

    ' 1.1) SEARCH AT DATABASE THE INSERTED RECORD (TO IMPORT TO MAIN GRID VIEW)
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)
        ' Builds a single-record query from the Query_GV_List template by filling its four
        ' placeholders, and stores the result as View_Main_Edited_Rows for the add and edit
        ' routines to merge. For ID 57 the WHERE placeholder becomes "WHERE
        ' m1_akoustika_typoi.nr01 = 57", and HAVING is replaced with an empty string so the
        ' placeholder text never reaches the database.
        Dim Temp_Query As String

        Temp_Query = Query_GV_List
        ' DEFINE WHERE CLAUSE
        Temp_Query = Temp_Query.Replace("[%%WHERE%%]", "WHERE m1_akoustika_typoi.nr01 = " & ID)

        ' DEFINE HAVING CLAUSE
        Temp_Query = Temp_Query.Replace("[%%HAVING%%]", "")

        ' DEFINE GROUP CLAUSE
        Temp_Query = Temp_Query.Replace("[%%GROUP%%]", "GROUP BY m1_akoustika_typoi.nr01")

        ' DEFINE ORDER CLAUSE
        Temp_Query = Temp_Query.Replace("[%%ORDER%%]", "ORDER BY m1_akoustika_typoi.styl")

        ' DataTableCollection.Add throws if a table with the same name already exists, so the
        ' previous call's result is removed first.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(Temp_Query, "View_Main_Edited_Rows"))
    End Sub
    '========================================================//**//========================================================'

    '========================================================//**\\========================================================'
    ' 2) UPDATE AN EXISTED RECORD IN MAIN TABLE
    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Edits the focused record: validates the selection, locks the record by its Κωδ. value, opens
    ''' the dialog in edit mode and, on OK, re-queries that record and overwrites the matching
    ''' View_Main rows in place.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        Dim EDIT_ID As Integer = -1
        Dim Row As DataRow
        Try

            ' OrElse short-circuits, so the cell read in the last condition happens only when a
            ' focused data row exists; an empty Κωδ. text also counts as no selection.
            If Query_GV_List = "" OrElse
               Me.GV_List.RowCount < 1 OrElse
               Me.GV_List.FocusedRowHandle < 0 OrElse
               Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Grid_Row_Index As Integer = Me.GV_List.FocusedRowHandle


            ' The cell value is converted to Integer by late binding; this value becomes both the
            ' lock key and the dialog's Do_Edit_ID.
            EDIT_ID = Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ.")

            ' A False result ends the routine here; the Finally block still runs on this Exit Sub.
            If Lock_Record_For_Edit(SQL_Table_Name, EDIT_ID) = False Then Exit Sub

            Settings_M1_Akoustika_Typoi_Add_Edit.Do_Edit = True
            Settings_M1_Akoustika_Typoi_Add_Edit.Do_Edit_ID = EDIT_ID


            If Settings_M1_Akoustika_Typoi_Add_Edit.ShowDialog = DialogResult.OK Then

                Call Fr_Search_After_Add_Edit_GV_List(EDIT_ID)

                ' ItemArray is assigned by position, so View_Main_Edited_Rows must have the same
                ' columns in the same order as View_Main. The row objects stay in the table and
                ' only their values change.
                For Each Row In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    Dim RowsToUpdate As DataRow()

                    ' Search for rows to update
                    RowsToUpdate = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & EDIT_ID)

                    ' Update found rows
                    For Each ExistingRow As DataRow In RowsToUpdate
                        ' IndexOf returns -1 for a row no longer in the collection, which the
                        ' guard skips.
                        Dim rowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(ExistingRow)
                        If rowIndex >= 0 Then TMP_DataSet.Tables("View_Main").Rows(rowIndex).ItemArray = Row.ItemArray
                    Next
                Next

                ' The cached entry for this ID is dropped so it is not reused after the edit.
                If Dic_Images.ContainsKey(EDIT_ID.ToString) Then Dic_Images.Remove(EDIT_ID.ToString)
            End If

        Catch Exception_ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine &
                                "Σφάλμα: " & Exception_ex.Message & " " & If(Exception_ex.InnerException IsNot Nothing, Exception_ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        Finally
            ' Runs on every exit, so the lock taken above is released whether the dialog returns
            ' OK or Cancel, or an error is raised.
            Unlock_Record_After_Edit(SQL_Table_Name, EDIT_ID)
            Settings_M1_Akoustika_Typoi_Add_Edit.Dispose()
        End Try
    End Sub
    '========================================================//**//========================================================'

    '========================================================//**\\========================================================'
    ' 3) DELETE AN EXISTED RECORD FROM MAIN TABLE
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Deletes the focused record after locking it and asking for two Yes/No confirmations. The
    ''' database row is removed first, then the matching View_Main rows and the cached image entry.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        Dim Remove_ID As Integer = -1

        Try
            If Query_GV_List = "" OrElse
               Me.GV_List.RowCount < 1 OrElse
               Me.GV_List.FocusedRowHandle < 0 OrElse
               Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Grid_Row_Index As Integer = Me.GV_List.FocusedRowHandle


            Remove_ID = Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ.")

            ' The lock is taken before asking, so the record stays locked while the confirmation
            ' boxes are open; a False result returns before any lock is held.
            If Lock_Record_For_Edit(SQL_Table_Name, Remove_ID) = False Then Exit Sub

            If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του τύπου [Κωδ. " & Remove_ID & "] και όλες τις συχετισμένες κινήσεις ?",
                                   "Μήνυμα Επιβεβαίωσης",
                                   MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question) = DialogResult.Yes Then

                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?",
                                       "Μήνυμα Επιβεβαίωσης",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question) = DialogResult.Yes Then

                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & Remove_ID & "'")


                    ' Search for rows to remove
                    Dim RowsToRemove As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Remove_ID)

                    ' Purge found rows
                    For Each ExistingRow As DataRow In RowsToRemove
                        ' Select returns a separate array, so removing rows while looping over it
                        ' does not disturb the iteration.
                        TMP_DataSet.Tables("View_Main").Rows.Remove(ExistingRow)
                    Next


                    If Dic_Images.ContainsKey(Remove_ID.ToString) Then Dic_Images.Remove(Remove_ID.ToString)
                    ' The lock is released only after the local cleanup succeeds; if anything
                    ' above throws, the Catch releases it instead.
                    Unlock_Record_After_Edit(SQL_Table_Name, Remove_ID)
                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.",
                                        "Μήνυμα Ενημέρωσης",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    ' THIS ROUTINE HAS NO FINALLY, SO EACH PATH MUST RELEASE THE LOCK ITSELF.
                    Unlock_Record_After_Edit(SQL_Table_Name, Remove_ID)
                End If
            Else
                Unlock_Record_After_Edit(SQL_Table_Name, Remove_ID)
            End If

        Catch Exception_ex As Exception
            ' Unlocking comes before the message box, so the record is freed while the error
            ' dialog is still open.
            Unlock_Record_After_Edit(SQL_Table_Name, Remove_ID)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & Remove_ID & vbNewLine &
                                "Σφάλμα: " & Exception_ex.Message & " " & If(Exception_ex.InnerException IsNot Nothing, Exception_ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End Try
    End Sub
    '========================================================//**//========================================================'

#End Region

#Region " LIST OPTIONs AND FUNCTIONs "

    ''' <summary>
    ''' On close, turns off the find panel and row filters, then serialises each view's layout into
    ''' a MemoryStream and passes the bytes to Save_Grid_Layout under the form name and the view
    ''' name.
    ''' </summary>
    Private Sub Settings_M1_Akoustika_Typoi_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' BEFORE CLOSE WE MAKE SURE THAT WE DON'T SAVE GRID LAYOUT DURING ACTIVE DYNAMIC FILTER DUE TO COMPACT RESULT.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False


        For Each View_Item As Object In Me.Grid_List.ViewCollection
            Try
                Dim str As New MemoryStream

                ' TryCast yields Nothing for a view that is not a BandedGridView, so the call
                ' throws and the empty Catch skips that view; a failure on one view does not stop
                ' the others.
                TryCast(View_Item, BandedGridView).SaveLayoutToStream(str)
                Save_Grid_Layout(Me.Name, TryCast(View_Item, BandedGridView).Name, str.ToArray())

            Catch ex As Exception
            End Try
        Next
        ' Disposes the form after every view's layout has been attempted.
        Dispose()
    End Sub

#End Region

#Region " BUTTONs COMMANDs "

#Region " PARTS  PANEL "

    ''' <summary>
    ''' Each parts button sets the sub-dialog's Nr01_Typou_B2B_Settings, Type and Part_Name, then
    ''' opens it modally; all three are set every time, so values from an earlier button never carry
    ''' over.
    ''' </summary>
    Private Sub BTN_Parts_BTE_Thin_Tubes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Parts_BTE_Thin_Tubes.ItemClick
        Settings_M1_Akoustika_Typoi_Parts.Nr01_Typou_B2B_Settings = "4"
        Settings_M1_Akoustika_Typoi_Parts.Type = "BTE"
        Settings_M1_Akoustika_Typoi_Parts.Part_Name = "Thin Tubes"
        Settings_M1_Akoustika_Typoi_Parts.ShowDialog()
    End Sub

    Private Sub BTN_Parts_Custom_Megafwna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Parts_Custom_Megafwna.ItemClick
        Settings_M1_Akoustika_Typoi_Parts.Nr01_Typou_B2B_Settings = "3"
        Settings_M1_Akoustika_Typoi_Parts.Type = "Custom"
        Settings_M1_Akoustika_Typoi_Parts.Part_Name = "Μεγάφωνα"
        Settings_M1_Akoustika_Typoi_Parts.ShowDialog()
    End Sub

    '*************************************'
    Private Sub BTN_Parts_RIC_Open_Megafwna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Parts_RIC_Open_Megafwna.ItemClick
        ' RIC Open and RIC Closed share Nr01_Typou_B2B_Settings "2" and differ only in Type and
        ' Part_Name.
        Settings_M1_Akoustika_Typoi_Parts.Nr01_Typou_B2B_Settings = "2"
        Settings_M1_Akoustika_Typoi_Parts.Type = "RIC Open"
        Settings_M1_Akoustika_Typoi_Parts.Part_Name = "Μεγάφωνα"
        Settings_M1_Akoustika_Typoi_Parts.ShowDialog()
    End Sub
    Private Sub BTN_Parts_RIC_Closed_Megafwna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Parts_RIC_Closed_Megafwna.ItemClick
        Settings_M1_Akoustika_Typoi_Parts.Nr01_Typou_B2B_Settings = "2"
        Settings_M1_Akoustika_Typoi_Parts.Type = "RIC Closed"
        Settings_M1_Akoustika_Typoi_Parts.Part_Name = "Μεγάφωνα"
        Settings_M1_Akoustika_Typoi_Parts.ShowDialog()
    End Sub
    Private Sub BTN_Parts_RIC_Closed_Kalwdia_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Parts_RIC_Closed_Kalwdia.ItemClick
        Settings_M1_Akoustika_Typoi_Parts.Nr01_Typou_B2B_Settings = "2"
        Settings_M1_Akoustika_Typoi_Parts.Type = "RIC Closed"
        Settings_M1_Akoustika_Typoi_Parts.Part_Name = "Καλώδια"
        Settings_M1_Akoustika_Typoi_Parts.ShowDialog()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' User control that asks whether to export only the parent list or the parent and its expanded
    ''' child lists, and exposes the choice through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        ''' <summary>
        ''' ReadOnly fields can still be reassigned inside Sub New, which the constructor does,
        ''' replacing these first instances.
        ''' </summary>
        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Sub New()
            Dim LayoutControl_OBJ As New DevExpress.XtraLayout.LayoutControl() With {.Dock = DockStyle.Fill}

            '_____________________//**\\_____________________'

            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}
            '_____________________//**\\_____________________'

            '_____________________//**\\_____________________'
            Question_Label2 = New LabelControl With {.Text = ""}
            ' Starts on "1", the parent-only item, so RDG_Value returns "1" if the user picks
            ' nothing.
            RDG_Type = New RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine &
                "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            ' Values "1" and "2" are the strings RDG_Value returns for parent only and for parent
            ' plus children.
            Dim RadioItem_A As New Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim RadioItem_B As New Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New Controls.RadioGroupItem() {RadioItem_A, RadioItem_B})
            ' A single column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1
            '_____________________//**//_____________________'

            LayoutControl_OBJ.AddItem(String.Empty, Question_Label1)
            ' Labels 2 and 3 have empty text and serve as spacing rows around the radio group.
            LayoutControl_OBJ.AddItem(String.Empty, Question_Label2)
            LayoutControl_OBJ.AddItem(" ", RDG_Type)
            LayoutControl_OBJ.AddItem(String.Empty, Question_Label3)
            LayoutControl_OBJ.AddItem("  ", Question_Label4)


            ' The layout control fills the user control, so its area comes from the Height and
            ' Width set next.
            Me.Controls.Add(LayoutControl_OBJ)

            ' Sizes scale by MainForm's ratios; with a Y_Ratio of 1.25 the height is 187.5, which
            ' the implicit conversion to Integer rounds to 188.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio
        End Sub

        Public ReadOnly Property RDG_Value() As String
            Get
                ' EditValue is converted to a string; given the default set in Sub New, it returns
                ' "1" or "2".
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class
End Class
