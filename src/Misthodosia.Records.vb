' Lists the payroll records in the grid GV_List and handles adding, editing, deleting, copying and
' bulk-adding them. Add and edit both open the Misthodosia_Add_Edit dialog, then reload only the
' affected row through Fr_Search_After_Add_Edit_GV_List. That row is merged into the local
' "View_Main" table, so the grid updates without a full refresh. Edit and delete lock the record
' first and unlock it in Finally. Changes to the year, month or store filters re-run queries, and
' closing the form saves every grid view's layout.
Imports DevExpress.XtraEditors
Partial Public Class Misthodosia
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"

#End Region

    ''' <summary>
    ''' Opens the editor only when the double-click lands on a row or row cell, so clicks on headers
    ''' or empty space do nothing. If e is not a DXMouseEventArgs, the Nothing it yields raises
    ''' inside the Try and the empty Catch drops it silently.
    ''' </summary>
    Private Sub GV_List_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim dxMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)

            Dim View = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim hInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = View.CalcHitInfo(dxMouseEventArgs.Location)
            If hInfo.InRow OrElse hInfo.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the Copy_Headers_Enabled flag and the grid's clipboard header option in step with the
    ''' menu check item, so both always flip together.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            TryCast(GV_List, DevExpress.XtraGrid.Views.Grid.GridView).OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            TryCast(GV_List, DevExpress.XtraGrid.Views.Grid.GridView).OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Copies from whichever view has focus, which may be a detail view rather than GV_List. The
    ''' clipboard mode set here stays on that view after the copy.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim GV = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            GV.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            GV.CopyToClipboard()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." + vbCrLf + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain-text copy except for Formatted mode. The mode stays set on the focused
    ''' view until the next copy call changes it.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim GV = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            GV.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            GV.CopyToClipboard()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." + vbCrLf + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub


    Private Sub BTN_Add_Record_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Do_Edit must be set to False before ShowDialog so the shared dialog opens in insert mode.
    ''' Last_Inserted_ID &gt; 0 is taken as proof that a row was saved. For an ID of 57, the new row
    ''' is fetched, appended to View_Main, then located by its "Κωδ." text and made the sole
    ''' selected and focused row.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            Misthodosia_Add_Edit.Do_Edit = False
            If Misthodosia_Add_Edit.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Misthodosia_Add_Edit.Last_Inserted_ID > 0 Then
                    Dim New_Record_ID As Integer = Misthodosia_Add_Edit.Last_Inserted_ID

                    Dim Row_Index As Integer = -1

                    Fr_Search_After_Add_Edit_GV_List(New_Record_ID)
                    For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        TMP_DataSet.Tables("View_Main").ImportRow(row)
                    Next

                    ' LocateByDisplayText searches from row handle 0 and compares display text, so
                    ' the ID is passed as a string. A result of -1 means the row is not visible,
                    ' for example when a grid filter hides it, and selection is left unchanged.
                    Row_Index = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), New_Record_ID.ToString)
                    If Row_Index >= 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(Row_Index)
                        GV_List.FocusedRowHandle = Row_Index
                    End If
                End If
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." + vbCrLf + "Σφάλμα:  " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every path, including Cancel and errors, so each call to this method gets a
            ' fresh dialog instance.
            Misthodosia_Add_Edit.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the query from the Query_GV_List template by filling its four placeholders. WHERE
    ''' becomes a filter on the given ID and the others become empty, so for ID 57 the template
    ''' yields only that record. The result replaces any earlier "View_Main_Edited_Rows" table,
    ''' because adding a second table with the same name to the DataSet would throw.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ByVal ID As Integer)

        Dim SQL_Query As String = Query_GV_List
        SQL_Query = SQL_Query.Replace("[%%WHERE%%]", "WHERE Misthodosia.nr01 = " & ID)
        SQL_Query = SQL_Query.Replace("[%%HAVING%%]", "")
        SQL_Query = SQL_Query.Replace("[%%GROUP%%]", "")
        SQL_Query = SQL_Query.Replace("[%%ORDER%%]", "")

        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then
            TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        End If
        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main_Edited_Rows"))
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub

    ''' <summary>
    ''' The guard needs a loaded query, at least one row, a real focused data row (handle &gt;= 0)
    ''' and a non-empty "Κωδ." value before anything is locked. The Exit Sub statements sit inside
    ''' the Try, so the Finally unlock also runs on those paths, with ID still -1 if no row was
    ''' chosen.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        Dim F_Row As Integer
        Dim ID As Integer = -1
        Try
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                F_Row = GV_List.FocusedRowHandle
            End If
            ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))
            ' If the lock call returns False, the edit is abandoned; the Finally block still runs.
            If Not Lock_Record_For_Edit(SQL_Table_Name, ID) Then Exit Sub

            ' Do_Edit and Do_Edit_ID must be set before ShowDialog so the dialog loads the
            ' existing record instead of starting a blank one.
            Misthodosia_Add_Edit.Do_Edit = True
            Misthodosia_Add_Edit.Do_Edit_ID = ID
            If Misthodosia_Add_Edit.ShowDialog = Windows.Forms.DialogResult.OK Then
                Fr_Search_After_Add_Edit_GV_List(ID)
                ' Overwrites each matching View_Main row in place through ItemArray, which assigns
                ' by column position. Both tables therefore need the same column order, which
                ' holds because both come from Query_GV_List.
                For Each row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    Dim drows = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                    For Each drow In drows
                        Dim rowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(drow)
                        If rowIndex >= 0 Then
                            TMP_DataSet.Tables("View_Main").Rows(rowIndex).ItemArray = row.ItemArray
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." + vbCrLf + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
            Misthodosia_Add_Edit.Dispose()
        End Try
    End Sub

    Private Sub BTN_Remove_Record_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Uses the same selection guard and lock as editing. Deletion needs two Yes answers; answering
    ''' No to either leaves the data untouched but still reaches the Finally unlock.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        Dim SQL_String As String
        Dim ID As Integer = -1
        Try
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                Dim F_Row As Integer = GV_List.FocusedRowHandle
            End If

            ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))
            If Not Lock_Record_For_Edit(SQL_Table_Name, ID) Then Exit Sub

            If DevExpress.XtraEditors.XtraMessageBox.Show("Θέλετε να διαγράψετε την κίνηση μισθοδοσίας με [Κωδ. " + CStr(ID) + "] ?",
                                                          "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?",
                                                             "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' The ID is sent as a quoted literal in the WHERE clause on nr01, against the
                    ' table named by SQL_Table_Name under the [DEM_DB] prefix.
                    SQL_String = "DELETE FROM [DEM_DB]." + SQL_Table_Name + " WHERE nr01 = '" + CStr(ID) + "'"
                    DATABASE_DELETE(SQL_String)

                    ' Drops the deleted record from the local View_Main table so the grid reflects
                    ' the deletion without reloading from the database.
                    Dim drows = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                    For Each drow In drows
                        TMP_DataSet.Tables("View_Main").Rows.Remove(drow)
                    Next

                    DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " + CStr(ID) + vbCrLf + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
        End Try
    End Sub

    ''' <summary>
    ''' Bulk adds can create many rows, so on OK the whole list is reloaded through the refresh
    ''' button rather than merged row by row.
    ''' </summary>
    Private Sub BTN_Add_Mass_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Mass.ItemClick
        If Misthodosia_Add_Mass.ShowDialog = Windows.Forms.DialogResult.OK Then
            BTN_Refresh.PerformClick()
        End If
    End Sub

#Region "InterAction Events"
    ''' <summary>
    ''' Handles both the year and month editors, so changing either one triggers a full refresh.
    ''' </summary>
    Private Sub Spin_Year_EditValueChanged(sender As Object, e As EventArgs) Handles Spin_Year.EditValueChanged, Combo_Month.EditValueChanged
        BTN_Refresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Rebuilds the employee list for the checked stores. If no store is checked, the IN list
    ''' becomes (-1), which keeps the SQL valid and returns no rows. Sorting by enabled, then by the
    ''' display text, fixes the row order that the check loop below depends on.
    ''' </summary>
    Private Sub Combo_Katasthma_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Katasthma.EditValueChanged
        Dim SQL_String As String = "SELECT
                    m0_ergazomenoi.nr01         AS `Κωδικός`,
					enabled						AS `Ενεργός`,
					IF(Enabled = '1', CONCAT(epwnymo, ' ', onoma), CONCAT(epwnymo, ' ', onoma, ' (Ανενεργός)')) AS `Περιγραφή`
                FROM [DEM_DB].m0_ergazomenoi
				LEFT JOIN [PEG_DB].t07 ON m0_ergazomenoi.katasthma_id = t07.p01
				WHERE m0_ergazomenoi.katasthma_id IN (" + If(REP_Combo_Katasthma.GetCheckedItems.ToString <> "", REP_Combo_Katasthma.GetCheckedItems.ToString, "-1") + ") 
                ORDER BY enabled, `Περιγραφή`"
        ' The old table must be removed before adding the new one, because DataSet table names
        ' must be unique.
        If TMP_DataSet.Tables.Contains("Lista_ergazomenwn") Then TMP_DataSet.Tables.Remove("Lista_ergazomenwn")
        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Lista_ergazomenwn"))

        REP_Combo_Ergazomenos.SelectAllItemCaption = "(Επιλογή Όλων)"
        REP_Combo_Ergazomenos.DisplayMember = "Περιγραφή"
        REP_Combo_Ergazomenos.ValueMember = "Κωδικός"
        REP_Combo_Ergazomenos.DataSource = TMP_DataSet.Tables("Lista_ergazomenwn")

        ' GetItems fills Items from the new DataSource, so item i matches row i of
        ' "Lista_ergazomenwn".
        REP_Combo_Ergazomenos.GetItems()

        ' Pre-checks only active employees. For example, rows whose Ενεργός values are 1, 0, 1
        ' give Checked, Unchecked, Checked.
        For i As Integer = 0 To REP_Combo_Ergazomenos.Items.Count - 1
            REP_Combo_Ergazomenos.Items(i).CheckState = If(CBool(TMP_DataSet.Tables("Lista_ergazomenwn").Rows(i).Item("Ενεργός")) = True, CheckState.Checked, CheckState.Unchecked)
        Next
        ' Pushes the checked set into the editor's value so it takes effect without user
        ' interaction.
        Combo_Ergazomenos.EditValue = REP_Combo_Ergazomenos.GetCheckedItems
    End Sub

    ''' <summary>
    ''' Any effect of the find and filter toggles on the views is undone before the layouts below
    ''' are captured. Each view's layout is saved under the form name plus the view name. A failure
    ''' on one view shows a message and the loop moves on to the next.
    ''' </summary>
    Private Sub Misthodosia_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        For Each view As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
            Try
                Dim ms As New IO.MemoryStream()
                view.SaveLayoutToStream(ms)
                ' ToArray returns only the ms.Length bytes written, not the unused rest of the buffer.
                Save_Grid_Layout(MyBase.Name, view.Name, ms.ToArray)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Misthodosia_FormClosing). // Αδύνατη αποθήκευση View Layout [" + view.Name + "]" + vbCrLf + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
        ' Disposes the form directly at the end of the closing handler, after all layouts have
        ' been written.
        MyBase.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Builds a small prompt that asks whether to export only the parent list ("1") or the parent
    ''' and expanded child lists ("2"). The host reads the answer through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        ''' <summary>
        ''' The ReadOnly fields are replaced in the constructor, which VB allows. The instances
        ''' created by these initializers are never shown.
        ''' </summary>
        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup
        Public Sub New()
            Dim Layout1 As New DevExpress.XtraLayout.LayoutControl() With {.Dock = DockStyle.Fill}

            Question_Label1 = New DevExpress.XtraEditors.LabelControl() With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" + vbCrLf,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
            }

            Question_Label2 = New DevExpress.XtraEditors.LabelControl With {
                .Text = ""
            }
            ' Setting EditValue to "1" before the items exist makes "parent list only" the default
            ' answer.
            Dim New_RDG_Type As New DevExpress.XtraEditors.RadioGroup
            New_RDG_Type.EditValue = "1"
            RDG_Type = New_RDG_Type

            Question_Label3 = New DevExpress.XtraEditors.LabelControl With {
                .Text = ""
            }

            Question_Label4 = New DevExpress.XtraEditors.LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." + vbCrLf + "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." + vbCrLf,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical,
                .ForeColor = Color.Blue
            }

            'Values for Radio Boxes (It seems useless but actually it is necessary to set the value by default)
            Dim rgItem1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim rgItem2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {rgItem1, rgItem2})
            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            ' The empty labels Question_Label2 and Question_Label3 act as spacers between the
            ' question, the options and the notes.
            Layout1.AddItem(String.Empty, Question_Label1)
            Layout1.AddItem(String.Empty, Question_Label2)
            Layout1.AddItem(" ", RDG_Type)
            Layout1.AddItem(String.Empty, Question_Label3)
            Layout1.AddItem("  ", Question_Label4)

            Controls.Add(Layout1)

            ' Base size 500 by 150 is scaled by the main form's ratios. With a Y_Ratio of 1.25,
            ' the height is 187.5, and CInt's banker's rounding gives 188.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)
        End Sub

        ''' <summary>
        ''' Returns "1" or "2", matching the radio item values. It defaults to "1" because of the
        ''' preset EditValue.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class

End Class
