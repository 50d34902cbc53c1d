Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraSplashScreen

Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Private Variables"

#End Region

#Region "Controls"

#End Region

#Region "GridView Edit"

    ''' <summary>
    ''' Clears the selected grid cells: text and characteristic columns get an empty string, the
    ''' supplier, manufacturer, price and number columns get "0", and any other column is skipped.
    ''' Each value is written through the cell's in-place editor instead of straight into the data
    ''' source.
    ''' </summary>
    Private Sub GV_List_Value_To_Zero(sender As Object, e As EventArgs)
        Try
            ' The wait form is opened only if it is not already showing, so this routine also
            ' works while another operation has it open.
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Αφαίρεση τιμών σε εξέλιξη...")
            Dim Selected_Column_List As List(Of String)
            Dim Selected_Row_List As List(Of Integer)
            ' Builds two parallel lists, where index i holds a cell's column field name and its
            ' row's ΜΚ value. Rows are found again later by ΜΚ, not by row handle. For example,
            ' selecting "Τιμή Λιανικής" and "Barcode" in the row with ΜΚ 15 gives columns [Τιμή
            ' Λιανικής, Barcode] and rows [15, 15].
            Dim Selected_Cells() As GridCell = GV_List.GetSelectedCells()
            Selected_Column_List = New List(Of String)
            Selected_Row_List = New List(Of Integer)
            For i_Value As Integer = 0 To Selected_Cells.Count - 1
                Selected_Column_List.Add(Selected_Cells(i_Value).Column.FieldName.ToString)
                Selected_Row_List.Add(GV_List.GetRowCellValue(Selected_Cells(i_Value).RowHandle, GV_List.Columns("ΜΚ")))
            Next

            For i2 As Integer = 0 To Selected_Column_List.Count - 1
                Dim EditValue As String = ""
                Select Case Selected_Column_List(i2).ToString
                    Case "Περιγραφή",
                        "Δεύτερη Περιγραφή",
                        "Συνοπτική Περιγραφή Gr",
                        "Barcode",
                        "Δευτερεύουσα Μονάδα Μέτρησης",
                        "Λεκτικό 1 (Κωδ. Amparex)",
                        "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)",
                        "Λεκτικό 3 (GTIN)",
                        "Στυλ1",
                        "Μοντέλο1",
                        "Τύπος1",
                        "Σειρά1",
                        "Αντιστοιχία (Κωδ. Εργοστασίου)"
                        EditValue = ""
                    Case "Προμηθευτής", "Κατασκευαστής"
                        EditValue = "0"
                    ' Price columns share the value "0" with the supplier and manufacturer
                    ' columns. They sit in a separate Case, so changing either group leaves the
                    ' other alone.
                    Case "Τιμή Αγοράς",
                        "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)",
                        "Τιμή Λιανικής",
                        "Τιμή Χονδρικής",
                        "Τιμή Υπερχονδρικής",
                        "Αριθμός 1 (Ταξινόμηση B2B)"
                        EditValue = "0"
                    Case Else
                        ' A column that appears in no Case and is not in TX_Xarakthristika_List is
                        ' left unchanged by Continue For. The cell is then never focused or
                        ' edited.
                        If TX_Xarakthristika_List.Contains(Selected_Column_List(i2).ToString) Then : EditValue = ""
                        Else : Continue For : End If
                End Select

                GV_List.FocusedColumn = GV_List.Columns(Selected_Column_List(i2).ToString)
                ' The row is found by the display text of its ΜΚ cell, searching from row 0. This
                ' relies on ΜΚ values being unique among the visible rows.
                GV_List.FocusedRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Selected_Row_List(i2).ToString)
                GV_List.ShowEditor()

                ' ShowEditor may not open an editor, for example on a read-only cell. In that case
                ' the cell is quietly skipped.
                If GV_List.ActiveEditor IsNot Nothing Then
                    No_Need_To_Validate = True
                    ' The Default firing mode raises EditValueChanged as soon as the value is
                    ' assigned, rather than after a buffering delay.
                    GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = EditValueChangedFiringMode.Default
                    GV_List.ActiveEditor.EditValue = EditValue
                    GV_List.RefreshData()
                End If
            Next
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_Value_To_Zero)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block runs after success and after an error. It clears the selection,
            ' calls Fr_Mark_Changed_Values and closes the wait form.
            GV_List.ClearSelection()
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then : SplashScreenManager1.CloseWaitForm() : End If
        End Try
    End Sub

#End Region

#Region "Combobox Editor"

#Region "Fr_Combo_Ypoomades_Refresh"
    ''' <summary>
    ''' Reloads the subgroup lookup every time the checked group list changes. The checked EditValue
    ''' text is placed directly inside IN (...). When nothing is checked, '-1' is used so that the
    ''' IN list is never empty.
    ''' </summary>
    Private Sub CHK_Omades_Eidwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Omades_Eidwn.EditValueChanged
        Try
            Dim Sql_Code As String = "SELECT
						i22.nr01				AS `Κωδικός`,
						i22.p00					AS `Υποομάδα`
					FROM [PEG_DB].i54
					LEFT JOIN [PEG_DB].i22 ON i54.p011 = i22.nr01
					WHERE i54.p011 <> ''
					  AND i22.p01 IN ( " & If(CHK_Omades_Eidwn.EditValue.ToString <> "", CHK_Omades_Eidwn.EditValue.ToString, "'-1'") & ") 
					GROUP BY i54.p011
					ORDER BY `Υποομάδα`"

            ' The old table is removed first because a DataSet rejects a second table with the
            ' same name.
            If TMP_DataSet.Tables.Contains("YpoOmada") Then : TMP_DataSet.Tables.Remove("YpoOmada") : End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql_Code, "YpoOmada"))

            REP_LUE_Ypoomades_Eidwn.DisplayMember = "Υποομάδα"
            REP_LUE_Ypoomades_Eidwn.ValueMember = "Κωδικός"
            REP_LUE_Ypoomades_Eidwn.DataSource = TMP_DataSet.Tables("YpoOmada")
            ' PopulateColumns builds the columns in SELECT order, so Columns(0) is Κωδικός and
            ' Columns(1) is Υποομάδα. Their widths of 50 and 200 add up to the 250 minimum popup
            ' width.
            REP_LUE_Ypoomades_Eidwn.PopulateColumns()
            REP_LUE_Ypoomades_Eidwn.Columns(0).Width = 50
            REP_LUE_Ypoomades_Eidwn.Columns(1).Width = 200
            REP_LUE_Ypoomades_Eidwn.PopupFormMinSize = New Size(250, 250)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Ypoomades_Refresh)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub REP_LUE_Ypoomades_Eidwn_EditValueChanging(sender As Object, e As ChangingEventArgs) Handles REP_LUE_Ypoomades_Eidwn.EditValueChanging
        ' The subgroup cannot change while value editing is on. Setting e.Cancel keeps the
        ' previous value.
        If CHK_Enable_Edit.Checked Then
            XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Απενεργοποιήστε πρώτα την Τροποποίηση Τιμών.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub LUE_Ypoomades_Eidwn_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Ypoomades_Eidwn.EditValueChanged
        ' Only records that the subgroup changed. Nothing is reloaded here.
        Ypoomada_Changed = True
    End Sub

#End Region

#End Region

End Class
