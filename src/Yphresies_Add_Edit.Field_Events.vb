' Reacts to grid, lookup, checkbox and button events on the Yphresies_Add_Edit form. It marks
' inactive customers in GV_List, computes custom total and group summaries, copies the grid to the
' clipboard, and fills code and price fields from the two item lookups. It also switches the form
' between the RDG_Typos modes "1" and "2" and the CHK_Katakermatismos option. Several handlers
' share form state: Yphresia_Type is written by both CHK_Katakermatismos_CheckedChanged and
' RDG_Typos_EditValueChanged, and the accumulators Custom_Calc_Synolo_Agorwn and
' Custom_Calc_Synolo_Kerdous live across the Start, Calculate and Finalize summary calls. Setting
' an editor's value from code raises that editor's own change handler, so the mode and checkbox
' handlers cascade into the lookup handlers.
Imports DevExpress.Data
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class Yphresies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'HeardersCopy Events
    'CustomSummary Function Data

    Private Sub GV_List_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        ' Only the "Πελάτης" cells of a view named "View_Main" are decorated, and only with an
        ' error icon and tooltip when the same row's "Ενεργός Πελάτης" reads "0". Any exception
        ' during drawing is swallowed, so the cell still paints normally.
        Try
            Dim View As BandedGridView = TryCast(sender, BandedGridView)
            Dim View_Main As DevExpress.XtraGrid.Views.Grid.GridView = CType(View, DevExpress.XtraGrid.Views.Grid.GridView)

            ' This exit runs for every other column, which keeps per-cell drawing cheap. To mark
            ' more columns, add the field name here and a matching Case below.
            Dim Field_Name_List As String() = {"Πελάτης"}
            If Field_Name_List.Contains(e.Column.FieldName) = False Then
                Exit Sub
            End If

            Dim CellInfo = TryCast(e.Cell, GridCellInfo)
            ' View.Name is the view's own name, not a column name, so a view with any other name
            ' draws without icons.
            Dim Event_Master_View_Name As String = View.Name
            Select Case Event_Master_View_Name
                Case "View_Main"
                    Select Case e.Column.FieldName
                        Case "Πελάτης"
                            If View_Main.GetRowCellValue(e.RowHandle, "Πελάτης") Is Nothing Then Exit Sub
                            Dim State As String = View_Main.GetRowCellValue(e.RowHandle, "Ενεργός Πελάτης").ToString
                            ' The comparison is on text, so a numeric 0 or a string "0" both
                            ' match. Any other value, including the empty text of a database null,
                            ' leaves the cell undecorated.
                            If State = "0" Then
                                CellInfo.ViewInfo.ErrorIconText = "Ο Πελάτης είναι Ανενεργός"
                                CellInfo.ViewInfo.ShowErrorIcon = True
                            End If
                    End Select
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText

    End Sub

    ''' <summary>
    ''' The grid calls this with Start, then with Calculate once per row, then with Finalize for
    ''' each custom summary item. Running sums are kept in form fields that are reset at Start.
    ''' </summary>
    Private Sub GV_List_CustomSummaryCalculate(sender As Object, e As CustomSummaryEventArgs) Handles GV_List.CustomSummaryCalculate
        Try
            Dim Summary_Item_Name As String = ""
            If e.IsTotalSummary = True Then
                Summary_Item_Name = TryCast(e.Item, GridColumnSummaryItem).FieldName
            End If
            If e.IsGroupSummary = True Then
                Summary_Item_Name = TryCast(e.Item, GridGroupSummaryItem).FieldName
            End If
            ' Items that are neither total nor group summaries leave the name empty and are
            ' ignored.
            If Summary_Item_Name = "" Then Exit Sub
            Select Case Summary_Item_Name
                Case "Σύνολο Αγορών"
                    Select Case e.SummaryProcess
                        Case CustomSummaryProcess.Start
                            Custom_Calc_Synolo_Agorwn = 0
                        Case CustomSummaryProcess.Calculate
                            ' Each row adds its own value; rows holding 10.50 and 4.50 give 15.00
                            ' at Finalize.
                            Custom_Calc_Synolo_Agorwn += CDec(GV_List.GetRowCellValue(e.RowHandle, "Σύνολο Αγορών"))
                        Case CustomSummaryProcess.Finalize
                            ' When CHK_Katakermatismos is checked or the type is "2", these
                            ' columns are set to merge equal cells (see
                            ' CHK_Katakermatismos_CheckedChanged). In that case the total is the
                            ' first row's value, not the sum: three rows holding 20 show 20, not
                            ' 60. With no rows the total is 0.
                            If CHK_Katakermatismos.Checked Or RDG_Typos.EditValue.ToString = "2" Then
                                e.TotalValue = If(GV_List.RowCount > 0, CType(GV_List.GetRowCellValue(0, GV_List.Columns("Σύνολο Αγορών")), Decimal), 0.0D)
                            Else
                                e.TotalValue = Custom_Calc_Synolo_Agorwn
                            End If
                    End Select
                Case "Σύνολο Κέρδους"
                    Select Case e.SummaryProcess
                        Case CustomSummaryProcess.Start
                            Custom_Calc_Synolo_Kerdous = 0
                        Case CustomSummaryProcess.Calculate
                            Custom_Calc_Synolo_Kerdous += CDec(GV_List.GetRowCellValue(e.RowHandle, "Σύνολο Κέρδους"))
                        Case CustomSummaryProcess.Finalize
                            ' Same first-row rule as for "Σύνολο Αγορών", applied to the profit
                            ' column.
                            If CHK_Katakermatismos.Checked Or RDG_Typos.EditValue.ToString = "2" Then
                                e.TotalValue = If(GV_List.RowCount > 0, CType(GV_List.GetRowCellValue(0, GV_List.Columns("Σύνολο Κέρδους")), Decimal), 0.0D)
                            Else
                                e.TotalValue = Custom_Calc_Synolo_Kerdous
                            End If
                    End Select
                ' This summary has no Start or Calculate work. At Finalize it reads the already
                ' computed total summaries of "Σύνολο Κέρδους" and "Σύνολο Πωλήσεων", so it
                ' depends on those having values first.
                Case "Ποσοστό Κέρδους"
                    Select Case e.SummaryProcess
                        Case CustomSummaryProcess.Finalize
                            Dim Synolo_Kerdous As Decimal = CType(GV_List.Columns("Σύνολο Κέρδους").SummaryItem.SummaryValue, Decimal)
                            Dim Synolo_Pwlhsewn As Decimal = CType(GV_List.Columns("Σύνολο Πωλήσεων").SummaryItem.SummaryValue, Decimal)
                            If Synolo_Pwlhsewn = 0 Then
                                'Avoid Devide By Zero Event
                                e.TotalValue = 0D
                            Else
                                ' Example: a profit of 25 and sales of 200 give (25 / 200) * 100 =
                                ' 12.5.
                                e.TotalValue = ((Synolo_Kerdous / Synolo_Pwlhsewn) * 100)
                            End If
                    End Select
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Yphresies_Load)." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' This has no Handles clause, so it runs only where it is added as the handler of a
    ''' DXMenuCheckItem, which must be the sender. It keeps Copy_Headers_Enabled in step with the
    ''' grid's CopyColumnHeaders option.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' The clipboard mode is stored on the grid and stays set, so each copy handler sets its own
    ''' mode right before CopyToClipboard. The header option from OnHeaders_Enabled_ItemCheck
    ''' applies to both modes.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the plain-text copy, using Formatted mode instead.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Sub LUE_Eidh_ERP_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Eidh_ERP.EditValueChanged
        Try
            ' Setting EditValue to "" elsewhere, as CHK_Mono_Energa_CheckedChanged and
            ' RDG_Typos_EditValueChanged do, lands here and zeroes both prices. A Nothing value
            ' is treated the same way.
            If LUE_Eidh_ERP.EditValue Is Nothing OrElse LUE_Eidh_ERP.EditValue.ToString = "" Then
                TXT_Kwdikos_Eidous_ERP.EditValue = ""
                SPIN_i00_Tim_Agoras.EditValue = 0
                SPIN_i00_Tim_Pwlhshs.EditValue = 0
            Else
                ' The lookup's selected row is read as a DataRowView. Its "Κωδικός", "Τιμή Αγοράς"
                ' and "Τιμή Πώλησης" columns fill the code box and both price spinners. The prices
                ' are converted to Double, so a null price raises an error and shows the message
                ' below instead.
                Dim SelectRow As DataRowView = TryCast(LUE_Eidh_ERP.GetSelectedDataRow(), DataRowView)
                TXT_Kwdikos_Eidous_ERP.EditValue = SelectRow.Item("Κωδικός").ToString()
                SPIN_i00_Tim_Agoras.EditValue = CType(SelectRow.Item("Τιμή Αγοράς"), Double)
                SPIN_i00_Tim_Pwlhshs.EditValue = CType(SelectRow.Item("Τιμή Πώλησης"), Double)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Eidh_EditValueChanged)." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Sub LUE_Eidh_Katakermatismou_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Eidh_Katakermatismou.EditValueChanged
        Try
            ' Unlike LUE_Eidh_ERP_EditValueChanged, an empty selection here leaves
            ' TXT_Kwdikos_Eidous_Katakermatismou untouched.
            If LUE_Eidh_Katakermatismou.EditValue IsNot Nothing AndAlso LUE_Eidh_Katakermatismou.EditValue.ToString <> "" Then
                Dim SelectRow As DataRowView = TryCast(LUE_Eidh_Katakermatismou.GetSelectedDataRow(), DataRowView)
                TXT_Kwdikos_Eidous_Katakermatismou.EditValue = SelectRow.Item("Κωδικός").ToString()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Eidh_Katakermatismou_EditValueChanged)." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Either the checkbox or type "2" puts the form in item mode. Yphresia_Type becomes "Είδος",
    ''' the second lookup is enabled, and cell merging is turned on for the grid.
    ''' </summary>
    Private Sub CHK_Katakermatismos_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Katakermatismos.CheckedChanged
        If CHK_Katakermatismos.Checked Or RDG_Typos.EditValue.ToString = "2" Then
            Yphresia_Type = "Είδος"
            LUE_Eidh_Katakermatismou.Enabled = True
            GV_List.OptionsView.AllowCellMerge = True
            ' Merging is first disabled on every column, so that only the three total columns
            ' named below merge. Those are the columns the summary handler totals from the first
            ' row.
            For Each column As BandedGridColumn In GV_List.Columns
                column.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
            Next
            GV_List.Columns("Σύνολο Αγορών").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
            GV_List.Columns("Σύνολο Κέρδους").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
            GV_List.Columns("Ποσοστό Κέρδους").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
        Else
            ' Otherwise the type text follows RDG_Typos, and the second lookup is emptied and
            ' disabled. Emptying it does not clear its code box (see
            ' LUE_Eidh_Katakermatismou_EditValueChanged), so the code is cleared here explicitly.
            Yphresia_Type = If(RDG_Typos.EditValue.ToString = "1", "Κανονική", "Κατακερματισμού")
            TXT_Kwdikos_Eidous_Katakermatismou.EditValue = ""
            LUE_Eidh_Katakermatismou.Enabled = False
            LUE_Eidh_Katakermatismou.EditValue = ""
            GV_List.OptionsView.AllowCellMerge = False
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both lookups. Rows whose "Ενεργό" column displays "Όχι" get a red
    ''' background in the drop-down list.
    ''' </summary>
    Private Sub LUE_Eidh_ERP_CustomDrawCell(sender As Object, e As DevExpress.XtraEditors.Popup.LookUpCustomDrawCellArgs) Handles LUE_Eidh_ERP.CustomDrawCell, LUE_Eidh_Katakermatismou.CustomDrawCell
        If e.Column.FieldName = "Ενεργό" AndAlso e.DisplayText.ToString = "Όχι" Then
            e.Appearance.BackColor = Color.Red
        End If
    End Sub

    Private Sub CHK_Mono_Energa_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Mono_Energa.CheckedChanged
        ' Clearing the selection first also clears its code and both prices through
        ' LUE_Eidh_ERP_EditValueChanged, before the item list is reloaded.
        LUE_Eidh_ERP.EditValue = ""
        Fr_Refresh_List_Eidwn()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid query from the Query_GV_List template by replacing each [%%...%%]
    ''' placeholder. The WHERE parts filter on TXT_Kwdikos against the column that fits the
    ''' RDG_Typos mode, with an extra energh = '1' condition when the box is checked.
    ''' </summary>
    Private Sub Chk_Show_Only_Enabled_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Show_Only_Enabled.CheckedChanged
        Try
            Dim SQL_QUERY_STRING As String = Query_GV_List
            Dim SubWhereEnabled As String
            Dim Where_Enabled As String
            If Chk_Show_Only_Enabled.Checked Then
                Where_Enabled = " AND syndromes.energh = '1'"
                SubWhereEnabled = " AND s.energh = '1'"
            Else
                Where_Enabled = ""
                SubWhereEnabled = ""
            End If

            ' The code is escaped with MySqlHelper.EscapeString before it is placed inside quotes
            ' in the SQL text.
            Dim Kwdikos As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(TXT_Kwdikos.Text)
            ' For a mode other than "1" or "2", the WHERE placeholders stay in the query text
            ' unchanged.
            Select Case RDG_Typos.EditValue.ToString
                Case "1"
                    SQL_QUERY_STRING = SQL_QUERY_STRING.Replace("[%%WHERE%%]", "WHERE syndromes.nr01_yphresias = '" & Kwdikos & "'" & Where_Enabled)
                    SQL_QUERY_STRING = SQL_QUERY_STRING.Replace("[%%SUB_WHERE%%]", "WHERE s.nr01_yphresias = '" & Kwdikos & "'" & SubWhereEnabled)
                    SQL_QUERY_STRING = SQL_QUERY_STRING.Replace("[%%SUB_WHERE_2%%]", "WHERE sy.nr01 = '" & Kwdikos & "'" & SubWhereEnabled)
                Case "2"
                    SQL_QUERY_STRING = SQL_QUERY_STRING.Replace("[%%WHERE%%]", "WHERE yphresies.nr01_eidous_katakermatismou = '" & Kwdikos & "'" & Where_Enabled)
                    SQL_QUERY_STRING = SQL_QUERY_STRING.Replace("[%%SUB_WHERE%%]", "WHERE sy.nr01_eidous_katakermatismou = '" & Kwdikos & "'" & SubWhereEnabled)
                    SQL_QUERY_STRING = SQL_QUERY_STRING.Replace("[%%SUB_WHERE_2%%]", "WHERE sy.nr01_eidous_katakermatismou = '" & Kwdikos & "'" & SubWhereEnabled)
            End Select

            ' HAVING is emptied, rows are grouped by ananewseis.nr01_syndromhs, and they are
            ' ordered by ananewseis.Hm_ananewshs.
            SQL_QUERY_STRING = SQL_QUERY_STRING.Replace("[%%HAVING%%]", "")
            SQL_QUERY_STRING = SQL_QUERY_STRING.Replace("[%%GROUPBY%%]", "GROUP BY ananewseis.nr01_syndromhs")
            SQL_QUERY_STRING = SQL_QUERY_STRING.Replace("[%%ORDER%%]", "ORDER BY ananewseis.Hm_ananewshs")

            ' The old "View_Main" table is removed before the new one is added, since a DataSet
            ' cannot hold two tables with the same name.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY_STRING, "View_Main"))
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY_STRING, "View_Main"))

            ' Rebinding the grid to the new table makes it recompute the custom summaries and
            ' redraw cells through the handlers above.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Only_Enabled_CheckedChanged)." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' The current user needs the named access right. Without it, a notice is shown and the dialog
    ''' never opens.
    ''' </summary>
    Private Sub BTN_Sync_Times_Click(sender As Object, e As EventArgs) Handles BTN_Sync_Times.Click
        Try
            'Έλεγχος Πρόσβασης
            If Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Διαχείριση Υπηρεσίας -> Μαζική Ενημέρωση Τιμών Συνδρομών") = False Then
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Set_Prices_Layout is shown as a modal OK/Cancel dialog. After OK, Selected_Codes
            ' index 0 is written to timh_agoras and index 1 to timh_pwlhshs.
            Dim newForm As New Set_Prices_Layout
            Dim dr As DialogResult = XtraDialog.Show(newForm, "Επιλέξτε συνδρομές για ενημέρωση τιμών...", MessageBoxButtons.OKCancel)
            If dr = Windows.Forms.DialogResult.OK Then
                Dim TimesList As List(Of String) = newForm.Selected_Codes
                'Στο List(2) περιέχονται τα Id των Υπηρεσιών
                If TimesList(2) <> "" Then
                    ' Both prices are escaped and written as quoted strings. The text from
                    ' GET_REM_For_ERP_Update is joined directly between the price assignments and
                    ' WHERE, so it has to complete the SET list by itself.
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes SET 
timh_agoras  = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TimesList(0)) & "', 
timh_pwlhshs = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TimesList(1)) & "', 
" & GET_REM_For_ERP_Update() &
"WHERE nr01 IN (" & Build_In_List(TimesList(2)) & ")")
                    'Update Main Grid
                    Fr_Run_Refresh_Query()
                    ' Shown only when the update and the grid refresh finish without an exception.
                    ' An empty code list skips both without any message.
                    XtraMessageBox.Show(Me, "Η αλλαγή τιμών ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Sync_Times_Click)." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a comma-separated list into quoted, escaped values for an SQL IN clause. Example: " 5,
    ''' '7',,9" gives '5','7','9'. Empty entries are dropped, so input of only commas returns an
    ''' empty string.
    ''' </summary>
    Private Function Build_In_List(Values As String) As String
        Dim Items As New List(Of String)
        For Each Item As String In Values.Split(","c)
            Dim Value As String = Item.Trim().Trim("'"c)
            If Value <> "" Then Items.Add("'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Value) & "'")
        Next
        Return String.Join(",", Items)
    End Function

    ''' <summary>
    ''' Mode "1" enables the period, item, item-mode and invoicing controls. Mode "2" disables them
    ''' and resets their values, so a service of that type keeps no period unit, ERP item or invoice
    ''' text.
    ''' </summary>
    Private Sub RDG_Typos_EditValueChanged(sender As Object, e As EventArgs) Handles RDG_Typos.EditValueChanged
        Select Case RDG_Typos.EditValue.ToString
            Case "1"
                Yphresia_Type = "Κανονική"
                Spin_Periodikothta.Enabled = True
                COMBO_Periodikothta.Enabled = True
                CHK_Katakermatismos.Enabled = True
                CHK_Mono_Energa.Enabled = True
                LUE_Eidh_ERP.Enabled = True
                TXT_Aitiologia_Timologhshs.Enabled = True
                Memo_Plhrhs_Perigrafh.Enabled = True
            Case "2"
                Yphresia_Type = "Κατακερματισμού"
                Spin_Periodikothta.Enabled = False
                COMBO_Periodikothta.Enabled = False
                CHK_Katakermatismos.Enabled = False
                CHK_Mono_Energa.Enabled = False
                LUE_Eidh_ERP.Enabled = False
                ' The period is reset to 1 with no unit selected, since the period controls are
                ' disabled in this mode.
                Spin_Periodikothta.Value = 1
                COMBO_Periodikothta.EditValue = Nothing
                ' If the box was checked, this raises CHK_Katakermatismos_CheckedChanged. Because
                ' the type is already "2", that handler then sets Yphresia_Type to "Είδος", so
                ' it is set again afterwards.
                CHK_Katakermatismos.Checked = False
                Yphresia_Type = "Κατακερματισμού"
                LUE_Eidh_ERP.EditValue = ""
                TXT_Aitiologia_Timologhshs.Enabled = False
                Memo_Plhrhs_Perigrafh.Enabled = False
                TXT_Aitiologia_Timologhshs.EditValue = ""
                Memo_Plhrhs_Perigrafh.EditValue = ""
        End Select
    End Sub

End Class
