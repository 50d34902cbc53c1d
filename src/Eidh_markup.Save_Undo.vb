' Commits the grid's pending edits to the MySQL database and manages the related grid features:
' undo, marking changed rows, original-value tooltips and closing the form. Each edit is an entry
' in Fr_dictionary, keyed by the item code, "[[]]" and the column's field name. Saving turns each
' entry into an INSERT or UPDATE and removes the entry once it is written, so whatever stays in
' the dictionary is exactly the unsaved work. That remaining set then feeds the changed-row
' marking, the tooltips and the save check when the form closes. Markup settings are loaded into
' TMP_DataSet as one row per price level and reloaded after the settings dialog closes.
Imports System.Globalization
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraSplashScreen
Imports MySql.Data.MySqlClient

Partial Public Class Eidh_markup
    Inherits DevExpress.XtraEditors.XtraForm

#Region "CULTURE INFO"
#End Region

#Region "FR_LIST && DICTIONARY"
#End Region
    ''' <summary>
    ''' Each entry holds the row handle at 0, the item code at 1, the table at 2, the database
    ''' column at 3, the grid column at 4, the original value at 6 and the new value at 7.
    ''' </summary>
    Private Sub BTN_Save_To_DB_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_To_DB.ItemClick
        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αποθήκευση τιμών σε εξέλιξη...")
            Application.DoEvents()
            ' The loop runs from the last index down to zero, so removing a saved entry does not
            ' shift the positions still to be visited.
            For i As Integer = Fr_dictionary.Count - 1 To 0 Step -1
                Dim key As String = Fr_dictionary.Keys(i)
                Dim Row_Handle As Integer = CInt(Fr_dictionary(key)(0))
                Dim nr01 As String = Fr_dictionary(key)(1).ToString
                Dim TABLE As String = Fr_dictionary(key)(2).ToString
                Dim Col_Name As String = Fr_dictionary(key)(3).ToString
                Dim Col_Name_Solid As String = Fr_dictionary(key)(4).ToString
                ' The new value and the item code are escaped because both are concatenated
                ' straight into the SQL text.
                Dim Changed_Value As String = MySqlHelper.EscapeString(Fr_dictionary(key)(7).ToString)
                Dim nr01_Value As String = MySqlHelper.EscapeString(nr01)
                Dim Query As String = ""
                If TABLE = "[DEM_DB].m0_eidh_markup" Then ' m0_eidh_markup
                    ' The markup table may not yet have a row for this item. With a count of 0 the
                    ' value is inserted along with the audit columns; otherwise only the one
                    ' column is updated.
                    If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(nr01) FROM [DEM_DB].m0_eidh_markup WHERE nr01_eidous = '" & nr01_Value & "'") = 0 Then
                        Query = "INSERT INTO " & TABLE & " " &
                                "(nr01_eidous, " & Col_Name & ", remdate, remtime, remuser, remfdate, remftime, remfuser) " &
                                "VALUES ('" & nr01_Value & "', " & vbNewLine &
                                "'" & Changed_Value & "', " & vbNewLine &
                                GET_REM_For_ERP_Insert() &
                                ")"
                    Else
                        Query = "UPDATE " & TABLE & " SET " & Col_Name & " = '" & Changed_Value & "', " & vbNewLine &
                                GET_REM_For_ERP_Update() & vbNewLine &
                                " WHERE nr01_eidous = '" & nr01_Value & "'"
                    End If
                ElseIf TABLE = "[PEG_DB].i00" Then ' Είδη
                    ' Item entries always update, because the item row already exists. An entry
                    ' whose table matches neither branch keeps an empty query, stays in the
                    ' dictionary and leads to the warning at the end.
                    Query = "UPDATE " & TABLE & " SET " & Col_Name & " = '" & Changed_Value & "', " & vbNewLine &
                            GET_REM_For_ERP_Update() & vbNewLine &
                            " WHERE nr01 = '" & nr01_Value & "'"
                End If
                ' A failure here affects only this entry. It is reported, stays in the dictionary
                ' for a later save attempt, and the loop moves on to the next entry.
                Try
                    If Query <> "" Then
                        DATABASE_UPDATE(Query)
                        If TABLE = "[PEG_DB].i00" Then
                            ' Only item rows show the modification date and user in the grid, so
                            ' only they are updated locally to match the audit fields just
                            ' written.
                            GV_List.SetRowCellValue(Row_Handle, "Ημ. Τελευταίας Τροποποίησης", Date.Now.ToString("yyyy/MM/dd HH:mm:ss"))
                            GV_List.SetRowCellValue(Row_Handle, "Χρήστης Τελευταίας Τροποποίησης", MainForm.Username)
                        End If
                        GV_List.RefreshRowCell(Row_Handle, GV_List.Columns(Col_Name_Solid))
                        ' Removal happens only after a successful write, so the counter in
                        ' TXT_Changed_Values always shows how many edits are still unsaved.
                        Fr_dictionary.Remove(key)
                        TXT_Changed_Values.EditValue = Fr_dictionary.Count.ToString
                        Application.DoEvents()
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_To_DB_ItemClick)." & vbNewLine &
                                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_To_DB_ItemClick)." & vbNewLine &
                                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' Success is judged by whether the dictionary is empty, so entries skipped or failed
            ' above produce the warning instead of the success message.
            If Fr_dictionary.Count = 0 Then
                XtraMessageBox.Show("Η αποθήκευση τιμών ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("Δεν ολοκληρώθηκε επιτυχώς η αποθήκευση όλων των τιμών.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new alert window for every call and shows it for 15000 ms, that is 15 seconds. Any
    ''' exception is swallowed, so a failed alert never interrupts the caller.
    ''' </summary>
    Private Sub Fr_Error_Alert(ByVal Title As String, ByVal Column As String, ByVal ErrorText As String)
        Try
            Dim alertControl As New AlertControl
            With alertControl
                ' Set options. 
                .AllowHotTrack = False
                .AllowHtmlText = False
                .AutoFormDelay = 15000
                .AutoHeight = True
                ' Access appearance objects to customize alert windows. 
                .AppearanceCaption.TextOptions.HAlignment = HorzAlignment.Center
                .AppearanceCaption.ForeColor = Color.DeepSkyBlue
                .AppearanceCaption.Font = New Font("Tahoma", 10, FontStyle.Bold)
                .AppearanceText.Font = New Font("Tahoma", 9, FontStyle.Regular)
                .AppearanceText.ForeColor = Color.Yellow
                ' The control is disposed when its alert closes. When the form has a handle,
                ' BeginInvoke defers the disposal until after the FormClosing handler has
                ' returned.
                AddHandler .FormClosing, Sub(s, a) If Me.IsHandleCreated Then Me.BeginInvoke(New MethodInvoker(AddressOf alertControl.Dispose)) Else alertControl.Dispose()
                .Show(Me, Title & " (" & Date.Now.ToString("HH:mm:ss") & ")", "Στήλη: " & Column & vbNewLine & ErrorText, My.Resources.cancel_16x16)
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The actual restoring is done by Fr_Undo_All_Changes, and only after the user confirms.
    ''' </summary>
    Private Sub BTN_Undo_All_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Undo_All.ItemClick
        If XtraMessageBox.Show("Να γίνει επαναφορά αρχικών τιμων σε όλες τις στήλες ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Fr_Undo_All_Changes()
        End If
    End Sub
    Private Sub Col_Grid_Checkbox_Editor_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' PostEditor commits the editor's value to the grid at once, so the change is recorded
        ' without the user leaving the cell. The spin and lookup editors below do the same.
        GV_List.PostEditor()
    End Sub
    Private Sub Col_Grid_Spin_Editor_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        GV_List.PostEditor()
    End Sub
    Private Sub Col_Grid_LUE_Editor_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        GV_List.PostEditor()
    End Sub
    Private Sub CHK_Show_Changed_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Show_Changed.CheckedChanged
        Select Case CHK_Show_Changed.Checked
            Case True
                ' Marking changed rows cannot be combined with an active find filter or with row
                ' filters. In that case the check is reverted and nothing changes. Find in
                ' highlight mode is allowed.
                If ((GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter AndAlso GV_List.FindFilterText <> "") Or Chk_Show_Row_Filters.Checked) Then
                    XtraMessageBox.Show("Για να ενεργοποιήσετε την επιλογή, απενεργοποιήστε πρώτα τα [Φίλτρα] καθώς την [Αναζήτηση] ή ορίστε [Μαρκάρισμα] αντί [Απομόνωση].", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CHK_Show_Changed.Checked = False
                    Exit Sub
                End If
                Fr_Mark_Changed_Values()
            Case False
                ' Clearing the list and refreshing the grid undoes the marking.
                Fr_Row_Filter_List.Clear()
                GV_List.RefreshData()
        End Select
    End Sub
    ''' <summary>
    ''' Collects the item code (index 1) of every unsaved entry, then refreshes the grid so the
    ''' rebuilt list takes effect. An item with several edited columns is added once per column.
    ''' </summary>
    Private Sub Fr_Mark_Changed_Values()
        Fr_Row_Filter_List.Clear()
        For Each i As KeyValuePair(Of String, List(Of String)) In Fr_dictionary
            Fr_Row_Filter_List.Add(i.Value.Item(1))
        Next
        GV_List.RefreshData()
    End Sub
    ''' <summary>
    ''' The settings dialog is blocked while editing is enabled. After the dialog closes, the
    ''' settings are reloaded and the grid is refreshed, so the prices use the new values.
    ''' </summary>
    Private Sub BTN_Rythmish_Markup_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rythmish_Markup.ItemClick
        Try
            If CHK_Enable_Edit.Checked = True Then
                XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Απενεργοποιήστε την τροποποίηση τιμών. ", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Eidh_Markup_Settings.ShowDialog()

#Region "LOAD TIMOKATALOGOS SETTINGS TABLE"
            Fr_Load_Eidh_Markup_Settings()
#End Region

            BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rythmish_Markup_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the settings table into TMP_DataSet under the name "Markup_Settings", replacing any
    ''' earlier copy. The LEFT JOIN keeps settings rows that have no matching i23 row, with Me_FPA
    ''' then null.
    ''' </summary>
    Private Sub Fr_Load_Eidh_Markup_Settings()
        Try
            Dim Timokatalgos_Query As String = "SELECT" & vbNewLine &
                                               "                    m0_eidh_markup_settings.*," & vbNewLine &
                                               "                    i23.p03_1                       AS `Me_FPA`" & vbNewLine &
                                               "                FROM [DEM_DB].m0_eidh_markup_settings" & vbNewLine &
                                               "                LEFT JOIN [PEG_DB].i23 ON m0_eidh_markup_settings.nr01_i23 = i23.nr01"
            If TMP_DataSet.Tables.Contains("Markup_Settings") Then TMP_DataSet.Tables.Remove("Markup_Settings")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Timokatalgos_Query, "Markup_Settings"))
            ' Takes the first row of each of the three levels. If a level is missing, indexing the
            ' empty result throws; the error is shown and the remaining DR_Timok fields keep their
            ' previous rows.
            DR_Timok_L = TMP_DataSet.Tables("Markup_Settings").Select("[Type] = 'Λιανική'")(0)
            DR_Timok_X = TMP_DataSet.Tables("Markup_Settings").Select("[Type] = 'Χονδρική'")(0)
            DR_Timok_Y = TMP_DataSet.Tables("Markup_Settings").Select("[Type] = 'Υπερχονδρική'")(0)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Eidh_Markup_Settings)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Pairs a grid row handle and column name with the item code of that row.
    ''' </summary>
    Public Class CellInfo
        Public RowHandle As Integer
        Public Col_Name As String
        Public MK As String

        Public Sub New(ByVal RowHandle As Integer, ByVal Col_Name As String, ByVal MK As String)
            Me.RowHandle = RowHandle
            Me.Col_Name = Col_Name
            Me.MK = MK
        End Sub
    End Class

    ''' <summary>
    ''' The button stays disabled while the loop runs, so the save cannot start again partway
    ''' through.
    ''' </summary>
    Private Sub BTN_Save_New_Times_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_New_Times.ItemClick
        Try
            BTN_Save_New_Times.Enabled = False
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αποθήκευση νέων τιμών τιμοκαταλόγου σε εξέλιξη...")
            For i As Integer = 0 To GV_List.DataRowCount - 1
                ' A row is written when any one of its three prices differs from its new price. Or
                ' evaluates all six cells, so a null in any of them throws even if an earlier pair
                ' already differs.
                If CDec(GV_List.GetRowCellValue(i, "Τιμή Λιανικής")) <> CDec(GV_List.GetRowCellValue(i, "Νέα Τιμή Λιανικής")) Or
                   CDec(GV_List.GetRowCellValue(i, "Τιμή Χονδρικής")) <> CDec(GV_List.GetRowCellValue(i, "Νέα Τιμή Χονδρικής")) Or
                   CDec(GV_List.GetRowCellValue(i, "Τιμή Υπερχονδρικής")) <> CDec(GV_List.GetRowCellValue(i, "Νέα Τιμή Υπερχονδρικής")) Then

                    ' All three prices are written together as two-decimal text in US format, for
                    ' example 12.5 becomes '12.50'. An exception ends the loop, but rows already
                    ' written stay saved.
                    DATABASE_UPDATE("UPDATE [PEG_DB].i00 SET timh2 = '" & CDbl(GV_List.GetRowCellValue(i, "Νέα Τιμή Λιανικής")).ToString("F2", US_Culture.NumberFormat) & "', " &
                                    "timh3 = '" & CDbl(GV_List.GetRowCellValue(i, "Νέα Τιμή Χονδρικής")).ToString("F2", US_Culture.NumberFormat) & "', " &
                                    "timh4 = '" & CDbl(GV_List.GetRowCellValue(i, "Νέα Τιμή Υπερχονδρικής")).ToString("F2", US_Culture.NumberFormat) & "', " &
                                    GET_REM_For_ERP_Update() & vbNewLine &
                                    "WHERE nr01 = '" & MySqlHelper.EscapeString(GV_List.GetRowCellValue(i, "ΜΚ").ToString) & "'")
                End If
            Next
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_New_Times_ItemClick)." & vbNewLine &
                                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            BTN_Save_New_Times.Enabled = True
        End Try
        ' Runs after the Finally block, so the grid reloads from the database even when the save
        ' failed partway through.
        BTN_Refresh.PerformClick()
    End Sub

    Private Sub ToolTipController1_GetActiveObjectInfo(ByVal sender As Object, ByVal e As ToolTipControllerGetActiveObjectInfoEventArgs) Handles ToolTipController1.GetActiveObjectInfo
        Try
            ' Tooltips are produced only for data cells of the list grid. Group and other rows
            ' with negative handles are skipped.
            If Not e.SelectedControl Is Grid_List Then Exit Sub
            Dim info As ToolTipControlInfo = Nothing
            Dim hitInfo As GridHitInfo = GV_List.CalcHitInfo(e.ControlMousePosition)
            If hitInfo.RowHandle < 0 Then Exit Sub
            If hitInfo.HitTest = GridHitTest.GridRow Then
                Dim Col_Name As String = hitInfo.Column.FieldName.ToString
                ' Builds the key the same way Fr_dictionary does, so only edited cells with a
                ' recorded original value (index 6) get a tooltip.
                Dim MK_Col_Name As String = CStr(GV_List.GetRowCellValue(hitInfo.RowHandle, "ΜΚ")).ToString & "[[]]" & Col_Name
                If Fr_dictionary.ContainsKey(MK_Col_Name) AndAlso Fr_dictionary(MK_Col_Name)(6) IsNot Nothing Then
                    Dim cellText As String = " Αρχική Τιμή: " & Fr_dictionary(MK_Col_Name)(6).ToString()
                    ' The tooltip id combines the hit type, row handle and column, so moving to
                    ' another cell creates a new tooltip instead of reusing the old one.
                    info = New ToolTipControlInfo(hitInfo.HitTest.ToString & hitInfo.RowHandle.ToString & "[[]]" & Col_Name, cellText)
                    info.IconType = ToolTipIconType.Information
                    info.AllowHtmlText = DefaultBoolean.False
                End If
            End If
            If Not info Is Nothing Then e.Info = info
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Eidh_Markup_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' If the unsaved-changes check returns False, closing is cancelled and nothing further
        ' runs.
        If Fr_Save_Unsaved_Before_Close() = False Then
            e.Cancel = True
            Exit Sub
        End If
        ' Find and row filters are switched off before the layouts are saved, so the stored layout
        ' is saved with both turned off.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        ' Each view's layout is stored under the form name and the view name. If one view fails,
        ' the error is shown and the other views are still saved.
        For Each gridView As BandedGridView In Grid_List.ViewCollection
            Try
                Dim memoryStream As New MemoryStream()
                gridView.SaveLayoutToStream(memoryStream)
                Save_Grid_Layout(Name, gridView.Name, memoryStream.ToArray)
            Catch ex As Exception
                XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Eidh_Apothikhs_FormClosing). // Αδύνατη αποθήκευση View Layout [" & gridView.Name & "]" & vbNewLine &
                                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
        If e.Cancel = False Then
            Dispose()
        End If
    End Sub

End Class
