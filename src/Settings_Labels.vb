Imports DevExpress.XtraEditors

Public Class Settings_Labels
    ''' <summary>
    ''' TMP_DataSet holds the three tables behind this screen: "Label_Types", "Labels" and
    ''' "Report_Columns". Each refresh removes its named table before adding the new one, because
    ''' DataSet.Tables.Add throws a DuplicateNameException when a table with that name is already
    ''' present.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet()

    ''' <summary>
    ''' The m0_locked_recs row for 'm0_Labels' works as a single-user lock on label settings. The
    ''' lookup and grid are prepared first. If nobody holds the lock, a row is inserted under this
    ''' user with Rec_Num '0'. Otherwise the holder's p100 from us0 is shown and the form closes.
    ''' </summary>
    Private Sub Settings_Labels_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Fr_Load_Default_Values()
        Fr_Grid_Arxikopoihsh()
        ' An empty result is taken to mean that no lock row exists for this table.
        Dim Locked_From_User As String = RETURN_SINGLE_VALUE("SELECT user from [DEM_DB].m0_locked_recs WHERE Table_Name = 'm0_Labels'")
        If Locked_From_User = "" Then
            ' GET_REM_For_ERP_Insert must return exactly six values, in the order remdate,
            ' remtime, remuser, remfdate, remftime, remfuser, to complete the nine-column list.
            DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_locked_recs (Table_Name, User, Rec_Num, remdate, remtime, remuser, remfdate, remftime, remfuser)
                VALUES
                ('m0_Labels', '" & MainForm.Username & "', '0', " & GET_REM_For_ERP_Insert() & ")")
        Else
            XtraMessageBox.Show("Ρύθμιση ετικετών σε εξέλιξη από τον Χρήστη [" & RETURN_SINGLE_VALUE("SELECT p100 FROM [PEG_DB].us0 WHERE p01 = '" & Locked_From_User & "'") & "].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Closing here raises FormClosing. Its delete filters on this user's name, so the lock
            ' row of the other user is left in place.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the data-table lookup from m0_labels_types. nr01 becomes the EditValue and Name the
    ''' shown text. The SQL aliases must match DisplayMember and ValueMember exactly, or the lookup
    ''' binds to no column.
    ''' </summary>
    Private Sub Fr_Load_Default_Values()
        Try
            'Πίνακας Τύπου Εκτύπωσης
            Dim Query_PT As String = "SELECT
                    nr01            AS `Κωδικός`,
                    Name        AS `Πίνακας Δεδομένων`
                FROM [DEM_DB].m0_labels_types
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Label_Types") Then TMP_DataSet.Tables.Remove("Label_Types")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_PT, "Label_Types"))
            'Bind the DataTable to the ComboBox
            LUE_Pinakas_Dedomenwn.Properties.DisplayMember = "Πίνακας Δεδομένων"
            LUE_Pinakas_Dedomenwn.Properties.ValueMember = "Κωδικός"
            LUE_Pinakas_Dedomenwn.Properties.DataSource = TMP_DataSet.Tables("Label_Types")
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The selected data-table code is mirrored into TXT_Kwd_Pinaka_Dedomenwn and the template list
    ''' is reloaded. When EditValue becomes Nothing, the textbox empties but the template list keeps
    ''' its previous rows, because Fr_Refresh_LUE_Maketes returns early.
    ''' </summary>
    Private Sub LUE_Pinakas_Dedomenwn_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pinakas_Dedomenwn.EditValueChanged
        TXT_Kwd_Pinaka_Dedomenwn.Text = If(LUE_Pinakas_Dedomenwn.EditValue Is Nothing, "", LUE_Pinakas_Dedomenwn.EditValue.ToString)
        Fr_Refresh_LUE_Maketes()
    End Sub

    ''' <summary>
    ''' Rebinds LUE_Maketes to the templates of the selected data table, ordered by nr01. The
    ''' lookup's EditValue is not reset here. For that reason the add, rename and delete handlers
    ''' set EditValue themselves after calling this.
    ''' </summary>
    Private Sub Fr_Refresh_LUE_Maketes()
        Try
            If LUE_Pinakas_Dedomenwn.EditValue Is Nothing Then Return
            Dim query_Maketes As String = "SELECT
                    nr01            AS `Κωδικός`,
                    Label_Name      AS `Όνομα Μακέτας`
                FROM [DEM_DB].m0_labels
                WHERE Label_Type = '" & LUE_Pinakas_Dedomenwn.EditValue.ToString & "'
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Labels") Then TMP_DataSet.Tables.Remove("Labels")
            TMP_DataSet.Tables.Add(RETURN_TABLE(query_Maketes, "Labels"))
            ' Bind the DataTable to the ComboBox
            LUE_Maketes.Properties.DisplayMember = "Όνομα Μακέτας"
            LUE_Maketes.Properties.ValueMember = "Κωδικός"
            LUE_Maketes.Properties.DataSource = TMP_DataSet.Tables("Labels")

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting a template mirrors its code into TXT_Kwd_Maketas. The grid is then reloaded
    ''' through the refresh button's click handler, so the column query lives in one place.
    ''' </summary>
    Private Sub LUE_Maketes_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Maketes.EditValueChanged
        TXT_Kwd_Maketas.Text = If(LUE_Maketes.EditValue Is Nothing, "", LUE_Maketes.EditValue.ToString)
        BTN_Refresh_Grid.PerformClick()
    End Sub

    ''' <summary>
    ''' Builds GV_Report once at load with three read-only columns. Their FieldName values match the
    ''' aliases in BTN_Refresh_Grid_Click's query, so binding "Report_Columns" fills them by name.
    ''' Filtering, the find panel, the footer and the group panel are turned off.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh()
        Try

            GV_Report.OptionsCustomization.AllowFilter = False
            GV_Report.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
            GV_Report.OptionsView.ColumnAutoWidth = False
            GV_Report.OptionsView.RowAutoHeight = True
            GV_Report.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
            GV_Report.OptionsView.ShowFooter = False
            GV_Report.OptionsView.ShowGroupPanel = False
            GV_Report.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
            GV_Report.OptionsMenu.ShowGroupSummaryEditorItem = False
            GV_Report.OptionsFilter.AllowFilterEditor = False
            GV_Report.OptionsFilter.AllowColumnMRUFilterList = False
            GV_Report.OptionsFilter.AllowMRUFilterList = False
            GV_Report.OptionsFilter.AllowMultiSelectInCheckedFilterPopup = False
            GV_Report.OptionsFilter.FilterEditorAllowCustomExpressions = DevExpress.Utils.DefaultBoolean.False
            GV_Report.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
            GV_Report.OptionsFind.AllowFindPanel = False
            GV_Report.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDown
            GV_Report.OptionsLayout.StoreAllOptions = True
            GV_Report.OptionsLayout.Columns.StoreAppearance = True
            GV_Report.OptionsLayout.StoreVisualOptions = True
            GV_Report.Appearance.FocusedCell.ForeColor = Color.Blue
            GV_Report.Appearance.FocusedRow.ForeColor = Color.Blue
            Dim Column_1 As New DevExpress.XtraGrid.Columns.GridColumn() With {.FieldName = "Κωδ.", .Visible = True}
            Dim Column_2 As New DevExpress.XtraGrid.Columns.GridColumn() With {.FieldName = "Περιγραφή", .Visible = True}
            Dim Column_3 As New DevExpress.XtraGrid.Columns.GridColumn() With {.FieldName = "Πεδίο", .Visible = True}
            ' Clearing and then re-adding leaves GV_Report as the grid's only view.
            Me.Grid_Report.ViewCollection.Clear()
            If Not Grid_Report.ViewCollection.Contains(Me.GV_Report) Then
                Me.Grid_Report.ViewCollection.Add(Me.GV_Report)
            End If
            ' The column indexers below, the query aliases and the GetRowCellValue calls in the
            ' delete and edit handlers all use these FieldName strings. Renaming one means
            ' changing it in every one of those places.
            GV_Report.Columns.AddRange({Column_1, Column_2, Column_3})
            GV_Report.Columns("Κωδ.").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Report.Columns("Περιγραφή").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Report.Columns("Πεδίο").AppearanceHeader.BackColor = Color.Aquamarine
            GV_Report.Columns("Κωδ.").Width = 50
            GV_Report.Columns("Περιγραφή").Width = 250
            GV_Report.Columns("Πεδίο").Width = 250
            ' Runs over all three columns just added, making each non-editable with a centred
            ' header.
            For i = 0 To GV_Report.Columns.Count - 1 Step 1
                GV_Report.Columns(i).OptionsColumn.AllowEdit = False
                GV_Report.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Next

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens Settings_Labels_Add with the selected data-table code. On OK, the template list is
    ''' reloaded and the new template is selected by looking up its nr01 from the name typed into
    ''' the dialog's TXT_Report_Name.
    ''' </summary>
    Private Sub BTN_Add_Report_Click(sender As Object, e As EventArgs) Handles BTN_Add_Report.Click
        Try
            If LUE_Pinakas_Dedomenwn.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει Πίνακα Δεδομένων.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            Settings_Labels_Add.Label_Type_ID = LUE_Pinakas_Dedomenwn.EditValue.ToString
            If Settings_Labels_Add.ShowDialog() = DialogResult.OK Then
                Fr_Refresh_LUE_Maketes()
                ' The name is escaped before it is embedded in the literal: backslashes are
                ' doubled and single quotes are doubled, so O'Neil becomes O''Neil. If the lookup
                ' yields nothing convertible, Convert.ToInt64 throws and the catch block shows the
                ' message.
                LUE_Maketes.EditValue = Convert.ToInt64(RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_labels WHERE Label_Name = '" & Settings_Labels_Add.TXT_Report_Name.Text.Replace("\", "\\").Replace("'", "''") & "'"))
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Settings_Labels_Add is the VB default instance. Disposing it in Finally, on every
            ' path, makes the next use create a fresh form with empty fields.
            Settings_Labels_Add.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the template row by nr01 and then its field rows by label_nr01. After reloading the
    ''' list, the selection is cleared, which empties TXT_Kwd_Maketas through
    ''' LUE_Maketes_EditValueChanged.
    ''' </summary>
    Private Sub BTN_Delete_Report_Click(sender As Object, e As EventArgs) Handles BTN_Delete_Report.Click
        Try
            If LUE_Maketes.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει Μακέτα.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            If XtraMessageBox.Show("Να γίνει διαγραφή της επιλεγμένης μακέτας [" & LUE_Maketes.Text & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_labels WHERE nr01 = '" & LUE_Maketes.EditValue.ToString & "'")
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_labels_cols WHERE label_nr01 = '" & LUE_Maketes.EditValue.ToString & "'")
                Fr_Refresh_LUE_Maketes()
                LUE_Maketes.EditValue = Nothing
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Report_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BNT_Edit_Report_Name_Click(sender As Object, e As EventArgs) Handles BNT_Edit_Report_Name.Click
        Try
            If LUE_Maketes.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει Μακέτα.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            ' XtraInputBox.Show returns Nothing when the user cancels, so only a confirmed entry
            ' reaches the update. The box opens prefilled with the current template name.
            Dim inputEditor As New TextEdit()
            Dim args As New DevExpress.XtraEditors.XtraInputBoxArgs With {
                                    .Caption = "Ονομασία Μακέτας",
                                    .Prompt = "Νέο Όνομα Μακέτας:",
                                    .Editor = inputEditor,
                                    .DefaultResponse = LUE_Maketes.Text
                                    }
            ' Index 0 makes the first button the default one, so pressing Enter confirms.
            args.DefaultButtonIndex = 0
            'result contains the string entered by the user
            Dim result As Object
            result = DevExpress.XtraEditors.XtraInputBox.Show(args)
            If Not result Is Nothing Then
                ' The template code is captured before the update and the list reload. It is
                ' written back afterwards as Int64 so the lookup reselects the renamed row.
                Dim Label_Type_ID As String = LUE_Maketes.EditValue.ToString
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_labels SET Label_Name = '" & result.ToString.Replace("\", "\\").Replace("'", "''") & "' WHERE nr01 = '" & LUE_Maketes.EditValue.ToString & "'")
                Fr_Refresh_LUE_Maketes()
                LUE_Maketes.EditValue = Convert.ToInt64(Label_Type_ID)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BNT_Edit_Report_Name_Click): " & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the fields of the selected template into "Report_Columns", ordered by nr01. That row
    ''' order becomes the order of the selected columns in the preview query built by
    ''' BTN_Edit_Report_Click.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_Click(sender As Object, e As EventArgs) Handles BTN_Refresh_Grid.Click
        Try
            If LUE_Maketes.EditValue Is Nothing Then Return
            Dim Query_Maketes_Cols As String = "SELECT
                    nr01            AS `Κωδ.`,
                    Col_Description AS `Περιγραφή`,
                    Col_Name        AS `Πεδίο`
                FROM [DEM_DB].m0_labels_cols
                WHERE Label_Nr01 = '" & LUE_Maketes.EditValue.ToString & "'
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Report_Columns") Then TMP_DataSet.Tables.Remove("Report_Columns")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Maketes_Cols, "Report_Columns"))
            Grid_Report.DataSource = TMP_DataSet.Tables("Report_Columns")
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_Grid_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Two input boxes share the same args: the first answer is the field name and the second the
    ''' description. Cancelling either box stops before anything is written. Only descriptions must
    ''' be unique within a template; a repeated field name is accepted.
    ''' </summary>
    Private Sub BTN_Add_New_Col_Click(sender As Object, e As EventArgs) Handles BTN_Add_New_Col.Click
        Try
            If LUE_Maketes.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει Μακέτα.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            Dim inputEditor As New TextEdit()
            Dim args As New DevExpress.XtraEditors.XtraInputBoxArgs With {
                                    .Caption = "Ορισμός Πεδίων Εκτύπωσης",
                                    .Prompt = "Όνομα Πεδίου (ColumnName):",
                                    .Editor = inputEditor
                                    }
            args.DefaultButtonIndex = 0
            'result contains the string entered by the user
            Dim ResultColName As Object
            ResultColName = DevExpress.XtraEditors.XtraInputBox.Show(args)
            If Not ResultColName Is Nothing Then
                ' Only the prompt changes, so the second box keeps the same caption, editor and
                ' default button as the first.
                args.Prompt = "Πέριγραφή Πεδίου:"
                Dim ResultDescr As Object
                ResultDescr = DevExpress.XtraEditors.XtraInputBox.Show(args)
                If Not ResultDescr Is Nothing Then
                    ' The description is escaped the same way as in the insert below, so the count
                    ' compares against the text as it would be stored. For example, if "Τιμή"
                    ' already exists for this template, the count is 1, the warning is shown and
                    ' nothing is inserted.
                    Dim Count_Descr As Integer = RETURN_SINGLE_VALUE("SELECT COUNT(*) FROM [DEM_DB].m0_labels_Cols WHERE label_nr01 = '" & LUE_Maketes.EditValue.ToString & "' AND Col_Description = '" & ResultDescr.ToString.Replace("\", "\\").Replace("'", "''") & "'")
                    If Count_Descr = 0 Then
                        DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_Labels_Cols (Label_nr01, Col_Description, Col_Name) VALUES (" & vbCrLf &
"'" & LUE_Maketes.EditValue.ToString & "', " & vbCrLf &
"'" & ResultDescr.ToString.Replace("\", "\\").Replace("'", "''") & "', " & vbCrLf &
"'" & ResultColName.ToString.Replace("\", "\\").Replace("'", "''") & "')")
                        BTN_Refresh_Grid.PerformClick()
                    Else
                        XtraMessageBox.Show("Η περιγραφή που πληκτρολογήσατε υπάρχει ήδη σε αυτή τη Μακέτα", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Add_New_Col_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Delete_Column_Click(sender As Object, e As EventArgs) Handles BTN_Delete_Column.Click
        Try
            ' A negative FocusedRowHandle means no data row is focused, for example when the grid
            ' is empty.
            If GV_Report.FocusedRowHandle < 0 Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει πεδίο Μακέτας.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            If XtraMessageBox.Show("Να γίνει διαγραφή του επιλεγμένου πεδίου [" & GV_Report.GetRowCellValue(GV_Report.FocusedRowHandle, "Περιγραφή").ToString & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Deletes a single field row, identified by the nr01 shown in the "Κωδ." column of
                ' the focused row.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_labels_cols WHERE nr01 = '" & GV_Report.GetRowCellValue(GV_Report.FocusedRowHandle, "Κωδ.").ToString & "'")
                BTN_Refresh_Grid.PerformClick()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Column_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a preview query from the grid and hands it to Settings_Report_Designer. Each row adds
    ''' `Col_Name` AS `Col_Description`. Example with rows (code, Κωδικός) and (name, Όνομα): SELECT
    ''' `code` AS `Κωδικός`, `name` AS `Όνομα` FROM the chosen Table_Name LIMIT 20.
    ''' </summary>
    Private Sub BTN_Edit_Report_Click(sender As Object, e As EventArgs) Handles BTN_Edit_Report.Click
        Try
            If LUE_Maketes.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει Μακέτα.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            ' At least one field is required, since a query with no columns would read "SELECT
            ' FROM".
            If GV_Report.RowCount < 1 Then
                XtraMessageBox.Show("Δεν έχετε προσθέσει κανένα πεδίο για την Μακέτα.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            Dim Query_Temp As String = "SELECT " & vbCrLf
            ' Προσθέτει Ονομασίες Πεδίων
            For i = 0 To GV_Report.RowCount - 1 Step 1
                ' Embedded backticks are doubled so a name containing a backtick stays a single
                ' quoted identifier. A comma is added after every row except the last.
                Query_Temp &= "`" & GV_Report.GetRowCellValue(i, "Πεδίο").ToString.Replace("`", "``") & "` AS `" & GV_Report.GetRowCellValue(i, "Περιγραφή").ToString.Replace("`", "``") & "`"
                Query_Temp &= If(i <> GV_Report.RowCount - 1, ", " & vbCrLf, vbCrLf)
            Next
            ' Preview Πεδίων Πίνακα
            Query_Temp &= "FROM " & RETURN_SINGLE_VALUE("SELECT Table_Name FROM [DEM_DB].m0_labels_types WHERE nr01 = '" & LUE_Pinakas_Dedomenwn.EditValue.ToString & "'") & vbCrLf
            Query_Temp &= "LIMIT 20"
            Settings_Report_Designer.Report_Query = Query_Temp
            ' The template code is passed as Integer via CInt, along with the shown name, before
            ' the designer's default instance is opened modally.
            Settings_Report_Designer.Label_Report_ID = CInt(LUE_Maketes.EditValue)
            Settings_Report_Designer.Label_Report_Name = LUE_Maketes.Text
            Settings_Report_Designer.ShowDialog()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Edit_Report_Click): " & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the column-header context menu, so sorting, grouping and column options are not
    ''' offered there. Other menu types are left unchanged, and any exception while clearing is
    ''' ignored.
    ''' </summary>
    Private Sub GV_Report_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_Report.PopupMenuShowing
        Try
            ' If menu type is column, clear all items
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then
                DirectCast(e.Menu, DevExpress.Utils.Menu.DXSubMenuItem).Items.Clear()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes only this user's lock row for 'm0_Labels'. A form closed early because of another
    ''' user's lock therefore leaves that lock intact. The form is then disposed.
    ''' </summary>
    Private Sub Settings_Labels_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        DATABASE_DELETE("DELETE FROM [DEM_DB].m0_locked_recs WHERE Table_Name = 'm0_Labels' AND User = '" & MainForm.Username & "'")
        Me.Dispose()
    End Sub
End Class
