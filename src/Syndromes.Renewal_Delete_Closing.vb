' Deletes a subscription renewal and keeps the form's cached grid tables in step with the database
' without reloading them, and also holds a few toolbar handlers, an export-choice control and the
' layout saving done on close. The delete checks access and the focused renewal row, then collects
' the renewal years needed for split recalculation, deletes the row and runs Calc_Them once per
' collected year. It then drops the row from the local renewals table and reloads the parent
' subscription. The reload helpers rebuild a query from a template by filling its placeholders and
' store the result in a fixed-name table of TMP_DataSet. Callers then copy that table's rows over
' the matching cached rows.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraSpreadsheet.Commands
Imports DevExpress.XtraSpreadsheet.Model
Imports Microsoft.Win32.TaskScheduler

Partial Public Class Syndromes
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Deletes the focused renewal only when it is the latest one of its subscription, after an
    ''' access check, a lock check and two confirmations, then refreshes the cached renewal and
    ''' subscription rows.
    ''' </summary>
    Private Sub Fr_Syndromh_Ananewsh_Delete()
        ' Starts at -1 so the error message in the Catch shows -1 when the failure comes before
        ' the code is read from the grid.
        Dim ID As Long = -1
        Try
            If Not Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Διαγραφή Ανανέωσης Συνδρομής") Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The focused view can be the main list or a detail view, and only the renewals view
            ' is accepted; every other case ends in the "no record selected" warning.
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            If View.Name = "View_Ananewseis" Then
                If View.RowCount >= 1 Then
                    If View.FocusedRowHandle >= 0 Then
                        ' An empty code cell counts as no selection, like a negative row handle or
                        ' an empty view.
                        If View.GetRowCellValue(View.FocusedRowHandle, "Κωδ.").ToString <> "" Then
                            Dim SelectedRowIndex As Integer = View.FocusedRowHandle
                            ID = CInt(View.GetRowCellValue(View.FocusedRowHandle, "Κωδ."))
                            Dim Syndromh As Integer = CInt(View.GetRowCellValue(View.FocusedRowHandle, "Κωδ. Συνδρομής"))

                            ' Gets the highest renewal code of the same subscription, which the
                            ' next check compares against the selected code.
                            Dim Max_nr08 As Long = RETURN_SINGLE_VALUE_LONG("SELECT MAX(nr01) FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & Syndromh.ToString & "'")

                            ' For example, if a subscription has renewals 10, 14 and 17, deleting
                            ' 14 is refused because 14 < 17, and only 17 can be deleted.
                            If ID < Max_nr08 Then
                                XtraMessageBox.Show("Δεν επιτρέπεται διαγραφή, παρά μόνο στην τελευταία ανανέωση της συνδρομής.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End If

                            Dim KWD__YPhresias As String

                            ' A locked record ends the delete here with no message from this
                            ' method.
                            If Record_Is_Locked_By_User(SQL_Table_Name_View2, ID) Then Exit Sub
                            If XtraMessageBox.Show("Θέλετε να διαγράψετε την επιλεγμένμη εγγραφή [Κωδ. " & ID & "] ανανέωσης της συνδρομής ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                                    'Get - _ KWD__YPhresias
                                    KWD__YPhresias = RETURN_SINGLE_VALUE("SELECT nr01_yphresias FROM [DEM_DB].m0_syndromes WHERE nr01 = '" & Syndromh.ToString & "'")

                                    ' The year list of an earlier delete is removed first, so it is neither
                                    ' reused for a service without split nor added twice to the DataSet.
                                    If TMP_DataSet.Tables.Contains("Refresh_Katakermatismos_Values") Then TMP_DataSet.Tables.Remove("Refresh_Katakermatismos_Values")
                                    ' The years are read before the DELETE on purpose. If the
                                    ' deleted renewal was the only one in its year, that year
                                    ' would drop out of the DISTINCT list afterwards and would
                                    ' never be recalculated.
                                    If CBool(RETURN_SINGLE_VALUE("SELECT katakermatismos_Enabled FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & KWD__YPhresias & "'")) Then
                                        Dim distinctYearsQuery As String = "SELECT DISTINCT YEAR(Hm_Ananewshs) AS `Έτος` FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01_syndromhs = '" & Syndromh & "'"
                                        TMP_DataSet.Tables.Add(RETURN_TABLE(distinctYearsQuery, "Refresh_Katakermatismos_Values"))
                                    End If


                                    ' Removes the renewal in the database; from here on, the local
                                    ' tables are changed to match without a full reload.
                                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_ananewseis WHERE nr01 = '" & ID & "'")



                                    ' The table exists only when split was enabled above, because
                                    ' any earlier copy was removed before the check.
                                    If TMP_DataSet.Tables.Contains("Refresh_Katakermatismos_Values") Then
                                        ' Calc_Them takes the service's split item, not the service.
                                        Dim KWD__Eidous As String = RETURN_TABLE_PARAMS("SELECT nr01_eidous_katakermatismou FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = @p0", "Eidos", KWD__YPhresias).Rows(0)(0).ToString
                                        For Each Row As DataRow In TMP_DataSet.Tables("Refresh_Katakermatismos_Values").Rows
                                            ' Runs once per distinct year, so renewals dated in
                                            ' 2022 and 2023 give two calls with the same item
                                            ' code.
                                            Calc_Them(KWD__Eidous, Row("Έτος").ToString)
                                        Next
                                    End If

                                    ' Removes the row from the cached renewals table so the grid
                                    ' drops it without requerying.
                                    For Each ROW As DataRow In TMP_DataSet.Tables("View_Ananewseis").Select("[Κωδ.] = " & ID)
                                        Me.TMP_DataSet.Tables("View_Ananewseis").Rows.Remove(ROW)
                                    Next

                                    ' Fills View_Main_Edited_Rows with the fresh summary of this
                                    ' one subscription, which the loop below copies into
                                    ' View_Main.
                                    Fr_Search_After_Add_Edit_GV_List(Syndromh)

                                    ' With WHERE on one code and GROUP BY that code, the edited
                                    ' table holds at most one row. Assigning ItemArray overwrites
                                    ' the cached row in place, so it keeps its position in the
                                    ' grid.
                                    For Each Row2 As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                                        For Each ROW1 As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Syndromh)
                                            Dim index1 As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(ROW1)

                                            ' IndexOf gives -1 for a row not in the collection,
                                            ' and the guard skips that case.
                                            If index1 >= 0 Then
                                                TMP_DataSet.Tables("View_Main").Rows(index1).ItemArray = Row2.ItemArray
                                            End If
                                        Next
                                    Next

                                    XtraMessageBox.Show("Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                        Else
                            XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Else
                        XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Else
                    XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            ' Any exception ends the delete with a message carrying the renewal code read so far.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Ananewsh_Add). // ID = " & ID & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the list query for one subscription by filling the template's placeholders: it
    ''' filters and groups by the subscription code and leaves HAVING and ORDER empty.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)
        Dim Query As String = Query_GV_List
        Query = Query.Replace("[%%WHERE%%]", "WHERE Syndromes.nr01 = " & ID)
        Query = Query.Replace("[%%HAVING%%]", "")
        Query = Query.Replace("[%%GROUP%%]", "GROUP BY Syndromes.nr01")
        Query = Query.Replace("[%%ORDER%%]", "")

        ' A DataSet cannot hold two tables with the same name, so the previous result is removed
        ' before the new one is added.
        If Me.TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then Me.TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        Me.TMP_DataSet.Tables.Add(RETURN_TABLE(Query, "View_Main_Edited_Rows"))
    End Sub

    ''' <summary>
    ''' Reloads every subscription whose service uses the given split item. GROUP_CONCAT returns
    ''' their codes as one comma list, for example "3,8,12", which goes straight into an IN clause.
    ''' </summary>
    Public Sub Fr_Search_After_Add_Edit_GV_List_From_Yphresies(ID As Long)
        Dim IDs_String As String = RETURN_SINGLE_VALUE("SELECT
                GROUP_CONCAT(syndromes.nr01)
            FROM [DEM_DB].m0_syndromes                  AS `syndromes`
            LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `yphresies` ON syndromes.nr01_yphresias = yphresies.nr01
            WHERE yphresies.nr01_eidous_katakermatismou = '" & ID & "'")
        ' No subscription gives an empty list; IN (NULL) then matches no row instead of failing.
        If IDs_String = "" Then IDs_String = "NULL"

        Dim Query As String = Query_GV_List
        Query = Query.Replace("[%%WHERE%%]", "WHERE Syndromes.nr01 IN (" & IDs_String & ")")
        Query = Query.Replace("[%%HAVING%%]", "")
        Query = Query.Replace("[%%GROUP%%]", "GROUP BY Syndromes.nr01")
        Query = Query.Replace("[%%ORDER%%]", "")
        If Me.TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then Me.TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        Me.TMP_DataSet.Tables.Add(RETURN_TABLE(Query, "View_Main_Edited_Rows"))
    End Sub

    ''' <summary>
    ''' ID is a comma list of renewal codes, and an empty list becomes NULL so IN matches nothing.
    ''' The filter on the form's radio group adds both active and inactive subscriptions for "1",
    ''' only active ones ("1") for "2", and only inactive ones ("0") for any other value.
    ''' </summary>
    Public Sub Fr_Search_After_Add_Edit_GV_Ananewseis(ID As String)
        Dim Query As String = Query_GV_Ananewseis
        If ID = "" Then ID = "NULL"
        Query = Query.Replace("[%%WHERE%%]", "WHERE Syndromes.energh IN (" & If(RDG_Energa.EditValue.ToString = "1", "'0', '1'", If(RDG_Energa.EditValue.ToString = "2", "'1'", "'0'")) & ") AND ananewseis.nr01 IN (" & ID & ")")
        Query = Query.Replace("[%%HAVING%%]", "")
        Query = Query.Replace("[%%GROUP%%]", "")
        Query = Query.Replace("[%%ORDER%%]", "")
        If Me.TMP_DataSet.Tables.Contains("View_Ananewseis_Edited_Rows") Then Me.TMP_DataSet.Tables.Remove("View_Ananewseis_Edited_Rows")
        Me.TMP_DataSet.Tables.Add(RETURN_TABLE(Query, "View_Ananewseis_Edited_Rows"))
    End Sub

    Private Sub CHK_Sxolia_Memo_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Sxolia_Memo.CheckedChanged
        ' Switches the comments column between the memo editor and the plain text editor each time
        ' the check item changes.
        GV_List.Columns("Σχόλια").ColumnEdit = If(CHK_Sxolia_Memo.Checked, Col_Grid_Memo_Sxolia_Syndromhs, Col_Grid_Text_Sxolia_Syndromhs)
    End Sub

    Private Sub BTN_Yphresies_Show_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Yphresies_Show.ItemClick
        Try
            ' Opens the services form modally only if the user has access to that form.
            If Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Πρόσβαση στη Φόρμα") Then
                Yphresies.ShowDialog()
            Else
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Yphresies_Show_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Automations_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Automations.ItemClick
        ' Show opens the automation form without blocking this form, unlike the two ShowDialog
        ' calls around it.
        Syndromes_Send_Info.Show()
    End Sub

    Private Sub BTN_Paraggelies_Settings_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Paraggelies_Settings.ItemClick
        Syndromes_Ananewsh_Paraggelies_Defaults.ShowDialog()
    End Sub

    ''' <summary>
    ''' User control that asks whether an export covers only the parent list or also the child
    ''' lists, and gives the answer through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public ReadOnly Property RDG_Value As String
            Get
                ' Returns "1" for the parent list only and "2" for parent and child lists. The
                ' constructor sets "1" as the starting value.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        Public Sub New()

            ' Create a LayoutControl
            Dim layoutControl As New LayoutControl() With {.Dock = DockStyle.Fill}

            ' ReadOnly fields may be assigned again inside the constructor, which replaces their
            ' initial instances. The labels with empty text act as spacers in the layout.
            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Question_Label2 = New LabelControl With {.Text = ""}
            RDG_Type = New RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = System.Drawing.Color.Blue}

            Dim Radio1 As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim Radio2 As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}

            RDG_Type.Properties.Items.AddRange({Radio1, Radio2})
            RDG_Type.Properties.Columns = 1

            ' Items stack in the order added: the question, a spacer, the radio group, a spacer
            ' and the blue notes.
            layoutControl.AddItem(String.Empty, Question_Label1)
            layoutControl.AddItem(String.Empty, Question_Label2)
            layoutControl.AddItem(" ", RDG_Type)
            layoutControl.AddItem(String.Empty, Question_Label3)
            layoutControl.AddItem("  ", Question_Label4)

            Me.Controls.Add(layoutControl)

            ' Sizes scale with the main form's ratios, so a ratio of 2 gives a 300 by 1000
            ' control.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio
        End Sub
    End Class

    Private Sub Syndromes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Both options are switched off before the views' layouts are written below.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each VIEW In Grid_List.ViewCollection
            ' Each view has its own Try. A view that is not a BandedGridView makes TryCast return
            ' Nothing, and the exception that follows is swallowed, so that view is skipped while
            ' the others are still saved.
            Try
                Dim savigLayoutStream As New MemoryStream
                TryCast(VIEW, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(savigLayoutStream)
                ' ToArray hands over only the bytes written, not the stream's whole internal buffer.
                Save_Grid_Layout(Name, TryCast(VIEW, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, savigLayoutStream.ToArray())
            Catch ex As Exception
            End Try
        Next

        ' Disposes the form as it closes, so a later use needs a new instance.
        Dispose()
    End Sub
End Class
