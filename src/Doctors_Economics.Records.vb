' Handles the per-doctor records in the banded grid GV_List: adding, editing and deleting rows,
' recomputing running balances and footer totals, gating exports, and saving grid layouts when the
' form closes. Add and edit both go through the Doctors_Economics_Add_Edit dialog. Afterwards only
' the affected record is refetched, by filling the Query_GV_List placeholders for one ID into a
' scratch table "View_Main_Edited_Rows", and that table is then merged into "View_Main". Edit and
' delete lock the record with Lock_Record_For_Edit before acting and call Unlock_Record_After_Edit
' in Finally. MessageControl is a small prompt whose RDG_Value tells a caller whether to export
' only the parent list or the expanded child lists too.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports Microsoft.Win32

Partial Public Class Doctors_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Prompt control built entirely in its constructor. A caller reads RDG_Value after showing it:
    ''' "1" means parent list only and "2" means parent and child lists.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        Public Sub New()
            Dim Main_Control As New LayoutControl With {
                    .Dock = DockStyle.Fill
                }
            ' The constructor replaces the controls that the field initializers created, and only
            ' these new instances are placed in the layout.
            Question_Label1 = New LabelControl With {
                    .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf,
                    .AutoSizeMode = LabelAutoSizeMode.Vertical
                }
            Question_Label2 = New LabelControl With {
                    .Text = ""
                }
            ' Starting at "1" means RDG_Value returns "1" even if the user never touches the radio
            ' group, so EditValue is not Nothing when the property reads it.
            RDG_Type = New RadioGroup() With {
                    .EditValue = "1"
                }

            Dim Item1 = New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                    .Description = "Γονική Λίστα",
                    .Value = "1"
                }
            Dim Item2 = New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                    .Description = "Γονική και Θυγατρικές Λίστες",
                    .Value = "2"
                }
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {Item1, Item2})
            ' A single column stacks the two choices vertically instead of side by side.
            RDG_Type.Properties.Columns = 1
            Question_Label3 = New LabelControl With {
                    .Text = ""
                }
            Question_Label4 = New LabelControl With {
                    .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf &
                            "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf,
                    .AutoSizeMode = LabelAutoSizeMode.Vertical,
                    .ForeColor = Color.Blue
                }



            ' The order of AddItem calls sets the top-to-bottom order in the layout, and the blank
            ' or space captions keep the items without visible label text.
            Main_Control.AddItem(String.Empty, Question_Label1)
            Main_Control.AddItem(String.Empty, Question_Label2)
            Main_Control.AddItem(" ", RDG_Type)
            Main_Control.AddItem(String.Empty, Question_Label3)
            Main_Control.AddItem("  ", Question_Label4)

            Controls.Add(Main_Control)

            ' Size is scaled by the main form ratios; for example, X_Ratio 1.5 turns the base
            ' width of 500 into 750.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)
        End Sub

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Opens the add/edit dialog in add mode for the current doctor. On OK with a new ID, it
    ''' fetches that one record, appends it to View_Main and focuses it, so the grid updates without
    ''' reloading the whole list. The dialog is disposed in Finally whether or not the dialog
    ''' succeeded or an error occurred.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            Doctors_Economics_Add_Edit.Do_Edit = False
            Doctors_Economics_Add_Edit.Doctor_ID = CInt(Doctor_Code)

            If Doctors_Economics_Add_Edit.ShowDialog() = DialogResult.OK Then
                ' Only a positive ID is treated as an inserted record; otherwise the grid is left
                ' untouched.
                If Doctors_Economics_Add_Edit.Last_Inserted_ID > 0 Then
                    Dim ID As Integer = Doctors_Economics_Add_Edit.Last_Inserted_ID
                    Dim RowHandle As Integer = -1
                    Fr_Search_After_Add_Edit_GV_List(ID)

                    ' ImportRow copies each fetched row into View_Main, so the scratch table can
                    ' be dropped and rebuilt on the next call.
                    For Each NewRow1 As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        TMP_DataSet.Tables("View_Main").ImportRow(NewRow1)
                    Next

                    ' Searches the "Κωδ." column from row 0 for the ID's text. If the row is not
                    ' visible, for example because a filter hides it, the handle is negative and
                    ' the selection is left unchanged.
                    RowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), ID.ToString)
                    If RowHandle >= 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(RowHandle)
                        GV_List.FocusedRowHandle = RowHandle
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbCrLf &
                                "Σφάλμα:  " & ex.Message & " " & ex.InnerException?.ToString(), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Doctors_Economics_Add_Edit.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the query template's placeholders so it returns a single record; for ID 42 the WHERE
    ''' becomes "WHERE m1_doctors_economics.nr01 = 42". Any old scratch table is removed first,
    ''' because adding a second table with the same name to the DataSet throws.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)
        Dim TMP_TEXT As String = Query_GV_List
        TMP_TEXT = TMP_TEXT.Replace("[%%WHERE%%]", "WHERE m1_doctors_economics.nr01 = " & ID)
        TMP_TEXT = TMP_TEXT.Replace("[%%HAVING%%]", "")
        TMP_TEXT = TMP_TEXT.Replace("[%%GROUP%%]", "GROUP BY m1_doctors_economics.nr01")
        TMP_TEXT = TMP_TEXT.Replace("[%%ORDER%%]", "ORDER BY `Ημερομηνία`, `Ώρα`")
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") = True Then _
            TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_TEXT, "View_Main_Edited_Rows"))
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Edits the focused record. It checks that a row with a code is focused, locks it, opens the
    ''' dialog in edit mode, and on OK overwrites the matching View_Main rows in place with the
    ''' refetched values. An early Exit Sub inside Try still runs Finally, so unlock and dispose
    ''' happen on every path, with ID still -1 if it was never read.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        Dim ID As Integer = -1
        Dim RowHandle As Integer
        Try
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse
               GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            RowHandle = GV_List.FocusedRowHandle
            ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            ' A failed lock stops the edit before the dialog opens.
            If Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then Exit Sub

            Doctors_Economics_Add_Edit.Do_Edit = True
            Doctors_Economics_Add_Edit.Do_Edit_ID = ID
            Doctors_Economics_Add_Edit.Doctor_ID = CInt(Doctor_Code)

            If Doctors_Economics_Add_Edit.ShowDialog() = DialogResult.OK Then
                Fr_Search_After_Add_Edit_GV_List(ID)

                For Each NewRow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' The brackets are needed because the column name contains a period; the
                    ' filter reads "[Κωδ.] = 42" for ID 42.
                    Dim RowsFinded As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                    For Each OldRow As DataRow In RowsFinded
                        Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(OldRow)
                        If RowIndex >= 0 Then
                            ' Assigning ItemArray replaces the values while keeping the row's
                            ' position, and it relies on both tables having the same columns in
                            ' the same order, which holds because both come from the same query
                            ' template.
                            TMP_DataSet.Tables("View_Main").Rows(RowIndex).ItemArray = NewRow.ItemArray
                        End If
                    Next
                Next
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString(), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
            Doctors_Economics_Add_Edit.Dispose()
        End Try
    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Deletes the focused record after locking it and getting two Yes answers. It removes the row
    ''' from the database by nr01, then drops the matching View_Main rows. Unlock runs in Finally on
    ''' every path.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        Dim ID As Integer = -1
        Try
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse
               GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim RowHandle As Integer = GV_List.FocusedRowHandle
            ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            If Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then Exit Sub

            If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του επιστήμονα [Κωδ. " & ID & "]" &
                                   " και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question) = DialogResult.Yes AndAlso
               XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?",
                                   "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question) = DialogResult.Yes Then

                ' The ID is written as a quoted literal into the WHERE clause of the DELETE.
                DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & ID & "'")

                Dim RowsFinded As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                For Each NewRow As DataRow In RowsFinded
                    TMP_DataSet.Tables("View_Main").Rows.Remove(NewRow)
                Next
                XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.",
                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)


            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // " &
                                "ID = " & ID & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString(), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, ID)
        End Try
    End Sub

    Private Sub Fr_Load_Stoixeia_Doctor()
    End Sub

    ''' <summary>
    ''' Recomputes the "Προοδευτικό Υπόλοιπο" column in view order and sets the three footer labels.
    ''' Row 0's balance is taken as the carried-forward amount. Example: row 0 balance 100 and row 1
    ''' with Χρέωση 50 and Πίστωση 20 gives row 1 a balance of 130. With no data source every label
    ''' reads "0,00 €", and on any error every label reads "- €".
    ''' </summary>
    Private Sub Fr_Updates_Footer_Texts()
        If GV_List.DataSource Is Nothing Then
            TLS_Item_Ypoloipo_Apo_Metafora.Text = "0,00 €"
            TLS_Item_Ypoloipo_Periodou.Text = "0,00 €"
            TLS_Item_Ypoloipo_Synoliko.Text = "0,00 €"

            Exit Sub
        End If

        Try
            Dim Ypol_Metaf As Double = CDbl(GV_List.GetRowCellValue(0, "Προοδευτικό Υπόλοιπο"))
            Dim Ypol_Apo_Metafora As Double = Ypol_Metaf

            ' Each balance is written back to the grid, so later rows build on the values just
            ' set.
            For i = 1 To GV_List.RowCount - 1
                Ypol_Metaf = Ypol_Metaf + CDbl(GV_List.GetRowCellValue(i, "Χρέωση")) - CDbl(GV_List.GetRowCellValue(i, "Πίστωση"))
                GV_List.SetRowCellValue(i, "Προοδευτικό Υπόλοιπο", Ypol_Metaf)
            Next

            TLS_Item_Ypoloipo_Apo_Metafora.Text = Ypol_Apo_Metafora.ToString("N2") & " €"

            ' The period figure is the difference between the debit and credit column summaries,
            ' so it depends on those SummaryItems being defined on the columns.
            TLS_Item_Ypoloipo_Periodou.Text = (CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) -
                                              CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"

            ' The total adds the carried-forward balance to that same summary difference; for
            ' example, 100 + (300 − 120) = 280,00 €.
            TLS_Item_Ypoloipo_Synoliko.Text = (Ypol_Apo_Metafora +
                                              CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) -
                                              CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"

        Catch ex As Exception
            TLS_Item_Ypoloipo_Apo_Metafora.Text = "- €"
            TLS_Item_Ypoloipo_Periodou.Text = "- €"
            TLS_Item_Ypoloipo_Synoliko.Text = "- €"

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Updates_Footer_Texts)." & vbCrLf &
                            "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString(),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports stay enabled only while neither the find panel nor the row filters are shown;
    ''' checking either box disables all three export buttons.
    ''' </summary>
    Private Sub Fr_Prohibit_Printing()
        BTN_Export_PDF.Enabled = (Not Chk_Show_Find.Checked And Not Chk_Show_Row_Filters.Checked)
        BTN_Export_XLSX.Enabled = (Not Chk_Show_Find.Checked And Not Chk_Show_Row_Filters.Checked)
        BTN_Export_DOCX.Enabled = (Not Chk_Show_Find.Checked And Not Chk_Show_Row_Filters.Checked)
    End Sub

    ''' <summary>
    ''' Turns off find and row filters before saving the layouts, then saves each view's layout
    ''' under the form name plus the view name. A view that is not a BandedGridView makes TryCast
    ''' return Nothing, and the resulting exception is swallowed, so that view is skipped and saving
    ''' continues with the next.
    ''' </summary>
    Private Sub Doctors_Economics_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each ItemColumn In Grid_List.ViewCollection
            Try
                Dim ms1 As New MemoryStream()
                TryCast(ItemColumn, BandedGridView).SaveLayoutToStream(ms1)
                Save_Grid_Layout(Name, TryCast(ItemColumn, BandedGridView).Name, ms1.ToArray)
            Catch ex As Exception
            End Try
        Next

        MyBase.Dispose()
    End Sub

End Class
