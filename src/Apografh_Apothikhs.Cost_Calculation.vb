' Computes a unit cost for every item of the inventory list focused in GV_List, writes it to
' m0_apografh_eidh, then refreshes that list's row in the grid. The button handler loads the
' list's items into the form-wide TMP_DataSet. For each item it tries up to four cost methods,
' chosen in COMBO_Ypolog1 to COMBO_Ypolog4, and moves on only while the cost is still zero. Two
' helper functions read purchase movements from i01_kin1, one for the last price and one for the
' average of the last ten, each replacing its own named table in TMP_DataSet. A separate check
' confirms that the chosen increase and decrease movement types have P03 values of 1 and -1 in
' i15.
Imports System.ComponentModel
Imports DevExpress.Pdf
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Drawing.Helpers
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraPrinting.Export
Imports MySqlBackup
Imports DevExpress.Drawing.Extensions.Internal

Partial Public Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"

#End Region

#Region "Υπολογισμός Κόστους Ειδών Απογραφής"

    ''' <summary>
    ''' Only the first method is required (CHK_Ypolog1 checked and COMBO_Ypolog1 set); the other
    ''' three combos are optional fallbacks. On an exception, nothing here rolls back the item
    ''' updates already issued, so earlier items may hold new costs while later ones keep old
    ''' values.
    ''' </summary>
    Private Sub BTN_Ypologismos_Kostous_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Ypologismos_Kostous.ItemClick
        Try
            If (CHK_Ypolog1.Checked = False OrElse COMBO_Ypolog1.EditValue Is Nothing) Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει καμία μέθοδο υπολογισμού κόστους.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' A negative handle means no data row is focused, for example on an empty grid or a
            ' group row.
            If GV_List.FocusedRowHandle < 0 Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει λίστα απογραφής για υπολογισμό κόστους.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Every item's kostos is overwritten on each run, so an earlier calculation cannot be
            ' kept.
            Dim result = XtraMessageBox.Show("Προσοχή. Η διαδικασία θα διαγράψει τον όποιο προηγούμενο υπολογισμό." & Chr(13) & Chr(10) & "Θέλετε να γίνει νέος υπολογισμός κόστους ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                Exit Sub
            End If

            ' The list key from the "Κωδ." column filters the items and is later passed to
            ' Fr_Refresh_Row_Of_Grid, which takes an Integer, so it has to be numeric text.
            Dim Lista_ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Κωδ.")).ToString

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Υπολογισμός κόστους σε εξέλιξη...")

            ' Returns one row per item of the list. The LEFT JOIN keeps items with no i00 match;
            ' their item code is DBNull, which ToString turns into an empty string for the cost
            ' lookups.
            Dim SQLstr = "SELECT
                    m0_apografh_eidh.nr01           AS `ΜΚ Λίστας`,
                    i00.pno                         AS `Κωδικός Είδους`,
                    m0_apografh_eidh.sn             AS `Serial Number`
                FROM [DEM_DB].m0_apografh_eidh
                LEFT JOIN i00 ON m0_apografh_eidh.mk_eidous = i00.nr01
                WHERE m0_apografh_eidh.list_id = '" & MySqlHelper.EscapeString(Lista_ID) & "'
                ORDER BY m0_apografh_eidh.mk_eidous"

            ' The table is removed first because DataTableCollection.Add throws on a duplicate
            ' table name when the button is pressed again.
            If TMP_DataSet.Tables.Contains("List_Kostos_Eidwn") = True Then TMP_DataSet.Tables.Remove("List_Kostos_Eidwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQLstr, "List_Kostos_Eidwn"))

            ' The ten-document helper replaces a differently named table, so the rows of this loop
            ' are not disturbed.
            For Each DtRow As DataRow In TMP_DataSet.Tables("List_Kostos_Eidwn").Rows
                ' Reset for each item. Zero means "no cost found yet", so a real cost of 0 cannot
                ' be told apart from a missing one, and all chosen methods will run for that item.
                Dim KYRIO_KOSTOS As Double = 0.0

                If KYRIO_KOSTOS = 0 Then
                    If Not COMBO_Ypolog1.EditValue Is Nothing Then
                        Select Case COMBO_Ypolog1.EditValue.ToString
                            Case "Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)"
                                ' The serial number lets the last-price method trace the purchase
                                ' of that specific unit instead of the item's latest purchase.
                                KYRIO_KOSTOS = Kostos_Tel_Timh_Ag_Apo_Parastatika(DtRow.Item("Κωδικός Είδους").ToString, DtRow.Item("Serial Number").ToString)

                            Case "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)"
                                KYRIO_KOSTOS = Kostos_Timh_Ag_Apo_10_Parastatika(DtRow.Item("Κωδικός Είδους").ToString)

                            Case "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                                ' Reads p610 directly from i00. IFNULL turns a null into 0, and
                                ' IsNumeric turns any non-numeric result into 0, so either case
                                ' falls through to the next method.
                                Dim temp_val = RETURN_SINGLE_VALUE("SELECT IFNULL(p610, 0) FROM [PEG_DB].i00 WHERE pno = '" & MySqlHelper.EscapeString(DtRow.Item("Κωδικός Είδους").ToString) & "'")
                                KYRIO_KOSTOS = If(IsNumeric(temp_val), CDbl(temp_val), 0.0)

                            Case "Τιμή Κόστους (Από Ιδιότητες Είδους)"
                                Dim temp_val = RETURN_SINGLE_VALUE("SELECT IFNULL(timh1, 0) FROM [PEG_DB].i00 WHERE pno = '" & MySqlHelper.EscapeString(DtRow.Item("Κωδικός Είδους").ToString) & "'")
                                KYRIO_KOSTOS = If(IsNumeric(temp_val), CDbl(temp_val), 0.0)
                        End Select
                    End If
                End If

                ' Fallback example: method 1 returns 0 and method 2 returns 15.4, so methods 3 and
                ' 4 are skipped and 15.40 is stored.
                If KYRIO_KOSTOS = 0 Then
                    If Not COMBO_Ypolog2.EditValue Is Nothing Then
                        Select Case COMBO_Ypolog2.EditValue.ToString
                            Case "Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)"
                                KYRIO_KOSTOS = Kostos_Tel_Timh_Ag_Apo_Parastatika(DtRow.Item("Κωδικός Είδους").ToString, DtRow.Item("Serial Number").ToString)

                            Case "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)"
                                KYRIO_KOSTOS = Kostos_Timh_Ag_Apo_10_Parastatika(DtRow.Item("Κωδικός Είδους").ToString)

                            Case "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                                Dim temp_val = RETURN_SINGLE_VALUE("SELECT IFNULL(p610, 0) FROM [PEG_DB].i00 WHERE pno = '" & MySqlHelper.EscapeString(DtRow.Item("Κωδικός Είδους").ToString) & "'")
                                KYRIO_KOSTOS = If(IsNumeric(temp_val), CDbl(temp_val), 0.0)

                            Case "Τιμή Κόστους (Από Ιδιότητες Είδους)"
                                Dim temp_val = RETURN_SINGLE_VALUE("SELECT IFNULL(timh1, 0) FROM [PEG_DB].i00 WHERE pno = '" & MySqlHelper.EscapeString(DtRow.Item("Κωδικός Είδους").ToString) & "'")
                                KYRIO_KOSTOS = If(IsNumeric(temp_val), CDbl(temp_val), 0.0)

                        End Select
                    End If
                End If

                If KYRIO_KOSTOS = 0 Then
                    If Not COMBO_Ypolog3.EditValue Is Nothing Then
                        Select Case COMBO_Ypolog3.EditValue.ToString
                            Case "Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)"
                                KYRIO_KOSTOS = Kostos_Tel_Timh_Ag_Apo_Parastatika(DtRow.Item("Κωδικός Είδους").ToString, DtRow.Item("Serial Number").ToString)


                            Case "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)"
                                KYRIO_KOSTOS = Kostos_Timh_Ag_Apo_10_Parastatika(DtRow.Item("Κωδικός Είδους").ToString)


                            Case "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                                Dim temp_val = RETURN_SINGLE_VALUE("SELECT IFNULL(p610, 0) FROM [PEG_DB].i00 WHERE pno = '" & MySqlHelper.EscapeString(DtRow.Item("Κωδικός Είδους").ToString) & "'")
                                KYRIO_KOSTOS = If(IsNumeric(temp_val), CDbl(temp_val), 0.0)

                            Case "Τιμή Κόστους (Από Ιδιότητες Είδους)"
                                Dim temp_val = RETURN_SINGLE_VALUE("SELECT IFNULL(timh1, 0) FROM [PEG_DB].i00 WHERE pno = '" & MySqlHelper.EscapeString(DtRow.Item("Κωδικός Είδους").ToString) & "'")
                                KYRIO_KOSTOS = If(IsNumeric(temp_val), CDbl(temp_val), 0.0)
                        End Select
                    End If
                End If

                If KYRIO_KOSTOS = 0 Then
                    If Not COMBO_Ypolog4.EditValue Is Nothing Then
                        Select Case COMBO_Ypolog4.EditValue.ToString
                            Case "Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)"
                                KYRIO_KOSTOS = Kostos_Tel_Timh_Ag_Apo_Parastatika(DtRow.Item("Κωδικός Είδους").ToString, DtRow.Item("Serial Number").ToString)

                            Case "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)"
                                KYRIO_KOSTOS = Kostos_Timh_Ag_Apo_10_Parastatika(DtRow.Item("Κωδικός Είδους").ToString)

                            Case "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                                Dim temp_val = RETURN_SINGLE_VALUE("SELECT IFNULL(p610, 0) FROM [PEG_DB].i00 WHERE pno = '" & MySqlHelper.EscapeString(DtRow.Item("Κωδικός Είδους").ToString) & "'")
                                KYRIO_KOSTOS = If(IsNumeric(temp_val), CDbl(temp_val), 0.0)

                            Case "Τιμή Κόστους (Από Ιδιότητες Είδους)"
                                Dim temp_val = RETURN_SINGLE_VALUE("SELECT IFNULL(timh1, 0) FROM [PEG_DB].i00 WHERE pno = '" & MySqlHelper.EscapeString(DtRow.Item("Κωδικός Είδους").ToString) & "'")
                                KYRIO_KOSTOS = If(IsNumeric(temp_val), CDbl(temp_val), 0.0)
                        End Select
                    End If
                End If

                ' The cost is rounded to two decimals and formatted with US_Culture so the decimal
                ' separator is a dot regardless of the Windows locale; for example, 7 becomes
                ' "7.00" and 15.4 becomes "15.40". When all methods yield 0, "0.00" is written.
                ' Each item row is matched by its own nr01, aliased "ΜΚ Λίστας".
                DATABASE_UPDATE("UPDATE
                    [DEM_DB].m0_apografh_eidh SET
                    kostos = '" & Math.Round(KYRIO_KOSTOS, 2).ToString("F2", US_Culture.NumberFormat) & "' 
                    WHERE nr01 = '" & MySqlHelper.EscapeString(DtRow.Item("ΜΚ Λίστας").ToString) & "'")
            Next

            ' No space is added before WHERE, so the fragment returned by GET_REM_For_ERP_Update
            ' must end with its own separator.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh SET " & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & MySqlHelper.EscapeString(Lista_ID) & "'")

            ' Lista_ID is a String here and is converted to the Integer parameter on the call.
            Call Fr_Refresh_Row_Of_Grid(Lista_ID)

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Ο υπολογισμός ολοκληρώθηκε επιτυχώς", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Ypologismos_Kostous_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a per-unit cost from a movement with saxeis = 1. Any error, including a result that
    ''' cannot convert to Double, yields 0, which makes the caller try its next method.
    ''' </summary>
    Private Function Kostos_Tel_Timh_Ag_Apo_Parastatika(kwdikos_eidous As String, Serial_Number As String) As Double
        Try
            ' An empty serial selects the item-level query; any other value traces that unit
            ' through the serial tables.
            Select Case Serial_Number
                Case ""
                    ' The cost is koeis divided by poseis, or by p03 when poseis is 0, rounded to
                    ' two decimals; for example, koeis 100 and poseis 4 give 25.00. The ordering
                    ' uses the text CONCAT of p013 and p013t, so "latest" follows the string order
                    ' of those fields.
                    Return RETURN_SINGLE_VALUE("SELECT
                            ROUND(i01_kin1.koeis / IF(i01_kin1.poseis <> 0, i01_kin1.poseis, i01_kin1.p03), 2) AS `Κόστος`
						FROM [PEG_DB].i01_kin1
						WHERE i01_kin1.saxeis = 1
                          AND i01_kin1.p01 = '" & MySqlHelper.EscapeString(kwdikos_eidous) & "'
						ORDER BY CONCAT (i01_kin1.p013, ' ' , i01_kin1.p013t) DESC LIMIT 1")

                Case Else
                    ' Follows the serial through i31, then i32 (only links with p010 = '1'), then
                    ' i01 and i01_kin1. The condition koeis > 0 drops zero-value movements, and
                    ' GROUP BY i31.p01 collapses the result to a single row for the item.
                    Return RETURN_SINGLE_VALUE("SELECT
                            ROUND(i01_kin1.koeis / IF(i01_kin1.poseis <> 0, i01_kin1.poseis, i01_kin1.p03), 2) AS `Κόστος`
                            FROM [PEG_DB].i31 AS i31
                        LEFT JOIN [PEG_DB].i32      ON i31.p01      = i32.p01 && i31.p02=i32.p02
                        LEFT JOIN [PEG_DB].i01      ON i32.p00      = i01.nr01 && i32.p010='1'
                        LEFT JOIN [PEG_DB].i01_kin1 ON i01.nr01     = i01_kin1.nr01
                        WHERE i31.p01         = '" & MySqlHelper.EscapeString(kwdikos_eidous) & "'
                          AND i31.p02         = '" & MySqlHelper.EscapeString(Serial_Number) & "'
	                      AND i01_kin1.saxeis = 1
                          AND i01_kin1.koeis  > 0
                        GROUP BY i31.p01")
            End Select
        Catch ex As Exception
            Return 0.0
        End Try
    End Function

    ''' <summary>
    ''' Averages the per-unit cost of up to ten movements, using the same filter and ordering as the
    ''' empty-serial last-price query. Example: rows 10, 12 and 14 give 36 / 3 = 12.00; fewer than
    ''' ten rows divide by the actual count.
    ''' </summary>
    Private Function Kostos_Timh_Ag_Apo_10_Parastatika(kwdikos_eidous As String) As Double
        Try
            Dim SQL_Str = "SELECT
                    ROUND(i01_kin1.koeis / IF(i01_kin1.poseis <> 0, i01_kin1.poseis, i01_kin1.p03), 2) AS `Κόστος`
                FROM [PEG_DB].i01_kin1
				WHERE i01_kin1.saxeis = 1
                  AND i01_kin1.p01 = '" & MySqlHelper.EscapeString(kwdikos_eidous) & "'
				ORDER BY CONCAT (i01_kin1.p013, ' ' , i01_kin1.p013t) DESC LIMIT 10"
            If TMP_DataSet.Tables.Contains("Kostos_Apo_10_PArastatika") = True Then TMP_DataSet.Tables.Remove("Kostos_Apo_10_PArastatika")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Str, "Kostos_Apo_10_PArastatika"))

            ' With no purchase rows it returns 0 so the caller moves on, and the division below
            ' never sees a zero count.
            If TMP_DataSet.Tables("Kostos_Apo_10_PArastatika").Rows.Count = 0 Then Return 0.0

            Dim Synoliko_Kostos As Double = 0.0
            For Each DtRow As DataRow In TMP_DataSet.Tables("Kostos_Apo_10_PArastatika").Rows
                ' A NULL cost makes CDbl throw, and the catch then returns 0 for the whole
                ' average.
                Synoliko_Kostos = Synoliko_Kostos + CDbl(DtRow.Item("Κόστος"))
            Next
            ' Each row is already rounded in SQL, and the average is rounded again to two
            ' decimals.
            Return Math.Round(Synoliko_Kostos / TMP_DataSet.Tables("Kostos_Apo_10_PArastatika").Rows.Count, 2)

        Catch ex As Exception
            Return 0.0
        End Try
    End Function

#End Region

#Region "Fr_Refresh_Row_Of_Grid"

    ''' <summary>
    ''' Re-reads one list and copies its fresh values onto the matching View_Main rows, so the grid
    ''' shows the new data without a full reload.
    ''' </summary>
    Public Sub Fr_Refresh_Row_Of_Grid(Apografh_ID As Integer)
        Try
            ' This call is expected to fill View_Main_Edited_Rows for the ID; the loop below reads
            ' that table.
            Fr_Search_After_Add_Edit_GV_List(Apografh_ID)

            For Each dtrow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows

                ' The filter compares [Κωδ.] numerically with the ID, matching every View_Main row
                ' of this list.
                For Each DtRowFound As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Apografh_ID)
                    Dim index = TMP_DataSet.Tables("View_Main").Rows.IndexOf(DtRowFound)
                    If index >= 0 Then
                        ' ItemArray copies values by position, so View_Main_Edited_Rows must have
                        ' the same columns in the same order as View_Main. When it holds several
                        ' rows, each overwrites the match in turn and the last one wins.
                        TMP_DataSet.Tables("View_Main").Rows(index).ItemArray = dtrow.ItemArray
                    End If
                Next
            Next

        Catch ex As Exception
            ' The wait form is closed here too, because the calculation handler calls this method
            ' while the wait form may still be open.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Refresh_Row_Of_Grid)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region

#Region "Έλεγχος Επιλόγης Κινήσεων Αποθήκης"

    ''' <summary>
    ''' Returns True only when both movement types are chosen and have the expected P03 direction.
    ''' Otherwise it shows a message and returns False, and it also returns False on any exception.
    ''' </summary>
    Private Function Elegxos_Epiloghs_Kinhsewn_Apothikhs() As Boolean
        Try
            ' A value of "0" counts as no selection, the same as Nothing.
            If (IsNothing(LUE_Kin_Eisagwghs.EditValue) OrElse LUE_Kin_Eisagwghs.EditValue.ToString = "0") Or (IsNothing(LUE_Kin_Eksagwghs.EditValue) OrElse LUE_Kin_Eksagwghs.EditValue.ToString = "0") Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει τύπους κινήσεων ειδών, που θα χρησιμοποιηθούν για την προσθαφαίρεση των ποσοτήτων ", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Dim focused_row = GV_List.FocusedRowHandle
            Dim lista_kwdikos = GV_List.GetRowCellValue(focused_row, GV_List.Columns("Κωδ.")).ToString
            Dim Kinisi_Eisagwghs_for_Aykshsh = LUE_Kin_Eisagwghs.EditValue.ToString
            Dim Kinisi_Eksagwghs_for_Meiwsh = LUE_Kin_Eksagwghs.EditValue.ToString

            Dim Pos_i15_Kins_for_Aykshsh = RETURN_SINGLE_VALUE("SELECT P03 FROM [PEG_DB].i15 WHERE p01 = '" & MySqlHelper.EscapeString(Kinisi_Eisagwghs_for_Aykshsh) & "'")
            Dim Pos_i15_Kins_for_Meiwsh = RETURN_SINGLE_VALUE("SELECT P03 FROM [PEG_DB].i15 WHERE p01 = '" & MySqlHelper.EscapeString(Kinisi_Eksagwghs_for_Meiwsh) & "'")

            ' The increase type must have P03 = 1 in i15. CInt of a missing or non-numeric value
            ' throws, and the catch then returns False.
            If CInt(RETURN_SINGLE_VALUE("SELECT P03 FROM [PEG_DB].i15 WHERE p01 = '" & MySqlHelper.EscapeString(Kinisi_Eisagwghs_for_Aykshsh) & "'")) <> 1 Then
                XtraMessageBox.Show(Me, "Ο τύπους κινήσης ειδών, που έχετε επιλέξει για αύξηση ποσότητας δεν είναι σωστός.", "Μήνυμα Ενημερωτικό", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' The decrease type must have P03 = -1.
            If CInt(RETURN_SINGLE_VALUE("SELECT P03 FROM [PEG_DB].i15 WHERE p01 = '" & MySqlHelper.EscapeString(Kinisi_Eksagwghs_for_Meiwsh) & "'")) <> -1 Then
                XtraMessageBox.Show(Me, "Ο τύπους κινήσης ειδών, που έχετε επιλέξει για μείωση ποσότητας δεν είναι σωστός.", "Μήνυμα Ενημερωτικό", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Return True

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Elegxos_Epiloghs_Kinhsewn_Apothikhs)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

End Class
