Imports DevExpress.Spreadsheet
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class Apografh_Apothikhs_Start_Online
    Inherits XtraForm

    ''' <summary>
    ''' Part of a stock-count form class. It looks up an item by barcode or code, picks a unit cost,
    ''' moves the grid to a record, and saves per-user settings and grid layouts when the form
    ''' closes. A search fills the table "Eidos_On_Pegasus" in TMP_DataSet, replacing it each time,
    ''' and shows the matched item's description and warehouse quantity. The cost lookup walks up to
    ''' four priority combos, read through Apografh_Apothikhs, and stops at the first source that
    ''' gives a non-zero cost. Ribbon buttons only forward to shared handlers. On closing, settings
    ''' are written as an insert or an update, keyed by MainForm.Username, and then each banded
    ''' view's layout is stored before the form disposes itself.
    ''' </summary>
    Private Function Fr_Calc_Kostos(ByVal Kwdikos_Eidous As String) As Decimal

        ' Kostos starts at 0, so the test below always passes and the cascade always starts at the
        ' first priority combo.
        Dim Kostos As Decimal = 0

        If Kostos = 0 Then
            ' Δεν Έχει προστεθεί ήδη κόστος από παλαιότερη Ιεράρχηση. 
            ' Άρα το κόστος αναζητείται και από τις υπόλοιπες Ιεραρχήσεις που έχει ο χρήστης ρυθμίσει

            If Apografh_Apothikhs.COMBO_Ypolog1.EditValue IsNot Nothing Then
                ' Matching is exact against the four caption strings. Any other value, or a source
                ' that gives 0, leaves Kostos at 0 so the next priority combo is tried.
                Select Case Apografh_Apothikhs.COMBO_Ypolog1.EditValue.ToString

                    Case "Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)"
                        Kostos = Kostos_Tel_Timh_Ag_Apo_Parastatika(Kwdikos_Eidous)

                    Case "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)"
                        Kostos = Kostos_Timh_Ag_Apo_10_Parastatika(Kwdikos_Eidous)

                    Case "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                        ' Reads the purchase price field p610, with null taken as 0 and rounded to
                        ' 2 decimals. If the returned text is not numeric, the cost stays 0.
                        ' Example: p610 = 0 gives "0.00", which is numeric, so Kostos is 0 and
                        ' COMBO_Ypolog2 is consulted next.
                        Dim Timh_Ag As String = RETURN_SINGLE_VALUE("SELECT ROUND(IFNULL(p610, 0), 2) FROM [PEG_DB].i00 WHERE pno = '" & EscapeSTR(Kwdikos_Eidous) & "'")
                        Kostos = If(IsNumeric(Timh_Ag), CDec(Timh_Ag), 0)

                    Case "Τιμή Κόστους (Από Ιδιότητες Είδους)"
                        ' Same as the purchase-price case, but reads the cost field timh1 from the
                        ' item row.
                        Dim Timh_Kost As String = RETURN_SINGLE_VALUE("SELECT ROUND(IFNULL(timh1, 0), 2) FROM [PEG_DB].i00 WHERE pno = '" & EscapeSTR(Kwdikos_Eidous) & "'")
                        Kostos = If(IsNumeric(Timh_Kost), CDec(Timh_Kost), 0)

                End Select
            End If

            ' Only a cost of exactly 0 moves on to the next priority. A negative or positive value
            ' from an earlier combo is returned as it is.
            If Kostos = 0 Then

                If Apografh_Apothikhs.COMBO_Ypolog2.EditValue IsNot Nothing Then
                    Select Case Apografh_Apothikhs.COMBO_Ypolog2.EditValue.ToString

                        Case "Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)"
                            Kostos = Kostos_Tel_Timh_Ag_Apo_Parastatika(Kwdikos_Eidous)

                        Case "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)"
                            Kostos = Kostos_Timh_Ag_Apo_10_Parastatika(Kwdikos_Eidous)

                        Case "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                            Dim Timh_Ag As String = RETURN_SINGLE_VALUE("SELECT ROUND(IFNULL(p610, 0), 2) FROM [PEG_DB].i00 WHERE pno = '" & EscapeSTR(Kwdikos_Eidous) & "'")
                            Kostos = If(IsNumeric(Timh_Ag), CDec(Timh_Ag), 0)

                        Case "Τιμή Κόστους (Από Ιδιότητες Είδους)"
                            Dim Timh_Kost As String = RETURN_SINGLE_VALUE("SELECT ROUND(IFNULL(timh1, 0), 2) FROM [PEG_DB].i00 WHERE pno = '" & EscapeSTR(Kwdikos_Eidous) & "'")
                            Kostos = If(IsNumeric(Timh_Kost), CDec(Timh_Kost), 0)

                    End Select
                End If

                ' Third priority. It is reached only when both earlier combos were empty,
                ' unmatched or gave 0.
                If Kostos = 0 Then

                    If Apografh_Apothikhs.COMBO_Ypolog3.EditValue IsNot Nothing Then
                        Select Case Apografh_Apothikhs.COMBO_Ypolog3.EditValue.ToString

                            Case "Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)"
                                Kostos = Kostos_Tel_Timh_Ag_Apo_Parastatika(Kwdikos_Eidous)

                            Case "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)"
                                Kostos = Kostos_Timh_Ag_Apo_10_Parastatika(Kwdikos_Eidous)

                            Case "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                                Dim Timh_Ag As String = RETURN_SINGLE_VALUE("SELECT ROUND(IFNULL(p610, 0), 2) FROM [PEG_DB].i00 WHERE pno = '" & EscapeSTR(Kwdikos_Eidous) & "'")
                                Kostos = If(IsNumeric(Timh_Ag), CDec(Timh_Ag), 0)

                            Case "Τιμή Κόστους (Από Ιδιότητες Είδους)"
                                Dim Timh_Kost As String = RETURN_SINGLE_VALUE("SELECT ROUND(IFNULL(timh1, 0), 2) FROM [PEG_DB].i00 WHERE pno = '" & EscapeSTR(Kwdikos_Eidous) & "'")
                                Kostos = If(IsNumeric(Timh_Kost), CDec(Timh_Kost), 0)

                        End Select
                    End If

                    ' Last priority. Whatever it gives, including 0, is the final result.
                    If Kostos = 0 Then

                        If Apografh_Apothikhs.COMBO_Ypolog4.EditValue IsNot Nothing Then
                            Select Case Apografh_Apothikhs.COMBO_Ypolog4.EditValue.ToString

                                Case "Τελευταία Τιμή Αγοράς (Από Παραστατικά Αγορών)"
                                    Kostos = Kostos_Tel_Timh_Ag_Apo_Parastatika(Kwdikos_Eidous)

                                Case "Μέση Τιμή Αγοράς (Από 10 Παραστατικά Αγορών)"
                                    Kostos = Kostos_Timh_Ag_Apo_10_Parastatika(Kwdikos_Eidous)

                                Case "Τιμή Αγοράς (Από Ιδιότητες Είδους)"
                                    Dim Timh_Ag As String = RETURN_SINGLE_VALUE("SELECT ROUND(IFNULL(p610, 0), 2) FROM [PEG_DB].i00 WHERE pno = '" & EscapeSTR(Kwdikos_Eidous) & "'")
                                    Kostos = If(IsNumeric(Timh_Ag), CDec(Timh_Ag), 0)

                                Case "Τιμή Κόστους (Από Ιδιότητες Είδους)"
                                    Dim Timh_Kost As String = RETURN_SINGLE_VALUE("SELECT ROUND(IFNULL(timh1, 0), 2) FROM [PEG_DB].i00 WHERE pno = '" & EscapeSTR(Kwdikos_Eidous) & "'")
                                    Kostos = If(IsNumeric(Timh_Kost), CDec(Timh_Kost), 0)

                            End Select
                        End If

                        ' Απατάται η απόδοση τιμών πρέπει να διαμορφωθεί έτσι ώστε να μπορούν να δωθούν έως και 4 διαφορετικοί υπολογισμοί. 
                        Return Kostos

                    Else
                        Return Kostos
                    End If

                Else
                    Return Kostos
                End If

            Else
                ' Each Else branch returns the non-zero cost found by the priority above it, so
                ' later combos are never queried once a cost is found.
                Return Kostos
            End If

        Else
            Return Kostos
        End If

    End Function

    ''' <summary>
    ''' Event-args handler for XtraMessageBox showing. It gives the message window this form's icon.
    ''' The CType throws if e.Form is not an XtraForm.
    ''' </summary>
    Private Sub Args_Showing(ByVal sender As Object, ByVal e As XtraMessageShowingArgs)
        CType(e.Form, XtraForm).Icon = Me.Icon
    End Sub

    ''' <summary>
    ''' Focuses and selects the GV_List row whose "ΜΚ Εγγραφής" column displays the given record
    ''' key. Values of -1 or below mean the item has no count record, as the search query returns -1
    ''' for that, and they are skipped.
    ''' </summary>
    Private Sub Fr_Markarisma_Eggrafhs(ByVal Nr01_Eidos_On_Apografh As Integer)

        ' Το Υπο-ερώτημα που επέστρεψε το ΜΚ εγγραφής για το επιλεγμένο Είδος από το Grid των Ειδών Απογραφής

        Try
            If Nr01_Eidos_On_Apografh > -1 Then
                ' The search runs on display text starting from row handle 0. The key's ToString
                ' must therefore match how the column formats the number.
                Dim RowHandle As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ Εγγραφής"), Nr01_Eidos_On_Apografh.ToString())

                ' The selection is cleared first so that, after SelectRow, only the target row is
                ' selected.
                GV_List.ClearSelection()
                GV_List.MakeRowVisible(RowHandle)

                ' Focus and selection are set separately. Making the row visible first scrolls it
                ' into view before the grid takes keyboard focus.
                GV_List.FocusedRowHandle = RowHandle
                GV_List.SelectRow(RowHandle)
                GV_List.Focus()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Markarisma_Eggrafhs)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Where_String is a column expression placed directly into the SQL, and only Input_String is
    ''' escaped and quoted. A search counts as found only when exactly one row comes back. Example:
    ''' a barcode shared by two items returns 2 rows, so "Δεν Βρέθηκε" is shown even though matching
    ''' items exist.
    ''' </summary>
    Private Sub Fr_Psakse_gia_Barcode_Or_Code(ByVal Where_String As String, ByVal Input_String As String)
        Try

            ' Every join is LEFT so the item row survives without a supplier, a group or a count
            ' record. The count record's key falls back to -1 when the item is not yet in this
            ' count list. The participation column inverts p202: p202 = '0' shows '1', and
            ' anything else, including null, shows '0'. The three [%%...%%] placeholders are
            ' filled after the string is built.
            Dim SQL As String = "SET SESSION group_concat_max_len = 1000000;
                SELECT
                    IFNULL(m0_apografh_eidh.nr01, -1)                                               AS `ΜΚ Εγγραφής Είδους Απογραφής`,
                    i00.nr01                                                                        AS `ΜΚ Είδους`,
                    i00.pno                                                                         AS `Κωδικός Είδους`,
			    	i00.p9001																		AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
				    i00.name																		AS `Περιγραφή`,
					i00.p9000																		AS `Δεύτερη Περιγραφή`,
    				i00.p01																			AS `Barcode`,
                    IF(IFNULL(i00.p202, '1') = '0', '1', '0')                                       AS `Συμμετέχει σε Απογραφή`,
                    IF(IFNULL(i00.ps01, '0') = '0', '0', '1')                                       AS `Παρακολουθεί Serial Number`,
                    IF(IFNULL(i00.p904, '0') = '0', '0', '1')                                       AS `Παρακολουθεί Παρτίδες`,
                    ROUND(IFNULL(i01_tot1.ypolp, 0), 2)                                             AS `Ποσότητα (Αποθήκης)`,
                    ROUND(IFNULL(m0_apografh_eidh.pos_fysikh, 0), 2)                                AS `Ποσότητα (Φυσικής Απογραφής)`,
                    ROUND(IFNULL(m0_apografh_eidh.kostos, 0), 2)                                    AS `Κόστος Τεμαχίου`,
                    ROUND(IFNULL(m0_apografh_eidh.kostos * m0_apografh_eidh.pos_pegasus , 0), 2)    AS `Κόστος Συνόλου (Αποθήκης)`,
                    ROUND(IFNULL(m0_apografh_eidh.kostos * m0_apografh_eidh.pos_fysikh , 0), 2)     AS `Κόστος Συνόλου (Φυσικής Απογραφής)`,
                    IFNULL(m0_apografh_eidh.sxolia, '')                                             AS `Σχόλιο Τελευταίας Κίνησης`,
                    IF(IFNULL(m0_apografh_eidh.Changed, '0') = '0', '0', '1')                       AS `Έγινε Απογραφή Είδους`,
                    IF(IFNULL(m0_apografh_eidh.Finished, '0') = '0', '0', '1')                      AS `Καταχωρημένο στις Κινήσεις`,
                    IFNULL(m0_apografh_eidh.i01_nr01, -1)                                           AS `ΜΚ i01`,
			    	CONCAT('[', i00.p602, '] ', a00.p19)													        AS `Προμηθευτής`,
			    	CONCAT('[', i00.ths, '] ', i24.p02)														        AS `Μονάδα Μέτρησης`,
			    	CONCAT('[', i00.p62, '] ', i10.p02)														        AS `Τύπος Είδους`,
			    	CONCAT('[', i00.p9907, '] ', i49.p02)													        AS `Κατασκευαστής`,
			    	CONCAT('[', i00.p9901, '] ', i21.p00)													        AS `Ομάδα`,
			    	CONCAT('[', i00.p9902, '] ', i22.p00)           											    AS `Υποομάδα`,
			    	CONCAT('[', i00.p910, '] ', i29.p00)													        AS `Οικογένεια`,
			    	CONCAT('[', i00.p911, '] ', i30.p00)													        AS `Υποοικογένεια`,
			    	ROUND(i00.timh1, 2)																		        AS `Τιμή Κόστους`,
                    ROUND(i00.p610, 2)																		        AS `Τιμή Αγοράς`,

					CAST(CONCAT(m0_apografh_eidh.remfdate, ' ', m0_apografh_eidh.remftime) AS DATETIME)    AS `Ημ. Καταχώρησης`,
			    	m0_apografh_eidh.remfuser																AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(m0_apografh_eidh.remdate, ' ', m0_apografh_eidh.remtime) AS DATETIME)	    AS `Ημ. Τελευταίας Τροποποίησης`,
		            m0_apografh_eidh.remuser																AS `Χρήστης Τελευταίας Τροποποίησης`
 
                FROM [PEG_DB].i00
                LEFT JOIN [PEG_DB].a00              ON i00.p602     = a00.nr01                                                                              /* Προμηθευτές */
                LEFT JOIN [PEG_DB].i24              ON i00.ths      = i24.p01                                                                               /* Μονάδες Μέτρησης */
                LEFT JOIN [PEG_DB].i10              ON i00.p62      = i10.p01                                                                               /* Τύποι Ειδών */
                LEFT JOIN [PEG_DB].i49              ON i00.p9907    = i49.p01                                                                               /* Κατασκευαστές */
                LEFT JOIN [PEG_DB].i21              ON i00.p9901    = i21.nr01                                                                              /* Ομάδες */
                LEFT JOIN [PEG_DB].i22              ON i00.p9902    = i22.nr01                                                                              /* Υποομάδες */
                LEFT JOIN [PEG_DB].i29              ON i00.p910     = i29.nr01                                                                              /* Οικογένειες */
                LEFT JOIN [PEG_DB].i30              ON i00.p911     = i30.nr01                                                                              /* Υποοικογένειες */
                LEFT JOIN [PEG_DB].i01_tot1         ON i00.pno      = i01_tot1.code AND i01_tot1.xoros = [%%KWD_XWROY%%]
                LEFT JOIN [DEM_DB].m0_apografh_eidh ON i00.nr01     = m0_apografh_eidh.mk_eidous AND m0_apografh_eidh.list_id = '[%%Kwd_Apografhs%%]'

                WHERE " & Where_String & " = '" & EscapeSTR(Input_String) & "'
                  AND i00.p202 IN [%%Symmetexei_Se_Apografh%%]"

			' Apografh_ID goes inside the quotes already present in the join. Xwros_ID, below, is
			' inserted unquoted.
			SQL = SQL.Replace("[%%Kwd_Apografhs%%]", Apografh_ID)
            ' By default only items with p202 = 0 match. The checkbox widens this to 0 and 1. A
            ' null p202 matches neither list, so such items are never found.
            SQL = SQL.Replace("[%%Symmetexei_Se_Apografh%%]", If(CHK_Search_Mh_Apografomena.Checked, "(0, 1)", "(0)"))
            SQL = SQL.Replace("[%%KWD_XWROY%%]", Xwros_ID.ToString())

            ' The old table is removed first because a DataSet rejects a second table with the
            ' same name.
            If TMP_DataSet.Tables.Contains("Eidos_On_Pegasus") Then TMP_DataSet.Tables.Remove("Eidos_On_Pegasus")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Eidos_On_Pegasus"))

            If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count = 1 Then
                ' An audible 1600 Hz, 250 ms beep confirms a single match, so the operator can
                ' scan without looking at the screen.
                Console.Beep(1600, 250)

                TXT_Stoixeia_Eidous.BackColor = Color.LightGreen
                TXT_Stoixeia_Eidous.Text = TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Περιγραφή").ToString()
                TXT_Info_Pos_Apothikh.Text = TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Ποσότητα (Αποθήκης)").ToString()

            Else
                ' Zero or several matching rows both end up here, with the same red "not found"
                ' state.
                TXT_Stoixeia_Eidous.BackColor = Color.OrangeRed
                TXT_Stoixeia_Eidous.Text = "Δεν Βρέθηκε"
            End If

        Catch ex As Exception
            ' Any failure in building or running the query is shown to the user here. Nothing is
            ' rethrown, so the caller carries on.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την προσπάθεια αναζήτησης λεκτικού στα στοιχεία ειδών." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The remove-characters combo and text are usable only while their checkbox is ticked.
    ''' </summary>
    Private Sub CHK_Crop_Remove_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Crop_Remove.CheckedChanged
        COMBO_Crop_Remove.Enabled = CHK_Crop_Remove.Checked
        TXT_Crop_Remove.Enabled = CHK_Crop_Remove.Checked
    End Sub

    ''' <summary>
    ''' The add-characters combo and text follow their checkbox in the same way.
    ''' </summary>
    Private Sub CHK_Crop_Add_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Crop_Add.CheckedChanged
        COMBO_Crop_Add.Enabled = CHK_Crop_Add.Checked
        TXT_Crop_Add.Enabled = CHK_Crop_Add.Checked
    End Sub

    ''' <summary>
    ''' Enter, such as the suffix a barcode scanner sends, runs the search through the button click.
    ''' The text is then reselected so the next scan overwrites it.
    ''' </summary>
    Private Sub TXT_Input_KeyDown(sender As Object, e As KeyEventArgs) Handles TXT_Input.KeyDown
        If e.KeyCode = Keys.Enter Then
            BTN_Eidos_Search.PerformClick()
            TXT_Input.Focus()
            TXT_Input.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' These ribbon buttons only forward to shared handlers, passing Nothing for sender and args,
    ''' so those handlers must not depend on either.
    ''' </summary>
    Private Sub BTN_Apografh_Eidous_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Apografh_Eidous.ItemClick
        OnApografh_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub BTN_Delete_Posothtes_Eidwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Posothtes_Eidwn.ItemClick
        ' The delete-quantities button reuses the quantity-setting handler, with an empty string
        ' as the third argument.
        OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "")
    End Sub

    Private Sub BTN_Delete_Eidh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Eidh.ItemClick
        OnDelete_Eidos_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub BTN_Allagh_Kostous_Eidwn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Allagh_Kostous_Eidwn.ItemClick
        OnSet_Kostos_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub BTN_Epanafora_Posothtas_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Epanafora_Posothtas.ItemClick
        Epanafora_Arxikhs_Posothtas()
    End Sub

    ''' <summary>
    ''' Saves the current search and crop options for the logged-in user, then the grid layouts,
    ''' then disposes the form. An empty lookup result means no settings row exists yet, so an
    ''' insert is built. Otherwise the row found by nr01 is updated.
    ''' </summary>
    Private Sub Apografh_Apothikhs_Edit_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim Res As String = RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_apografh_settings WHERE user = '" & EscapeSTR(MainForm.Username) & "'")
            Dim SQL As String = ""

            If Res = "" Then
                ' Each Boolean concatenated into the string becomes the literal True or False in
                ' the SQL text. Both text fields fall back to "" when their EditValue is Nothing.
                SQL = "INSERT INTO [DEM_DB].m0_apografh_settings (user, Search_SN, Search_Barcode, Search_Code, Search_ETC, i00_apografh_on,
                        Auto_Crop, Auto_Crop_Type, Auto_Crop_Text, Auto_Add, Auto_Add_Type, Auto_Add_Text,
                        Pos_1, Pos_Dekadika, Pos_Arnhtika) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
" & CHK_Search_SN.Checked & ", 
" & CHK_Search_Barcode.Checked & ", 
" & CHK_Search_Code.Checked & ", 
" & CHK_Search_ETC.Checked & ", 
" & CHK_Search_Mh_Apografomena.Checked & ", 
" & CHK_Crop_Remove.Checked & ", 
'" & EscapeSTR(COMBO_Crop_Remove.EditValue.ToString) & "', 
'" & EscapeSTR(If(TXT_Crop_Remove.EditValue Is Nothing, "", TXT_Crop_Remove.EditValue.ToString())) & "', 
" & CHK_Crop_Add.Checked & ", 
'" & EscapeSTR(COMBO_Crop_Add.EditValue.ToString) & "', 
'" & EscapeSTR(If(TXT_Crop_Add.EditValue Is Nothing, "", TXT_Crop_Add.EditValue.ToString())) & "', 
" & CHK_Auto_Add_One.Checked & ", 
" & Chk_Allow_Decimal.Checked & ", 
" & Chk_Allow_Negative.Checked & ") "

            Else
                ' Sets the same columns as the insert, except user, which already identifies the
                ' row.
                SQL = "UPDATE [DEM_DB].m0_apografh_settings SET 
Search_SN       = " & CHK_Search_SN.Checked & ", 
Search_Barcode  = " & CHK_Search_Barcode.Checked & ", 
Search_Code     = " & CHK_Search_Code.Checked & ", 
Search_ETC      = " & CHK_Search_ETC.Checked & ", 
i00_apografh_on = " & CHK_Search_Mh_Apografomena.Checked & ", 
Auto_Crop       = " & CHK_Crop_Remove.Checked & ", 
Auto_Crop_Type  = '" & EscapeSTR(COMBO_Crop_Remove.EditValue.ToString) & "', 
Auto_Crop_Text  = '" & EscapeSTR(If(TXT_Crop_Remove.EditValue Is Nothing, "", TXT_Crop_Remove.EditValue.ToString())) & "', 
Auto_Add        = " & CHK_Crop_Add.Checked & ", 
Auto_Add_Type   = '" & EscapeSTR(COMBO_Crop_Add.EditValue.ToString) & "', 
Auto_Add_Text   = '" & EscapeSTR(If(TXT_Crop_Add.EditValue Is Nothing, "", TXT_Crop_Add.EditValue.ToString())) & "', 
Pos_1           = " & CHK_Auto_Add_One.Checked & ", 
Pos_Dekadika    = " & Chk_Allow_Decimal.Checked & ", 
Pos_Arnhtika    = " & Chk_Allow_Negative.Checked & "
WHERE nr01 = '" & Res & "'"
            End If

            If SQL <> "" Then
                DATABASE_UPDATE(SQL)
            End If
        Catch ex As Exception
            ' A settings save failure is reported, but the close continues and the layouts are
            ' still saved.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Apografh_Apothikhs_Edit_FormClosing)." & vbNewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Αφαίρεση Επιλογών Grid
        Chk_Show_Find.Checked = False
        ' Both options are switched off before the loop below, so each saved layout is captured
        ' with the find panel and row filters turned off.
        Chk_Show_Row_Filters.Checked = False

        ' Αποθήκευση της κάθε Όψης που είναι ήδη ανοικτή στο Grid
        For Each ViewItem In Grid_List.ViewCollection
            ' Each view is saved in its own Try. For a view that is not a BandedGridView, TryCast
            ' gives Nothing, the call throws, and that view is silently skipped while the others
            ' are still saved.
            Try
                Dim _XML_List As New System.IO.MemoryStream

                TryCast(ViewItem, BandedGridView).SaveLayoutToStream(_XML_List)
                ' The layout is stored as a byte array, keyed by this form's name and the view's
                ' name.
                Save_Grid_Layout(Me.Name, TryCast(ViewItem, BandedGridView).Name, _XML_List.ToArray())
            Catch exc As Exception

            End Try
        Next


        ' The form is disposed here, at the end of its own closing handler, after all the control
        ' values above have been read.
        Me.Dispose() ' Καθαρίζουμε τη φόρμα από τη μνήμη


    End Sub

    Partial Public Class MessageControl
        Inherits XtraUserControl

    End Class
End Class
