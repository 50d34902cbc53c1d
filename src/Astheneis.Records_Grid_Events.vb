' Runs the patient list grid GV_List: adding, editing and deleting records, exporting the list,
' and the grid's menus, drawing and saved layouts. Add and edit both open the Astheneis_Add_Edit
' dialog. Afterwards they fetch only the affected row: Query_GV_List is narrowed to one nr01
' value, and the result goes into the TMP_DataSet table View_Main_Edited_Rows. That row is then
' copied into View_Main, the table the grid shows. A record is locked with Lock_Record_For_Edit
' before its dialog opens and unlocked in a Finally block. Closing the form saves each banded
' view's layout.
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports SelteVel_ERP_Manager.MainForm
Imports System.IO
Imports DevExpress.XtraSplashScreen
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.Utils.Frames
Imports DevExpress.Printing
Imports System.Drawing.Printing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraPrinting


Partial Public Class Astheneis
    Inherits DevExpress.XtraEditors.XtraForm

    '=========================================================================
    '                     GENERAL DATA AND FUNCTIONS INIT
    '=========================================================================

#Region "Asistant List Control - Locate"

    ' SEARCH 
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)

        ' Get Load Query
        Dim Load_Query As String = Query_GV_List

        ' Insert WHERE NR
        Load_Query = Load_Query.Replace("[%%WHERE%%]", "WHERE astheneis.nr01 = " & ID)
        ' Every placeholder in Query_GV_List must be replaced, the unused HAVING one with nothing,
        ' so the text becomes a valid single-patient query; for ID 57 the filter reads WHERE
        ' astheneis.nr01 = 57.
        Load_Query = Load_Query.Replace("[%%HAVING%%]", "")
        ' Grouping on the same key the WHERE clause fixes leaves at most one group, so the result
        ' holds one row or none.
        Load_Query = Load_Query.Replace("[%%GROUP%%]", "GROUP BY astheneis.nr01")
        Load_Query = Load_Query.Replace("[%%ORDER%%]", "ORDER BY astheneis.nr01 DESC")

        ' Confidue Add To Main Form
        If (TMP_DataSet.Tables.Contains("View_Main_Edited_Rows")) Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        ' The table is dropped and rebuilt on every call, so callers reading View_Main_Edited_Rows
        ' by name right afterwards see only the rows for the ID just passed.
        TMP_DataSet.Tables.Add(RETURN_TABLE(Load_Query, "View_Main_Edited_Rows"))

    End Sub

#End Region

#Region "Asistant List Control - BUTTON ITEMS"

    ' EDIT RECORD LIST
    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        ' The same routine is also reached from the grid's double-click and its context menu.
        Fr_Edit_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Checks that a row with a code is focused and locks that record. It then opens the dialog in
    ''' edit mode. On OK it re-queries only that ID and overwrites the matching View_Main rows in
    ''' place, so the grid keeps its position. Finally unlocks the record and disposes the dialog
    ''' whatever the outcome.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()

        ' VARS 
        Dim Rec_ID As Integer = -1
        Dim Focused_Row_Handle As Integer

        ' Rec_ID stays -1 when the method leaves at the selection check, so the Finally block's
        ' unlock is then called with -1.
        Try
            ' Check 
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse
               GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then

                ' Show Message 
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος",
                                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Exit Sub inside Try still runs the Finally block, so the dialog is disposed even
                ' when nothing was selected.
                Exit Sub

            End If

            ' GET DATA
            Focused_Row_Handle = GV_List.FocusedRowHandle

            ' Get Selected Row Handles
            Rec_ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            ' Lock Code
            If Lock_Record_For_Edit(SQL_Table_Name, Rec_ID) = False Then Exit Sub

            ' Show The Form
            Astheneis_Add_Edit.Do_Edit = True
            ' Both values are set before ShowDialog so they are in place when the dialog opens;
            ' the add routine sets Do_Edit back to False.
            Astheneis_Add_Edit.Do_Edit_ID = Rec_ID
            ' Any result other than OK leaves View_Main untouched; the Finally block still unlocks
            ' the record.
            If (Astheneis_Add_Edit.ShowDialog() = DialogResult.OK) Then

                ' Search Clear And Search
                Fr_Search_After_Add_Edit_GV_List(Rec_ID)

                ' Search In Dataset
                For Each R As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows

                    ' The column name contains a dot, so DataTable.Select needs it in brackets;
                    ' for ID 57 the filter is [Κωδ.] = 57.
                    Dim Row_Array() As DataRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Rec_ID)
                    For Each R2 As DataRow In Row_Array
                        Dim Row_Index = TMP_DataSet.Tables("View_Main").Rows.IndexOf(R2)
                        ' Assigning ItemArray overwrites every column of the existing row, which
                        ' relies on both tables having the same columns in the same order.
                        If Row_Index >= 0 Then TMP_DataSet.Tables("View_Main").Rows(Row_Index).ItemArray = R.ItemArray
                    Next

                Next

            End If

        Catch ex As Exception

            ' Show Error Message (Optional)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & Chr(13) & Chr(10) &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)


        Finally

            ' Release Record Locked 
            Unlock_Record_After_Edit(SQL_Table_Name, Rec_ID)

            ' Dispose the from 
            Astheneis_Add_Edit.Dispose()

        End Try


    End Sub

    ' REMOVE RECORD LIST
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        ' Shares the delete routine with the context menu's delete entry.
        Fr_Remove_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Requires a focused row with a code and locks it. Then asks twice before deleting the record
    ''' by nr01 from the database. Only after that delete call returns are the matching rows taken
    ''' out of View_Main.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()

        Dim Rec_ID As Integer = -1

        ' Rec_ID is read before any lock is taken, so an early exit leaves it at -1 for the
        ' Finally unlock.
        Try
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse
               GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then

                ' Show Message 
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος",
                             MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Leaving here still runs the Finally block.
                Exit Sub

            End If

            Dim Focused_Row_Handle = GV_List.FocusedRowHandle
            Rec_ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            ' Lock Record For Edit
            If Lock_Record_For_Edit(SQL_Table_Name, Rec_ID) = False Then Exit Sub

            ' Confirm First
            If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του ασθενούς [Κωδ. " & Rec_ID & "] και όλες τις συχετισμένες κινήσεις ?",
                                   "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                ' Second Confirm
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?",
                                       "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                    ' The ID is inserted as quoted text, so for 57 the condition reads nr01 =
                    ' '57'.
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & Rec_ID & "'")

                    ' Remove From Table
                    For Each R As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Rec_ID)
                        ' Select returns an array, so removing rows from the Rows collection does
                        ' not disturb this loop.
                        TMP_DataSet.Tables("View_Main").Rows.Remove(R)
                    Next

                    ' Show Message 
                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            Else

                ' UnLock 
                Unlock_Record_After_Edit(SQL_Table_Name, Rec_ID)
            End If

        Catch ex As Exception

            ' Show Error Message (Optional)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & Rec_ID & Chr(13) & Chr(10) &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' UnLock Child
            Unlock_Record_After_Edit(SQL_Table_Name, Rec_ID)

        End Try

    End Sub

#End Region

    '=========================================================================
    '                           SPECIAL CONTROLS 
    '=========================================================================

#Region "SPECIAL CONTROLS"

    ' ECONOMICS
    Private Sub ButtonEdit_Economics_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        ' Uses its own lock rows in m0_locked_recs under the table name 'm1_doctors'. A row
        ' already there for this ID blocks the dialog. Otherwise the method inserts its own row,
        ' shows Doctors_Economics modally, and deletes only the row carrying the current user
        ' name.
        Try
            ' Check 
            If (GV_List.RowCount < 1) Then Exit Sub

            ' Get ID 
            Dim Rec_ID As Integer = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            ' Check Edit 
            Dim Lock_User As Object = RETURN_SINGLE_VALUE("SELECT user from [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_doctors' AND Rec_Num = '" & Rec_ID & "'")
            ' Convert.ToString turns Nothing and DBNull into an empty string, so a missing lock
            ' row counts as unlocked.
            If Convert.ToString(Lock_User) <> "" Then
                XtraMessageBox.Show(Me, "Η εγγραφή είναι κλειδωμένη από τον χρήστη " & Convert.ToString(Lock_User) & ".", "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Escaped User Name
            Dim Safe_User As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(MainForm.Username, ""))

            ' Lock Record 
            DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_locked_recs (Table_Name, User, Rec_Num, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES" & Chr(13) & Chr(10) &
                            "                    ('m1_doctors', '" & Safe_User & "', '" & Rec_ID & "', " & GET_REM_For_ERP_Insert() & ")")

            ' Show Data
            Doctors_Economics.Doctor_Code = Rec_ID.ToString
            ' The caption is built as surname, a space, then first name from the focused row's
            ' "Επώνυμο" and "Όνομα" cells.
            Doctors_Economics.Doctor_Name = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Επώνυμο").ToString & " " & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Όνομα").ToString
            ' ShowDialog blocks, so the unlock below runs only after this dialog closes.
            Doctors_Economics.ShowDialog()

            ' Unlock 
            DATABASE_DELETE("DELETE FROM [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_doctors' AND Rec_Num = '" & Rec_ID & "' AND User = '" & Safe_User & "'")


        Catch ex As Exception

            ' Show Error Message (Optional)
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (ButtonEdit_Economics_ButtonClick)." & Chr(13) & Chr(10) &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


#End Region

#Region "Doctors Reports"

    ' PK List
    Private Sub BTN_Report_1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Report_1.ItemClick

        ' Show Diag 
        Doctors_Report.ShowDialog()

    End Sub

#End Region

#Region "Asistant List Control - ADD RECORD"

    ' ADD NEW RECORD ON MAIN GRID
    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        ' Shares the add routine with the context menu's add entry.
        Fr_Add_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Opens the add form and then fetches only the new patient's row into the list instead of
    ''' reloading everything. A Last_Inserted_ID of 0 or less means nothing was saved.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            ' DECLARE VARIABLES
            Dim New_Rec_ID As Integer
            Dim Select_Rec_ID As Integer

            ' SET EDIT FLAG FALSE
            Astheneis_Add_Edit.Do_Edit = False

            ' OPEN EDIT FORM
            If Astheneis_Add_Edit.ShowDialog() <> DialogResult.OK Then Exit Sub

            ' CHECK NEW RECORD ID
            If Astheneis_Add_Edit.Last_Inserted_ID <= 0 Then Exit Sub

            ' DEFINE NEW ID POINTER
            New_Rec_ID = Astheneis_Add_Edit.Last_Inserted_ID
            ' A negative value marks "not found in the grid" until the locate call below sets it.
            Select_Rec_ID = -1

            ' CALL SEARCH AFTER ADD/EDIT FOR NEW RECORD
            Fr_Search_After_Add_Edit_GV_List(New_Rec_ID)
            ' ImportRow copies each fetched row with its values into View_Main, where it is
            ' appended after the existing rows.
            For Each myrow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                TMP_DataSet.Tables("View_Main").ImportRow(myrow)
            Next

            ' SELECT THE NEW RECORD IN THE LIST
            Select_Rec_ID = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), New_Rec_ID.ToString)
            ' LocateByDisplayText searches from row handle 0 for the "Κωδ." cell whose text equals
            ' the new ID, e.g. "57", and returns a negative handle when no visible row matches.
            If Select_Rec_ID >= 0 Then
                ' Clearing first leaves only the new row selected; setting FocusedRowHandle also
                ' brings it into view.
                GV_List.ClearSelection()
                GV_List.SelectRow(Select_Rec_ID)
                GV_List.FocusedRowHandle = Select_Rec_ID
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & ControlChars.NewLine & "Σφάλμα: " & " " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' DISPOSE CONTROL
            Astheneis_Add_Edit.Dispose()
        End Try
    End Sub

#End Region

#Region "EXPORT DATA"

    ''' <summary>
    ''' With more than one view in Grid_List, the user first chooses between the parent list alone
    ''' and the parent with expanded child lists. Cancelling the save dialog exports nothing. After
    ''' a successful write the user is offered to open the file.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            ' CHECK FOR EMPTY LIST
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' DEFINE NEW CONTROL WITH PRINT SELECTION OPTION
            Dim MyControl As New MessageControl

            ' ON MASTER/DETAIL PRINT QUESTION
            If Grid_List.Views.Count > 1 Then
                ' The temporary look-and-feel styles only this dialog, leaving the form's own skin
                ' unchanged.
                Dim TMP_Skin As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                TMP_Skin.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                Dim DialogResult As DialogResult = XtraDialog.Show(TMP_Skin, MyControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
                ' The local variable named DialogResult hides the type, but comparing against
                ' DialogResult.OK still resolves to the enum member.
                If DialogResult <> DialogResult.OK Then Exit Sub
            End If

            ' INITIALISE FILE DIALOG
            Dim SaveFileDialog1 As New XtraSaveFileDialog() With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)}
            With SaveFileDialog1
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim Count_Options As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                    ' PARENT LIST ONLY, OR PARENT AND EXPANDED CHILD LISTS
                    If MyControl.RDG_Value = "1" Then
                        ' ExportSettings.DefaultExportType is a global DevExpress setting, so it
                        ' stays in force for later exports anywhere in the application. With a
                        ' single view the choice control is never shown, its value stays "1", and
                        ' the export is data-aware.
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If

                    ' The XLSX export is called on the grid control Grid_List, while the DOCX and
                    ' PDF exports below are called on the view GV_List.
                    Grid_List.ExportToXlsx(.FileName, Count_Options)

                    ' The success message and open offer appear only when the file is found on
                    ' disk after the export.
                    If Check_File_Exists(.FileName) Then
                        ' The file name is wrapped in double quotes so a path containing spaces
                        ' reaches Process.Start as one argument.
                        If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start(String.Concat("""", .FileName, """"))
                    End If
                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message(), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the Excel export without the child-list question; the list goes into one Word
    ''' file, keeping each row's height.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SaveFileDialog1 As New XtraSaveFileDialog() With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)}
            With SaveFileDialog1
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim Count_Options As New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                    GV_List.ExportToDocx(.FileName, Count_Options)
                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start(String.Concat("""", .FileName, """"))
                    End If
                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message(), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow again for PDF, using the view's default PDF export options.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SaveFileDialog1 As New XtraSaveFileDialog() With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)}
            With SaveFileDialog1
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    GV_List.ExportToPdf(.FileName)
                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start(String.Concat("""", .FileName, """"))
                    End If
                End If
            End With
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message(), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#Region "RIBBON CONTROL CUSTOMIZATION"

    ''' <summary>
    ''' Hides the ribbon's "add to toolbar" entry when an item is right-clicked. The match is on the
    ''' caption returned by the active BarLocalizer, so it holds whatever language the localizer
    ''' supplies.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Only menus opened on a ribbon item are changed; menus opened elsewhere keep every
            ' entry.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.Item Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' REMOVE BARITEM FROM CONTEXT MENU
                    link.Visible = link.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.AddCommandToToolBar)
                Next
            End If
        Catch ex As Exception : End Try
    End Sub

#End Region

#Region "CUSTOMIZE GRID UI"

    ''' <summary>
    ''' Only inside the column customization form, a band header drawn there takes the band's own
    ''' header back colour when one is set. Without this the colour is shown only in the grid
    ''' itself.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm Then
                If e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor : e.Info.AllowColoring = True
            End If
        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ''' <summary>
    ''' Column counterpart of the band handler: the customization form shows each column header in
    ''' its configured back colour.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm Then
                If e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor : e.Info.AllowColoring = True
            End If
        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Runs each time the column chooser opens, so the colour and title are applied to the new
    ''' window every time.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Only the visible "Κωδ." column's total footer is redrawn. The default content is drawn
    ''' first, then painted over: a blue frame one pixel wide, the header colour inside, and the
    ''' value in bold Tahoma 10.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            ' SKIP NOT VISIBLE COLUMNS
            If e.Column.Visible = False Then Exit Sub

            ' The count under "Κωδ." is the list's only total.
            If {"Κωδ."}.Contains(e.Column.FieldName) Then
                e.DefaultDraw()
                ' Inflate(-1, -1) shrinks the rectangle by one pixel on every side; bounds of
                ' 100×20 become 98×18 moved in by one, and that one-pixel strip shows the blue
                ' fill as a frame.
                Dim Rect As Rectangle = e.Bounds : Rect.Inflate(-1, -1)
                Using MV_Font As New System.Drawing.Font("Tahoma", 10, System.Drawing.FontStyle.Bold)
                    e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Rect)
                    e.Appearance.Font = MV_Font
                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Rect)
                End Using
                ' Handled stops the grid from drawing the cell again over the custom painting.
                e.Handled = True
            End If

        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ''' <summary>
    ''' Same drawing as the total footer, applied to the per-group footer under "Κωδ." with a red
    ''' frame instead of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            ' SKIP NOT VISIBLE COLUMNS
            If e.Column.Visible = False Then Exit Sub

            ' The group count under "Κωδ.", with a red frame.
            If {"Κωδ."}.Contains(e.Column.FieldName) Then
                e.DefaultDraw()
                Dim Rect As Rectangle = e.Bounds : Rect.Inflate(-1, -1)
                Using MV_Font As New System.Drawing.Font("Tahoma", 10, System.Drawing.FontStyle.Bold)
                    e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Rect)
                    e.Appearance.Font = MV_Font
                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Rect)
                End Using
                e.Handled = True
            End If

        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ''' <summary>
    ''' Blanks both the birth-date cell and the age cell of a row whose stored birth date falls
    ''' before 1900. The age cell is checked against the birth date, not its own value, so the two
    ''' cells are blanked together.
    ''' </summary>
    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
        Try
            ' Only the birth date and the age computed from it are touched.
            If Not {"Ημ. Γέννησης", "Ηλικία"}.Contains(e.Column.FieldName) Then Exit Sub
            ' A negative ListSourceRowIndex means the cell has no row in the data source, so there
            ' is no birth date to read.
            If e.Value Is Nothing OrElse e.ListSourceRowIndex < 0 Then Exit Sub

            ' A patient saved with an empty date field carries the empty date (year 1), so both
            ' cells show empty instead of 01/01/0001 and an age of some 2000 years.
            Dim Hm_Gennhshs As Object = GV_List.GetListSourceRowCellValue(e.ListSourceRowIndex, "Ημ. Γέννησης")
            ' A stored 0001-01-01 has year 1 < 1900, so both cells turn empty. A 1985 date keeps
            ' its normal text, and a DBNull fails IsDate and is left unchanged.
            If IsDate(Hm_Gennhshs) AndAlso CDate(Hm_Gennhshs).Year < 1900 Then e.DisplayText = ""
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "CUSTOMIZE GRID ACTIONS"

    ''' <summary>
    ''' On a data cell the default row menu is replaced with copy commands, plus add, edit and
    ''' delete entries when the view is named "View_Main". On a column header of that view the
    ''' expand-all and collapse-all commands are removed. A sender that is not a GridView leaves
    ''' view as Nothing, and the resulting exception is swallowed.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        ' CLONE OBJECT
        Dim view As GridView = TryCast(sender, GridView)

        Try
            ' DATA VIEW MENU
            If e.MenuType = GridMenuType.Row Then

                ' Group rows have negative handles, so the custom menu appears only on a cell of a
                ' data row; elsewhere the default menu stays.
                If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                    e.Menu.Items.Clear()
                    ' The check item starts from Copy_Headers_Enabled, so it shows the choice made
                    ' the last time the menu was used.
                    e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                    Dim MV_Name As String = view.Name.ToString
                    ' The view's Name selects the extra entries; views with other names get only
                    ' the copy commands.
                    Select Case MV_Name
                        Case "View_Main"
                            e.Menu.Items.Add(New DXMenuItem("Προσθήκη Ασθενούς", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
                            e.Menu.Items.Add(New DXMenuItem("Διαχείριση Ασθενούς", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                            e.Menu.Items.Add(New DXMenuItem("Διαγραφή Ασθενούς", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))
                    End Select

                End If
            End If

            ' COLUMNS HEADER MENU
            If e.MenuType = GridMenuType.Column Then
                Dim MV_Name As String = view.Name.ToString
                Select Case MV_Name
                    Case "View_Main"
                        ' REMOVES SHOW DETAILS / EXPAND / COLLAPSE OPTIONS TO HIDE DETAIL CHILD
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuRowExpandAll)
                        ' Removing these menu commands keeps users from expanding or collapsing
                        ' every child list from the header menu.
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuRowCollapseAll)
                End Select
            End If

        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit dialog only when the double-click lands on a row or a row cell. Headers,
    ''' footers and empty space do nothing. The edit routine works on the focused row, which the
    ''' click has already focused.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim DXClickInfo As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim view As GridView = TryCast(sender, GridView)
            ' The event arguments are cast to DXMouseEventArgs to get the click location;
            ' CalcHitInfo turns it into what was hit.
            Dim RowCell_Info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(DXClickInfo.Location)
            If RowCell_Info.InRow OrElse RowCell_Info.InRowCell Then
                ' CALL PATIENT EDIT FORM WITH AUTO-SELECTION
                Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception
            ' NOTHING TO NOTIFY
        End Try
    End Sub

    ' GRID COPY CONTEXT MENU COMMANDS
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        ' Copy_Headers_Enabled keeps the choice for the next menu, and the clipboard option
        ' applies it to GV_List's copies.
        Dim menuItem As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If menuItem.Checked Then
            Copy_Headers_Enabled = True : GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False : GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' FocusedView can be a child view when one is focused, so the copy takes rows from
            ' whichever view has focus.
            Dim TMP_GridView As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' The clipboard mode is set on every copy because the plain and formatted commands
            ' share the same view setting.
            TMP_GridView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            TMP_GridView.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim TMP_GridView As GridView = TryCast(Grid_List.FocusedView, GridView)
            TMP_GridView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            TMP_GridView.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' CONTEXT MENU RECORD COMMANDS
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        ' These three wrappers adapt the menu item signature to the parameterless add, edit and
        ' remove routines.
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

#End Region

#Region "Control Buttons"

    ' FORM CLOSING 
    Private Sub Astheneis_List_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Uncheck Search Button
        Chk_Show_Find.Checked = False
        ' Both checkboxes are cleared before the layouts below are saved.
        Chk_Show_Row_Filters.Checked = False

        ' Save The Grid Settings 
        For Each View_Enum As Object In Grid_List.ViewCollection
            ' Each view is handled in its own Try, so a view that fails to save does not stop the
            ' rest. A view that is not a BandedGridView makes TryCast return Nothing and is
            ' skipped through the catch.
            Try
                ' Save The Data
                Dim TmpEdit = New MemoryStream()
                ' The layout is stored under the form's Name and the view's Name, e.g.
                ' ("Astheneis", "View_Main"), with the stream's bytes taken by ToArray.
                TryCast(View_Enum, BandedGridView).SaveLayoutToStream(TmpEdit)
                Save_Grid_Layout(Name, TryCast(View_Enum, BandedGridView).Name, TmpEdit.ToArray)
            Catch ex As Exception
            End Try
        Next

        ' Dispose The From to stop background functions processing
        Me.Dispose()

    End Sub

#End Region

#Region "Message UC"

    ' GENERAL 
    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        ''' <summary>
        ''' ReadOnly fields can still be assigned in the constructor, which replaces each of these
        ''' initial controls with a configured one.
        ''' </summary>
        Private ReadOnly Question_Label1 As DevExpress.XtraEditors.LabelControl = New LabelControl
        Private ReadOnly Question_Label2 As DevExpress.XtraEditors.LabelControl = New LabelControl
        Private ReadOnly Question_Label3 As DevExpress.XtraEditors.LabelControl = New LabelControl
        Private ReadOnly Question_Label4 As DevExpress.XtraEditors.LabelControl = New LabelControl
        Private ReadOnly RDG_Type As RadioGroup = New RadioGroup

        ''' <summary>
        ''' Builds the export-choice panel: a question, a two-option radio group and a note, stacked
        ''' in a LayoutControl. The empty labels act as spacers between them.
        ''' </summary>
        Public Sub New()

            ' Esstential For Localization 
            Dim Control_Layout As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

            ' Labels And Edits ------------------------------------
            Question_Label1 = New LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & Chr(13) & Chr(10),
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }

            Question_Label2 = New LabelControl With {
                .Text = ""
            }

            ' The default value "1" means the parent list alone is exported unless the user picks
            ' the second option.
            RDG_Type = New RadioGroup With {
                .EditValue = "1"
            }

            Question_Label3 = New LabelControl With {
                .Text = ""
            }

            Question_Label4 = New LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & Chr(13) & Chr(10) &
                        "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & Chr(13) & Chr(10),
                .AutoSizeMode = LabelAutoSizeMode.Vertical,
                .ForeColor = Color.Blue
            }


            ' RADIO BUTTON
            Dim Radio_1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }
            Dim Radio_2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }

            Me.RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {Radio_1, Radio_2})
            ' One column stacks the two radio options vertically.
            Me.RDG_Type.Properties.Columns = 1

            ' Add Items
            Control_Layout.AddItem(String.Empty, Question_Label1)
            ' Items are added in display order, top to bottom.
            Control_Layout.AddItem(String.Empty, Question_Label2)
            Control_Layout.AddItem(" ", RDG_Type)
            Control_Layout.AddItem(String.Empty, Question_Label3)
            Control_Layout.AddItem("  ", Question_Label4)

            Me.Controls.Add(Control_Layout)

            ' Size scales with MainForm's ratios; with both at 1.25 the control becomes 187.5 high
            ' before conversion and 625 wide.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio

        End Sub


        Public ReadOnly Property RDG_Value() As String
            Get
                ' Returns "1" or "2", the Value of the chosen radio item, which the Excel export
                ' compares against "1".
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class

#End Region

End Class
