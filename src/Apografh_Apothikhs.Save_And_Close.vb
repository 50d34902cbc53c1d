Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout
Imports Microsoft.Win32.TaskScheduler

Partial Public Class Apografh_Apothikhs
    Inherits XtraForm

    ''' <summary>
    ''' Completes the focused stock-taking session in the ERP. An online session (flag "1") is only
    ''' marked finished, and only once every item row has Changed = '1'. Any other session asks for
    ''' a posting date and a final confirmation. It then writes one ERP movement for each unfinished
    ''' item with a nonzero difference, adds a serial-number row when the item has a serial, and
    ''' marks each item finished. The session is marked finished once all of its item rows are.
    ''' </summary>
    Private Sub BTN_Save_To_Peg_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_To_Peg.ItemClick
        Try
            ' Both movement codes are required for every session, although only the non-online
            ' branch uses them to post movements.
            If LUE_Kin_Eisagwghs.EditValue Is Nothing Or LUE_Kin_Eksagwghs.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει κωδικούς κίνησης για [Εισαγωγή] και [Εξαγωγή] ποσότητας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' A negative handle means no data row has focus, for example when the grid is empty or
            ' a group row is focused. A selection that spans more than one row also stops here, so
            ' the session read below is unambiguous.
            If GV_List.FocusedRowHandle < 0 Or GV_List.SelectedRowsCount > 1 Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει καμία λίστα απογραφής.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The column holds the text '1' or '0' from the load query, and CBool turns "1" into
            ' True and "0" into False.
            If CBool(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Ολοκληρωμένη"))) = True Then
                XtraMessageBox.Show(Me, "Η Απογραφή που επιλέξατε είναι ήδη ολοκληρωμένη.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The handle is kept because the loop below reads the warehouse and store codes of
            ' this session from the same row.
            Dim Row_Handle As Integer = GV_List.FocusedRowHandle

            'ΛΗΨΗ ΠΑΡΑΜΕΤΡΩΝ ΑΠΟΓΡΑΦΗΣ GRID ΛΙΣΤΑΣ ΑΠΟΓΡΑΦΩΝ
            Dim Apografh_ID As String = GV_List.GetRowCellValue(Row_Handle, GV_List.Columns("Κωδ.")).ToString
            Dim Kinhsh_Eisagwghs_ID As String = LUE_Kin_Eisagwghs.EditValue.ToString
            Dim Kinhsh_Eksagwghs_ID As String = LUE_Kin_Eksagwghs.EditValue.ToString

            ' Online sessions skip movement posting entirely. Here only the item rows' Changed
            ' flags are checked before the session is closed.
            If GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Online Απογραφή")).ToString = "1" Then

                ' With 40 item rows of which 37 are changed, the message reports 37 of 40 and
                ' nothing is saved. A session with no item rows gives 0 = 0 and passes straight to
                ' the update.
                Dim Number_Of_All_Entries As Long = RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_apografh_eidh WHERE list_id = '" & Apografh_ID & "'")
                Dim Number_Of_Entries_Changed As Long = RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_apografh_eidh WHERE Changed = '1' AND list_id = '" & Apografh_ID & "'")
                If Number_Of_All_Entries <> Number_Of_Entries_Changed Then
                    XtraMessageBox.Show(Me, "Δεν έχετε ολοκληρώσει την απογραφή. " &
                    "Έχετε απογράψει [" & Number_Of_Entries_Changed & "] από τα [" & Number_Of_All_Entries & "]." & vbCrLf & vbCrLf &
                    "Για να ολοκληρώσετε την απογραφή, αν οι ποσότητες των ειδών που δεν έχετε απογράψει θέλετε:" & vbCrLf &
                    "- Να μείνουν αμετάβλητες, θα διαγράψετε αυτά τα είδη από την λίστα." & vbCrLf &
                    "- Να μηδενίσουν, θα μαρκάτε αυτά τα είδη και θα επιλέξετε [Μηδενισμός Ποσότητας].",
                    "Μήνυμα Ενημερωτικό", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' GET_REM_For_ERP_Update supplies the rest of the SET list. The refresh then
                ' redraws only this session's grid row.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh SET finished = True, " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & Apografh_ID & "'")
                Fr_Refresh_Row_Of_Grid(Apografh_ID)
                ' No wait form is opened in this branch, so this check only closes one left open
                ' by other code.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                XtraMessageBox.Show(Me, "Η Καταχώρηση κινήσεων της απογραφής στο ERP ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            Else
                ' The date prompt is skipped when this check returns False.
                If Elegxos_Epiloghs_Kinhsewn_Apothikhs() = False Then Exit Sub

                'Ορισμός Ημερομηνία Καταχώρησης Απογραφής
                Dim XtraInputBoxArgs As New XtraInputBoxArgs
                XtraInputBoxArgs.Caption = "Ορισμός Ημερομηνίας Απογραφής"
                XtraInputBoxArgs.Prompt = "Ημερομηνία"
                XtraInputBoxArgs.DefaultButtonIndex = 0
                AddHandler XtraInputBoxArgs.Showing, AddressOf Args_Showing
                Dim CaptchaEdit = New DateEdit()
                ' The default date is 31 December of the session's year, built as text and parsed
                ' with the current culture. It is read as day/month/year only under a day-first
                ' culture.
                XtraInputBoxArgs.DefaultResponse = Convert.ToDateTime("31/12/" & GV_List.GetRowCellValue(Row_Handle, GV_List.Columns("Έτος Απογραφής")).ToString)
                XtraInputBoxArgs.Editor = CaptchaEdit
                ' The input box returns the DateEdit's value. Anything that is not a date leads to
                ' the offer of today's date below.
                Dim TMP_object As Object = XtraInputBox.Show(XtraInputBoxArgs)
                Dim Input_Date As String = ""
                If IsDate(TMP_object) Then
                    ' The date is stored as yyyy-MM-dd text, the form later written into the
                    ' movement's date column.
                    Input_Date = Convert.ToDateTime(TMP_object).ToString("yyyy-MM-dd")
                Else
                    If XtraMessageBox.Show(Me, "Δεν έχετε ορίσει ημερομηνία καταχώρησης κινήσεων απογραφής." & vbCrLf & "Θέλετε να χρησιμοποιηθεί η σημερινή ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Input_Date = Date.Now.ToString("yyyy-MM-dd")
                End If
                ' Input_Date stays "" when the user declines today's date. IsDate("") is False, so
                ' the process stops here.
                If Not IsDate(Input_Date) Then
                    XtraMessageBox.Show(Me, "Δεν έχετε ορίσει ημερομηνία καταχώρησης κινήσεων απογραφής. Η διαδικασία διακόπτεται.", "Μήνυμα Ενημερωτικό", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                'Save To Peg
                If XtraMessageBox.Show(Me, "Προσοχή!! Η κίνηση είναι οριστική και αμετάκλητη! Προχωρήστε αφού σιγουρέψετε ότι (Α) Έχετε απόγράψει όλα τα είδη / (Β) Έχετε κάνει υπολογισμό κόστους / (Γ) Έχετε ορίσει σωστούς κωδικούς κίνησης λογιστηρίου για την [Εισαγωγή] και [Εξαγωγή] ποσοτήτων." & vbCrLf & vbCrLf &
                                       "Κίνηση Εισαγωγής: " & REP_LUE_Kin_Eisagwghs.GetDisplayText(LUE_Kin_Eisagwghs.EditValue) & vbCrLf &
                                       "Κίνηση Εξαγωγής:  " & REP_LUE_Kin_Eksagwghs.GetDisplayText(LUE_Kin_Eksagwghs.EditValue) & vbCrLf & vbCrLf &
                                       "Θέλετε να γίνει Ολοκλήρωση / Καταχώρηση Κινήσεων Απογραφής στο ERP ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

                ' The wait form opens only after the final confirmation, so every earlier exit
                ' leaves nothing to close.
                If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
                SplashScreenManager1.SetWaitFormDescription("Καταχώρηση Κινήσεων Απογραφής σε εξέλιξη...")

                ' Only item rows not yet marked Finished are read, so a later run skips rows that
                ' were already posted. The LEFT JOIN keeps items missing from the ERP item table
                ' and puts placeholder text in their code, description and barcode.
                Dim SQL As String = "SET SESSION group_concat_max_len = 1000000; SELECT
                    m0_apografh_eidh.nr01           AS `ΜΚ Εγγραφής`,
                    m0_apografh_eidh.mk_eidous      AS `ΜΚ Είδους`,
                    IFNULL(i00.pno, 'Δεν βρέθηκε')  AS `Κωδικός Είδους`,
			    	IFNULL(i00.name, 'Δεν βρέθηκε') AS `Περιγραφή`,
				    IFNULL(i00.p01, 'Δεν βρέθηκε')	AS `Barcode`,
                    m0_apografh_eidh.sn             AS `Serial Number`,
                    m0_apografh_eidh.pos_diafora    AS `Ποσότητα (Διαφορά)`,
                    m0_apografh_eidh.kostos         AS `Κόστος Τεμαχίου`
                FROM [DEM_DB].m0_apografh_eidh
                LEFT JOIN [PEG_DB].i00 ON m0_apografh_eidh.mk_eidous = i00.nr01          /* Είδη */
                WHERE m0_apografh_eidh.list_id = '" & Apografh_ID & "'
                  AND m0_apografh_eidh.Finished = False"
                ' The previous table is removed before the add, because a DataSet rejects a second
                ' table with the same name.
                If TMP_DataSet.Tables.Contains("Save_To_Peg_List") Then TMP_DataSet.Tables.Remove("Save_To_Peg_List")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Save_To_Peg_List"))
                For Each TMP_DataRow As DataRow In TMP_DataSet.Tables("Save_To_Peg_List").Rows

                    ' The sign of the difference picks the movement. A positive value uses the
                    ' import code. A negative one uses the export code with its absolute value, so
                    ' -3 is posted as 3. Zero posts nothing and only marks the item row finished.
                    Dim Diafora As Double = TMP_DataRow("Ποσότητα (Διαφορά)")
                    Dim Kinhsh_ID As String = ""

                    '1. Αν είναι μηδέν απλά τελειώνουμε την ιστορία
                    Select Case Diafora
                        Case 0
                            DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh_eidh SET Finished = True, " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & TMP_DataRow("ΜΚ Εγγραφής").ToString & "'")

                        Case > 0
                            'Εισαγωγή Επιθυμούμενης Κίνησης
                            Kinhsh_ID = Kinhsh_Eisagwghs_ID
                        Case < 0
                            'Εξαγωγή Επιθυμούμενης Κίνησης
                            Kinhsh_ID = Kinhsh_Eksagwghs_ID
                            Diafora = Math.Abs(Diafora)
                    End Select

                    ' Diafora is zero here only when Case 0 already marked the row, so no movement
                    ' is written for it.
                    If Diafora <> 0 Then
                        'SAVE TO PEG i01
                        Dim New_i01_NR01 As Long = Find_New_NR01("i01")
                        ' The value -1 stays when the item has no serial number and is then
                        ' written into the item row's i32_nr01.
                        Dim New_i32_NR01 As Long = -1
                        ' One transaction: the movements and the line's Finished mark are saved together or not at all.
                        Dim Save_SQL As String = "START TRANSACTION; INSERT INTO [PEG_DB].i01 (nr01, p013, p013t, p01, p02, p0601, p03, p04, p011, p022, p012, p05, p610, p023, remdate, remtime, remuser, remfdate, remftime, remfuser) " &
                                        "VALUES ('" & New_i01_NR01 & "', " & vbCrLf &
                                        "'" & Input_Date & "', " & vbCrLf &
                                        "'" & Date.Now.ToString("HH:mm") & "', " & vbCrLf &
                                        "'" & EscapeSTR(TMP_DataRow("Κωδικός Είδους").ToString) & "', " & vbCrLf &
                                        "'" & EscapeSTR(TMP_DataRow("Περιγραφή").ToString) & "', " & vbCrLf &
                                        "'Απογραφή', " & vbCrLf &
                                        "'" & Diafora.ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                                        "'" & CDbl(TMP_DataRow("Κόστος Τεμαχίου")).ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                                        "'" & (Diafora * CDbl(TMP_DataRow("Κόστος Τεμαχίου"))).ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                                        "'" & (Diafora * CDbl(TMP_DataRow("Κόστος Τεμαχίου"))).ToString("F2", US_Culture.NumberFormat) & "', " & vbCrLf &
                                        "'1', " & vbCrLf &
                                        "'" & Kinhsh_ID & "', " & vbCrLf &
                                        "'" & GV_List.GetRowCellValue(Row_Handle, GV_List.Columns("Κωδ. Αποθήκης")).ToString & "', " & vbCrLf &
                                        "'" & GV_List.GetRowCellValue(Row_Handle, GV_List.Columns("Κωδ. Καταστήματος")).ToString & "', " & vbCrLf &
                                        GET_REM_For_ERP_Insert() & ")"

                        'Αν είναι serial number item τότε και
                        If TMP_DataRow("Serial Number").ToString <> "" Then
                            'Εισαγωγή στο αρχείο serial number κίνησης
                            'SAVE TO PEG i32
                            New_i32_NR01 = Find_New_NR01("i32")
                            ' The serial row points to its movement through p00, which holds the
                            ' i01 id generated above. Its statement joins the same batch so it
                            ' sits inside the same transaction.
                            Save_SQL &= "; INSERT INTO [PEG_DB].i32 (nr01, p01, p02, p00, p010, pnr01, remdate, remtime, remuser, remfdate, remftime, remfuser) " &
                                            "VALUES ('" & New_i32_NR01 & "', " & vbCrLf &
                                            "'" & EscapeSTR(TMP_DataRow("Κωδικός Είδους").ToString) & "', " & vbCrLf &
                                            "'" & EscapeSTR(TMP_DataRow("Serial Number").ToString) & "', " & vbCrLf &
                                            "'" & New_i01_NR01 & "', " & vbCrLf &
                                            "'1', " & vbCrLf &
                                            "'0', " & vbCrLf &
                                            GET_REM_For_ERP_Insert() & ")"
                        End If
                        ' The item row's Finished mark and the new i01 and i32 ids join the same
                        ' batch before COMMIT. A posted movement therefore leaves its ids on the
                        ' item row. The quantity, unit cost and value above use two decimals with
                        ' a point separator. For example, 3 units at 2.5 give "3.00", "2.50" and
                        ' "7.50", and the value is computed from the unrounded cost.
                        DATABASE_UPDATE(Save_SQL & "; UPDATE [DEM_DB].m0_apografh_eidh SET
                        Finished = True,
                        i01_nr01 = " & CInt(New_i01_NR01) & ",
                        i32_nr01 = " & CInt(New_i32_NR01) & ", " & GET_REM_For_ERP_Update() & " 
                    WHERE nr01 = '" & TMP_DataRow("ΜΚ Εγγραφής").ToString & "'; COMMIT")
                    End If
                Next

                ' The rows are counted again after the loop. The session becomes finished only
                ' when every item row is Finished, and a session with no item rows gives 0 = 0.
                Dim Number_Of_All_Entries As Integer = RETURN_SINGLE_VALUE("SELECT COUNT(*) FROM [DEM_DB].m0_apografh_eidh WHERE list_id = '" & Apografh_ID & "'")
                Dim Number_Of_Entries_Changed As Integer = RETURN_SINGLE_VALUE("SELECT COUNT(*) FROM [DEM_DB].m0_apografh_eidh WHERE Finished = True AND list_id = '" & Apografh_ID & "'")
                If Number_Of_All_Entries = Number_Of_Entries_Changed Then
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh SET finished = True, " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & Apografh_ID & "'")
                    Fr_Refresh_Row_Of_Grid(Apografh_ID)
                End If
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                XtraMessageBox.Show(Me, "Η Καταχώρηση κινήσεων απογραφής στο ERP ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημερωτικό", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Catch ex As Exception
            ' The wait form is closed before the message box so the box does not open behind it.
            ' Finally then finds it already closed.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Eidh_Apothikhs_FormClosing)." & vbCrLf &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' This is attached to the date input box so that box shows this form's icon.
    ''' </summary>
    Private Sub Args_Showing(sender As Object, e As XtraMessageShowingArgs)
        CType(e.Form, XtraForm).Icon = Me.Icon
    End Sub
    ''' <summary>
    ''' Copies the newest change stamp among a session's item rows onto the session row, but only
    ''' when it is later than the stamp shown in the grid, and then redraws that row. The query
    ''' orders by the joined date and time text descending and keeps one row.
    ''' </summary>
    Private Sub Fr_Write_To_List_New_RemDates(Row_Handle As Integer, Apografh_ID As String)
        Dim Dt As DataTable = RETURN_TABLE("SELECT
                CAST(CONCAT(m0_apografh_eidh.remdate, ' ', m0_apografh_eidh.remtime) AS DATETIME)  AS `Ημ. Τελευταίας Τροποποίησης`,
		        m0_apografh_eidh.remdate                                                                As `Ημερομηνία`,
		        m0_apografh_eidh.remtime                                                                AS `Ώρα`,
		        m0_apografh_eidh.remuser															    AS `Χρήστης`
            FROM [DEM_DB].m0_apografh_eidh
            WHERE list_id = '" & Apografh_ID & "'
            ORDER BY CONCAT(m0_apografh_eidh.remdate, ' ', m0_apografh_eidh.remtime) DESC
            LIMIT 1", "Test")

        ' A session with no item rows returns no row, and nothing is changed.
        If Dt.Rows.Count > 0 Then
            Dim DtRow As DataRow = Dt.Rows(0)
            Dim List_Item_Last_Change_Date_From_Load As String = DtRow("Ημ. Τελευταίας Τροποποίησης").ToString
            Dim List_Item_Last_Change_Date_From_Grid As String = GV_List.GetRowCellValue(Row_Handle, GV_List.Columns("Ημ. Τελευταίας Τροποποίησης")).ToString
            ' Both stamps must parse as dates. A NULL stamp comes back as empty text and skips the
            ' update.
            If IsDate(List_Item_Last_Change_Date_From_Load) = True AndAlso IsDate(List_Item_Last_Change_Date_From_Grid) = True Then
                If Convert.ToDateTime(List_Item_Last_Change_Date_From_Load) > Convert.ToDateTime(List_Item_Last_Change_Date_From_Grid) Then
                    ' The item's date and time are reformatted as yyyy-MM-dd and HH:mm:ss before
                    ' they are written to the session row.
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh SET
                        remdate = '" & Convert.ToDateTime(DtRow("Ημερομηνία").ToString).ToString("yyyy-MM-dd") & "',
                        remtime = '" & Convert.ToDateTime(DtRow("Ώρα").ToString).ToString("HH:mm:ss") & "',
                        remuser = '" & EscapeSTR(DtRow("Χρήστης").ToString) & "'
                    WHERE nr01 = '" & Apografh_ID & "'")
                    Fr_Refresh_Row_Of_Grid(Apografh_ID)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves each view's layout, then the user's movement codes and calculation options. Finally
    ''' disposes the form whether or not the saves succeed.
    ''' </summary>
    Private Sub Apografh_Apothikhs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'Save Grid Layout
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        Dim TMP_ColumnView As Object
        For Each TMP_ColumnView In Grid_List.ViewCollection
            ' Errors are swallowed per view, so one failing view does not stop the other layouts
            ' or the settings save. TryCast gives Nothing for a view that is not banded, and the
            ' call on it then throws into this Catch.
            Try
                Dim stream As New MemoryStream
                TryCast(TMP_ColumnView, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(stream)
                Save_Grid_Layout(Name, TryCast(TMP_ColumnView, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, stream.ToArray)
            Catch ex As Exception
            End Try
        Next

        'Save SETTINGS TO MySQL
        Try
            ' Each user has one settings row found by user name. The result is compared with empty
            ' text to choose between an insert and an update.
            Dim Apografh_Settings_ID As String = RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_apografh_settings WHERE user = '" & EscapeSTR(MainForm.Username) & "'")
            Dim SQL As String = ""
            If Apografh_Settings_ID = "" Then
                'Set Default Settings
                SQL = "INSERT INTO [DEM_DB].m0_apografh_settings (user, Kwd_Kin_Ap_Eis, Kwd_Kin_Ap_Eks) VALUES (" & vbCrLf &
                    "'" & EscapeSTR(MainForm.Username) & "', " & vbCrLf &
                    If(IsNothing(LUE_Kin_Eisagwghs.EditValue), "0", LUE_Kin_Eisagwghs.EditValue.ToString) & ", " & vbCrLf &
                    If(IsNothing(LUE_Kin_Eksagwghs.EditValue), "0", LUE_Kin_Eksagwghs.EditValue.ToString) & ") "
            Else
                'Update Settings
                SQL = "UPDATE [DEM_DB].m0_apografh_settings SET " & vbCrLf &
                    "Kwd_Kin_Ap_Eis =  " & If(IsNothing(LUE_Kin_Eisagwghs.EditValue), "0", LUE_Kin_Eisagwghs.EditValue.ToString) & ", " & vbCrLf &
                    "Kwd_Kin_Ap_Eks =  " & If(IsNothing(LUE_Kin_Eksagwghs.EditValue), "0", LUE_Kin_Eksagwghs.EditValue.ToString) & ", " & vbCrLf &
                    "Ypologismos_A  = '" & If(CHK_Ypolog1.Checked = True AndAlso COMBO_Ypolog1.EditValue IsNot Nothing, COMBO_Ypolog1.EditValue.ToString, "") & "', " & vbCrLf &
                    "Ypologismos_B  = '" & If(CHK_Ypolog2.Checked = True AndAlso COMBO_Ypolog2.EditValue IsNot Nothing, COMBO_Ypolog2.EditValue.ToString, "") & "', " & vbCrLf &
                    "Ypologismos_C  = '" & If(CHK_Ypolog3.Checked = True AndAlso COMBO_Ypolog3.EditValue IsNot Nothing, COMBO_Ypolog3.EditValue.ToString, "") & "', " & vbCrLf &
                    "Ypologismos_D  = '" & If(CHK_Ypolog4.Checked = True AndAlso COMBO_Ypolog4.EditValue IsNot Nothing, COMBO_Ypolog4.EditValue.ToString, "") & "'  " & vbCrLf &
                    "WHERE nr01 = '" & Apografh_Settings_ID & "'"
            End If
            If SQL <> "" Then DATABASE_UPDATE(SQL)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Eidh_Apothikhs_FormClosing)." & vbCrLf &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Dispose runs in Finally, so the form is released even when saving settings fails.
            Dispose()
        End Try
    End Sub

    Partial Public Class MessageControl
        Inherits XtraUserControl

        ''' <summary>
        ''' The initializers create controls that the constructor replaces with configured ones.
        ''' Assigning a ReadOnly field is allowed inside the constructor.
        ''' </summary>
        Private ReadOnly Question_Label1 As New LabelControl()
        Private ReadOnly Question_Label2 As New LabelControl()
        Private ReadOnly Question_Label3 As New LabelControl()
        Private ReadOnly Question_Label4 As New LabelControl()
        Private ReadOnly RDG_Type As New RadioGroup()

        ''' <summary>
        ''' Builds a question panel with a two-option radio group: "1" for the parent list only and
        ''' "2" for parent and child lists. It starts on "1", and the notes below the group are
        ''' shown in blue.
        ''' </summary>
        Public Sub New()
            ' Create an empty LayoutControl:
            Dim layoutControl As New LayoutControl With {.Dock = DockStyle.Fill}

            ' Question_Label1
            Question_Label1 = New LabelControl() With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf,
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }

            ' Question_Label2
            Question_Label2 = New LabelControl() With {
                .Text = ""
            }

            ' RDG_Type
            RDG_Type = New RadioGroup() With {
                .EditValue = "1"
            }

            ' Question_Label3
            Question_Label3 = New LabelControl() With {
                .Text = ""
            }

            ' Question_Label4
            Question_Label4 = New LabelControl() With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf,
                .AutoSizeMode = LabelAutoSizeMode.Vertical,
                .ForeColor = Color.Blue
            }

            ' RDG_Type
            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {New RadioGroupItem() With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }, New RadioGroupItem() With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }
            })
            ' A single column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            ' Add the controls to the LayoutControl:
            layoutControl.AddItem(String.Empty, Question_Label1)
            ' The empty labels act as spacers around the radio group inside the layout.
            layoutControl.AddItem(String.Empty, Question_Label2)
            layoutControl.AddItem(" ", RDG_Type)
            layoutControl.AddItem(String.Empty, Question_Label3)
            layoutControl.AddItem("  ", Question_Label4)

            ' Add the LayoutControl to the current control:
            Me.Controls.Add(layoutControl)

            ' Set the size of this UserControl:
            Height = CInt(150 * MainForm.Y_Ratio)
            ' Size scales by the main form's ratios, so ratios of 1.2 give a control 600 wide and
            ' 180 high.
            Width = CInt(500 * MainForm.X_Ratio)
        End Sub
    End Class
End Class
