Imports MySql.Data
Imports MySql.Data.MySqlClient

Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Emf
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles grid context-menu actions on the item list. They link a gallery image to the
    ''' selected rows or remove that link, restore edited cells from Fr_dictionary, and blank or
    ''' zero selected cells through the grid editor. When the group checklist changes, the subgroup
    ''' checklist is reloaded. Image actions write to the database per row key ("ΜΚ") and drop that
    ''' key from Dic_Images. Undo and zeroing both end by calling Fr_Mark_Changed_Values, so change
    ''' highlighting follows the altered Fr_dictionary.
    ''' </summary>
    Private Sub On_Image_Set_ItemClick(sender As Object, e As EventArgs)
        Try
            If Image_Set.ShowDialog() = DialogResult.OK Then

                ' The one gallery id chosen in the dialog is applied to every selected row; with
                ' no rows selected the loop simply does nothing.
                Dim Selected_Image_Id As String = Image_Set.Selected_Image_Nr01
                Dim Selected_Rows() As Integer = GV_List.GetSelectedRows()

                For i As Integer = 0 To Selected_Rows.Length - 1
                    Dim Selected_Row_Index As Integer = Selected_Rows(i)

                    ' A null "ΜΚ" cell throws on ToString and lands in the catch, but rows earlier
                    ' in the loop have already been written to the database.
                    Dim _Key As String = GV_List.GetRowCellValue(Selected_Row_Index, "ΜΚ").ToString()
                    Dim _Query As String = "SELECT nr01 FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = '" & _Key & "'"
                    Dim _Exists_Image_Link As String = RETURN_SINGLE_VALUE(_Query)
                    ' An empty result means this key has no link row yet, so one is inserted.
                    ' Otherwise the existing link row, found by its nr01, is repointed, so this
                    ' path never adds a second link for a key that already has one.
                    If _Exists_Image_Link = "" Then
                        DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_image_apothikhs (nr01_image, nr01_i00) VALUES (" & Selected_Image_Id & ", " & _Key & ")")
                    Else
                        DATABASE_UPDATE("UPDATE [DEM_DB].m0_image_apothikhs SET nr01_image = " & Selected_Image_Id & " WHERE nr01 = '" & _Exists_Image_Link & "'")
                    End If
                    ' The cached entry is dropped so Dic_Images no longer holds the previous image
                    ' under this key.
                    If Dic_Images.ContainsKey(_Key) Then Dic_Images.Remove(_Key)
                    ' The grid cell gets the gallery name straight away instead of the whole list
                    ' being reloaded.
                    GV_List.SetRowCellValue(Selected_Row_Index, "Περιγραφή Εικόνας", RETURN_SINGLE_VALUE("SELECT name FROM [DEM_DB].m0_image_gallery WHERE nr01 = '" & Selected_Image_Id & "'"))
                Next

                GV_List.LayoutChanged()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (On_Image_Set_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The dialog is disposed whether it was accepted, cancelled or failed.
            Image_Set.Dispose()
        End Try
    End Sub

    Private Sub On_Image_Remove_ItemClick(sender As Object, e As EventArgs)
        Try
            ' Only Yes proceeds; No and Cancel both leave the data untouched.
            If XtraMessageBox.Show("Να γίνει κατάργηση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then

                Dim Selected_Rows() As Integer = GV_List.GetSelectedRows()

                For i As Integer = 0 To Selected_Rows.Length - 1
                    Dim Selected_Row_Index As Integer = Selected_Rows(i)

                    Dim _Key As String = GV_List.GetRowCellValue(Selected_Row_Index, "ΜΚ").ToString()
                    ' Deletes every link row for the key, then clears the cache entry and the
                    ' description cell to match.
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = '" & _Key & "'")
                    If Dic_Images.ContainsKey(_Key) Then Dic_Images.Remove(_Key)
                    GV_List.SetRowCellValue(Selected_Row_Index, "Περιγραφή Εικόνας", "")
                Next

                GV_List.LayoutChanged()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (On_Image_Remove_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GV_List_Undo_Value_Change(sender As Object, e As EventArgs)

        Try

            ' The wait form is shown only if it is not already up, and the Finally block closes it
            ' only if it is visible.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά τιμών σε εξέλιξη...")

            ' Undo_Active stays True while cells are written back and is reset in Finally even
            ' after an error.
            Undo_Active = True

            Dim Selected_Cells As GridCell() = GV_List.GetSelectedCells()

            ' Sorting is suspended so the row handles taken from GetSelectedCells keep pointing at
            ' the same rows while values change; EndSort runs in Finally.
            GV_List.BeginSort()

            For j As Integer = 0 To Selected_Cells.Count - 1

                Dim _Key As String = GV_List.GetRowCellValue(Selected_Cells(j).RowHandle, GV_List.Columns("ΜΚ")).ToString
                Dim _Field_Name As String = Selected_Cells(j).Column.FieldName.ToString
                ' Entries are keyed by row key and field, e.g. key 125 and field "Τιμή Λιανικής"
                ' give "125[[]]Τιμή Λιανικής"; a cell with no entry is skipped.
                Dim _Dic_Key As String = _Key & "[[]]" & _Field_Name

                If Fr_dictionary.ContainsKey(_Dic_Key) Then

                    ' The four hierarchy levels are restored together: undoing any one of them
                    ' restores every level of that row that has a stored entry.
                    Dim Para_Dimwn As New List(Of String)({"Ομάδα", "Υποομάδα", "Οικογένεια", "Υποοικογένεια"})
                    If Para_Dimwn.Contains(Selected_Cells(j).Column.FieldName.ToString) Then
                        For Each Item As String In Para_Dimwn
                            _Dic_Key = _Key & "[[]]" & Item
                            If Fr_dictionary.ContainsKey(_Dic_Key) Then
                                ' Element 5 of the stored entry is the value written back. The
                                ' entry is removed before the cell is set, so the restore does not
                                ' leave a stale entry behind.
                                Dim _Value As String = Fr_dictionary(_Dic_Key)(5).ToString
                                Fr_dictionary.Remove(_Dic_Key)
                                GV_List.SetRowCellValue(Selected_Cells(j).RowHandle, GV_List.Columns(Item), _Value)
                            End If
                        Next
                    Else
                        Dim _Value As String = Fr_dictionary(_Dic_Key)(5).ToString
                        Fr_dictionary.Remove(_Dic_Key)
                        GV_List.SetRowCellValue(Selected_Cells(j).RowHandle, GV_List.Columns(Selected_Cells(j).Column.FieldName.ToString), _Value)
                    End If

                End If
            Next

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_Undo_Value_Change)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The order here clears the selection, lowers the flag and resumes sorting before the
            ' changes are re-marked against the reduced dictionary.
            GV_List.ClearSelection()
            Undo_Active = False
            GV_List.EndSort()
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    Private Sub GV_List_Value_To_Zero(sender As Object, e As EventArgs)

        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αφαίρεση τιμών σε εξέλιξη...")

            ' Fields and keys are captured first in parallel lists, because focusing and editing
            ' cells below changes the focus and may move rows. Each cell is found again later by
            ' its key.
            Dim Selected_Cells As GridCell() = GV_List.GetSelectedCells()
            Dim Selected_Fields As New List(Of String)
            Dim Selected_Keys As New List(Of Integer)

            For j As Integer = 0 To Selected_Cells.Count - 1

                Selected_Fields.Add(Selected_Cells(j).Column.FieldName.ToString)
                ' CInt needs a numeric "ΜΚ"; anything else throws and stops the remaining cells.
                Selected_Keys.Add(CInt(GV_List.GetRowCellValue(Selected_Cells(j).RowHandle, GV_List.Columns("ΜΚ"))))

            Next

            For i As Integer = 0 To Selected_Fields.Count - 1

                Dim _Zero As String = ""

                ' Text fields are blanked, and lookup and price fields get "0". Any other column
                ' is skipped, so a selection of "Τιμή Λιανικής" plus an unlisted column changes
                ' only the price.
                Select Case Selected_Fields(i).ToString
                    Case "Περιγραφή", "Δεύτερη Περιγραφή", "Συνοπτική Περιγραφή Gr",
                                      "Barcode", "Δευτερεύουσα Μονάδα Μέτρησης",
                                      "Λεκτικό 1 (Κωδ. Amparex)", "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)",
                                      "Λεκτικό 3 (GTIN)",
                                      "Αντιστοιχία (Κωδ. Εργοστασίου)"

                        _Zero = ""

                    Case "Προμηθευτής", "Κατασκευαστής", "Ομάδα", "Υποομάδα", "Οικογένεια", "Υποοικογένεια"

                        _Zero = "0"

                    Case "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς", "Τιμή Υπερχονδρικής",
                         "Τιμή Χονδρικής", "Τιμή Λιανικής", "Αριθμός 1 (Ταξινόμηση B2B)"

                        _Zero = "0"
                    Case Else
                        Continue For
                End Select

                GV_List.FocusedColumn = GV_List.Columns(Selected_Fields(i).ToString)
                ' The row is found by matching the key's display text from row 0 onward, not by
                ' the original handle.
                GV_List.FocusedRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Selected_Keys(i).ToString)

                ' The value goes through the in-place editor so the grid's normal edit path runs
                ' for it, with No_Need_To_Validate raised first.
                GV_List.ShowEditor()

                If GV_List.ActiveEditor IsNot Nothing Then
                    No_Need_To_Validate = True
                    GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
                    GV_List.ActiveEditor.EditValue = _Zero
                    GV_List.RefreshData()
                End If

            Next

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_Value_To_Zero)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            GV_List.ClearSelection()
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try


    End Sub

    Private Sub CHK_Omades_Eidwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Omades_Eidwn.EditValueChanged
        Fr_Combo_Ypoomades_Refresh()
    End Sub

    Private Sub Fr_Combo_Ypoomades_Refresh()

        Try

            ' A non-empty EditValue is the comma list of checked group codes used directly in IN,
            ' e.g. "3,7" gives IN (3,7). When nothing is checked, "'-1'" keeps the IN list from
            ' being empty.
            Dim _Allowed As String = If(CHK_Omades_Eidwn.EditValue.ToString <> "", CHK_Omades_Eidwn.EditValue.ToString, "'-1'")

            ' A fixed row with code '0' and a blank name is unioned in, so the list has that entry
            ' even when no subgroup matches.
            Dim query As String = "SELECT
					'0'					AS `Κωδικός`,
					' '					AS `Υποομάδα`
				UNION SELECT
					nr01				AS `Κωδικός`,
					p00					AS `Υποομάδα`
				FROM [PEG_DB].i22
				WHERE p01 IN ( " & _Allowed & ") " & ControlChars.NewLine & "				ORDER BY `Υποομάδα`"

            ' The old table is removed first because a DataSet cannot hold two tables with the
            ' same name.
            If TMP_DataSet.Tables.Contains("YpoOmada") Then TMP_DataSet.Tables.Remove("YpoOmada")
            TMP_DataSet.Tables.Add(RETURN_TABLE(query, "YpoOmada"))

            REP_CHK_YpoOmades_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_YpoOmades_Eidwn.DisplayMember = "Υποομάδα"
            REP_CHK_YpoOmades_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_YpoOmades_Eidwn.DataSource = TMP_DataSet.Tables("YpoOmada")
            REP_CHK_YpoOmades_Eidwn.GetItems()

            ' Every code, including '0', is selected. After each group change all subgroups start
            ' checked and earlier subgroup choices are dropped.
            Dim Selected_Values = (From rw In TMP_DataSet.Tables("YpoOmada")
                                   Select rw("Κωδικός")).ToList()
            CHK_YpoOmades_Eidwn.EditValue = String.Join(",", Selected_Values)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Ypoomades_Refresh)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
