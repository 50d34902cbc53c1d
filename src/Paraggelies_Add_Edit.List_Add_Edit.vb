' Manages the order-line list of this form. Lines live in the View_Main table of TMP_DataSet and
' are shown through GV_List. Fr_Edit_Record_GV_List copies the focused row into the editor
' controls, refreshes stock, serial-number and item data from the database into the Eidos table,
' and sets On_Row_Edit and On_Row_Edit_RowHandle. BTN_Add_To_List_Click then either writes the
' editor back into that row or, when no row is being edited, appends a new line built from the
' editor and row 0 of Eidos. Either way it recomputes the footer totals from the grid's column
' summaries and resets the edit state.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports MySql.Data.MySqlClient
Imports SelteVel_ERP_Manager.Mod_Global_Functions

Partial Public Class Paraggelies_Add_Edit
    Inherits XtraForm

    ''' <summary>
    ''' The Finally block runs on every exit, including the Exit Try after a rejected check. So edit
    ''' mode is always cleared and this button is disabled once the handler returns.
    ''' </summary>
    Private Sub BTN_Add_To_List_Click(sender As Object, e As EventArgs) Handles BTN_Add_To_List.Click
        Try
            '/// Αν είναι ενεργός ο Editor
            '//////////////////////////////////////////////////
            If On_Row_Edit Then
                '/// Έλεχγος αν υπάρχει επιλεγμένη γραμμή σε edit mode
                If On_Row_Edit_RowHandle < 0 Then
                    ' On_Row_Edit_RowHandle is set to -1 whenever edit mode is reset, so a
                    ' negative value means no row was loaded into the editor.
                    XtraMessageBox.Show(Me, "Δεν έχει γίνει επιλογή εγγραφής προς τροποποίηση", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Try
                End If
                '/// Επιβεβαίωση Επιλογής Επιδότησης και Ποσότητας
                If Not (SPIN_Eidos_Posothta.Value = 1) And (CHK_Anhlikos.Checked Or CHK_Enhlhkas.Checked) Then
                    ' A subsidy type may only be chosen when the quantity is exactly 1. For
                    ' example, quantity 2 with either subsidy box ticked is rejected here.
                    XtraMessageBox.Show(Me, "Δεν μπορείτε να επιλέξετε [Τύπο Επιδότησης] για ποσότητα διάφορη του 1 (Ενός).", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Try
                End If

                '/// Προσθήκη Εγγραφής
                '//////////////////////////////////////////
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Κωδ. Αποθήκης Κίνησης") = TXT_Eidos_Apothikh_Kwd.Text
                ' Edit mode overwrites only the warehouse, quantity, price, discount, subsidy and
                ' total columns. Item identity, serial number, VAT code and VAT rate keep the
                ' values the row already had. Decimals are stored as text formatted with
                ' GR_Culture, using 2, 3 or 5 places depending on the column.
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Αποθήκη Κίνησης") = LUE_Eidos_Apothikh.Text
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Ποσότητα") = SPIN_Eidos_Posothta.Value.ToString("F2", GR_Culture.NumberFormat)
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Τιμή") = SPIN_Eidos_Timh.Value.ToString("F3", GR_Culture.NumberFormat)
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Αρχικό Σύνολο") = Spin_Eidos_Synolo.Value.ToString("F3", GR_Culture.NumberFormat)
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Έκπτωση (%)") = SPIN_Ekp1_Pososto.Value.ToString("F5", GR_Culture.NumberFormat)
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Έκπτωση (€)") = SPIN_Ekp1_Poso.Value.ToString("F2", GR_Culture.NumberFormat)
                ' The subsidy type code is "1" for CHK_Enhlhkas, "2" for CHK_Anhlikos and "0" for
                ' neither. If both are checked, "1" wins because CHK_Enhlhkas is tested first.
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Τύπος Επιδότησης") = If(CHK_Enhlhkas.Checked, "1", If(CHK_Anhlikos.Checked, "2", "0"))
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Επιδότηση ΕΟΠΥΥ (%)") = SPIN_Ekp2_Pososto.Value.ToString("F5", GR_Culture.NumberFormat)
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Επιδότηση ΕΟΠΥΥ (€)") = SPIN_Ekp2_Poso.Value.ToString("F2", GR_Culture.NumberFormat)
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Επιπλέον Αξία") = SPIN_Epipleon_Aksia.Value.ToString("F5", GR_Culture.NumberFormat)
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Καθαρό") = SPIN_Meriko_Synolo_Kathara.Value.ToString("F2", GR_Culture.NumberFormat)
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Φ.Π.Α (€)") = SPIN_Meriko_Synolo_FPA.Value.ToString("F2", GR_Culture.NumberFormat)
                TMP_DataSet.Tables("View_Main").Rows(On_Row_Edit_RowHandle).Item("Σύνολο") = SPIN_Meriko_Synolo.Value.ToString("F2", GR_Culture.NumberFormat)
            Else
                '/// Αν βρισκόμαστε σε κατάσταση Περιήγησης Gridview Εγγραφών
                '//////////////////////////////////////////

                '/// Προσδιορισμός Α/Α Εγγραφής
                Dim Max_Aa As Object = TMP_DataSet.Tables("View_Main").Compute("MAX([Α/Α])", "")
                ' Compute returns DBNull when View_Main has no rows, so the first line gets 1.
                ' Otherwise the next number is the maximum plus one; for example, rows numbered 1,
                ' 2 and 5 give 6, and gaps are not reused.
                Dim nextaa As Integer = If(IsDBNull(Max_Aa), 1, CInt(Max_Aa) + 1)

                ' Values are positional, so their order must match the column order of View_Main
                ' exactly. The packaging code and the four price levels come from row 0 of the
                ' Eidos table, which must already hold the selected item's data. A non-numeric
                ' serial-number key is stored as "0".
                TMP_DataSet.Tables("View_Main").Rows.Add(
                           nextaa, 0, 0, TXT_Eidos_MK.Text, TXT_Eidos_Kwdikos.Text, TXT_Eidos_Kwd_Ergostasiou.Text,
                           TXT_Eidos_Barcode.Text, TXT_Eidos_Perigrafh.Text, TXT_Eidos_Perigrafh_2.Text, TXT_Eidos_Apothikh_Kwd.Text, LUE_Eidos_Apothikh.Text,
                           If(IsNumeric(TXT_Eidos_Serial_Number_MK.Text), TXT_Eidos_Serial_Number_MK.Text, "0"), TXT_Eidos_Serial_Number.Text, TXT_Eidos_Barcode_EOPYY.Text, TXT_Eidos_Ypoomada_Kwd.Text, TXT_Eidos_Ypoomada.Text,
                           TMP_DataSet.Tables("Eidos").Rows(0).Item("Κωδ. Συσκευασίας").ToString, TMP_DataSet.Tables("Eidos").Rows(0).Item("Τιμή Λιανικής").ToString, TMP_DataSet.Tables("Eidos").Rows(0).Item("Τιμή Χονδρικής").ToString, TMP_DataSet.Tables("Eidos").Rows(0).Item("Τιμή Υπερχονδρικής").ToString, TMP_DataSet.Tables("Eidos").Rows(0).Item("Τιμή Κόστους").ToString,
                           SPIN_Eidos_Posothta.Value.ToString("F2", GR_Culture.NumberFormat), SPIN_Eidos_Timh.Value.ToString("F3", GR_Culture.NumberFormat), Spin_Eidos_Synolo.Value.ToString("F3", GR_Culture.NumberFormat),
                           SPIN_Ekp1_Pososto.Value.ToString("F5", GR_Culture.NumberFormat), SPIN_Ekp1_Poso.Value.ToString("F2", GR_Culture.NumberFormat), If(CHK_Enhlhkas.Checked, "1", If(CHK_Anhlikos.Checked, "2", "0")),
                           SPIN_Ekp2_Pososto.Value.ToString("F5", GR_Culture.NumberFormat), SPIN_Ekp2_Poso.Value.ToString("F2", GR_Culture.NumberFormat), SPIN_Epipleon_Aksia.Value.ToString("F5", GR_Culture.NumberFormat),
                           SPIN_Meriko_Synolo_Kathara.Value.ToString("F2", GR_Culture.NumberFormat), TXT_Eidos_Kwdikos_FPA.Text, SPIN_Eidos_FPA.Value, SPIN_Meriko_Synolo_FPA.Value.ToString("F2", GR_Culture.NumberFormat), SPIN_Meriko_Synolo.Value.ToString("F2", GR_Culture.NumberFormat),
                           "00:00:00", MainForm.Username, "00:00:00", MainForm.Username)
            End If

            '/// Υπολογισμός Totals
            GV_List.RefreshData()
            ' RefreshData comes first so the column summaries include the row just added or
            ' changed. The footer then takes its net and VAT totals from those summaries.
            SPIN_Teliko_Synolo_Kathara_A.Value = GV_List.Columns("Καθαρό").SummaryItem.SummaryValue
            SPIN_Teliko_Synolo_FPA_A.Value = GV_List.Columns("Φ.Π.Α (€)").SummaryItem.SummaryValue
            ' The grand total is net plus VAT; for example, 100.00 net and 24.00 VAT give 124.00.
            SPIN_Teliko_Synolo_A.Value = SPIN_Teliko_Synolo_Kathara_A.Value + SPIN_Teliko_Synolo_FPA_A.Value

            '/// Ενημέρωση αντικειμένων
            TXT_Search.Text = ""
            ' The editor is reinitialised only after its values have been copied into View_Main,
            ' because the copy above reads them straight from the controls.
            Call Fr_Arxikopoihsh()

            '/// Ενημέρωση Focus
            TXT_Search.Focus()
        Catch ex As Exception
            ' Any failure, such as a missing column or an empty Eidos table, closes a still-open
            ' wait form before the error is reported.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Add_To_List_Click)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            '/// Επαναφορά ΟΛΩΝ των μεταβλητών και των αντικειμένων σε startup state 
            TXT_On_Row_Edit.Visible = False
            BTN_On_Row_Edit.Visible = False
            ' These controls were disabled by Fr_Edit_Record_GV_List when it entered edit mode and
            ' are re-enabled here.
            TXT_Search.Enabled = True
            BTN_Anazhthsh.Enabled = True
            BTN_Arxikopoihsh.Enabled = True

            '/// Μεταβλητή που χρησιμοποιείται για να γνωρίζουμε αν είμαστε σε Add_to_List αποθήκευση από το Editor ή απλή περιήγηση στο GV_List
            On_Row_Edit = False
            '/// Μεταβλητή RowHandle του GV_List που επιλέχτηκε για Add_to_List αποθήκευση από το Editor
            On_Row_Edit_RowHandle = -1

            '/// Ενεργοποίηση / Απενεργοποίηση Αντικειμένων
            BTN_Add_To_List.Enabled = False

        End Try
    End Sub

    Private Sub BTN_Edit_Record_Click(sender As Object, e As EventArgs) Handles BTN_Edit_Record.Click
        Call Fr_Edit_Record_GV_List()
    End Sub

    Private Sub BTN_Remove_Record_Click(sender As Object, e As EventArgs) Handles BTN_Remove_Record.Click
        Call Fr_Remove_Record_GV_List()
    End Sub

    Private Sub BTN_Recall_Record_Click(sender As Object, e As EventArgs) Handles BTN_Recall_Record.Click
        Call Fr_Recall_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Loads the focused GV_List row into the editor, refreshes availability and item data from the
    ''' database, and arms edit mode so the next BTN_Add_To_List_Click writes back to that row. A
    ''' failed check exits before any control or edit-mode state is changed.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        Try
            '/// Φόρτωμα Row To Editor
            '/////////////////////////////////////////////////////////////////
            Dim _RowHandle As Integer = GV_List.FocusedRowHandle

            ' The request is rejected when no query has filled the list, the list is empty, the
            ' focused handle is negative (for example, a group row), or the line has an empty Α/Α.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(_RowHandle, "Α/Α").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            End If
            ' An Α/Α of -1 marks a line flagged for deletion, which cannot be edited.
            If GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Α/Α").ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν μπορείτε να κάνετε επεξεργασία σε εγγραφή που έχετε μαρκάρει προς διαγραφή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Try
            End If

            ' The wait form stays open through the database lookups below. It is closed at the end
            ' of the method or in the Catch block.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αναζήτηση Δεδομένων σε εξέλιξη...")

            ' These edit-mode indicators stay visible until BTN_Add_To_List_Click's Finally block
            ' hides them.
            TXT_On_Row_Edit.Visible = True
            BTN_On_Row_Edit.Visible = True

            '/// Αρχικοποίηση Αντικειμένων
            Call Fr_Arxikopoihsh()

            '/// Αποθήκη επί της Μορφής Είδους
            Dim _Apothikh_Code As String = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Κωδ. Αποθήκης Κίνησης")).ToString
            ' The per-line warehouse checkbox is ticked when the line's warehouse code differs
            ' from the form's warehouse in TXT_Apothikh_Kwd.
            CHK_Eidos_Apothikh.Checked = If(_Apothikh_Code <> TXT_Apothikh_Kwd.Text, True, False)
            LUE_Eidos_Apothikh.EditValue = _Apothikh_Code

            '/// Ενημέρωση TXT Φόρμας
            TXT_Search.Text = ""
            ' Cells are copied as text; a DBNull cell becomes an empty string through ToString.
            TXT_Eidos_MK.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("ΜΚ Είδους")).ToString
            TXT_Eidos_Kwdikos.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Κωδ. Είδους")).ToString
            TXT_Eidos_Barcode.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Barcode")).ToString
            TXT_Eidos_Kwd_Ergostasiou.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Κωδ. Εργοστασίου")).ToString
            TXT_Eidos_Perigrafh.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Περιγραφή")).ToString
            TXT_Eidos_Perigrafh_2.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Δεύτερη Περιγραφή")).ToString
            TXT_Eidos_Ypoomada_Kwd.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Κωδ. Υποομάδας")).ToString
            TXT_Eidos_Ypoomada.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Υποομάδα")).ToString
            TXT_Eidos_Serial_Number_MK.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("ΜΚ Serial Number")).ToString
            TXT_Eidos_Serial_Number.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Serial Number")).ToString
            TXT_Eidos_Barcode_EOPYY.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Barcode ΕΟΠΥΥ")).ToString
            TXT_Eidos_Kwdikos_FPA.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Κωδ. Φ.Π.Α")).ToString
            SPIN_Eidos_FPA.Text = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Φ.Π.Α (%)")).ToString

            '------------------------------------------------------------------------------------------------------------------------------------------------------
            '-----------------------------------------------------  Έλεγχος Διαθέσιμης Ποσότητας ------------------------------------------------------------
            '------------------------------------------------------------------------------------------------------------------------------------------------------
            '  ΕΠΕΞΗΓΗΣΗ:
            '  .Αρχικά Αναζήτηση Σε Ενεργό Η Ανενεργό Serial Number
            '  .Αν Serial Number είναι Νέο ή Προς Διάθεση Είτε Με Είτε Χωρίς Έλεγχο --> Σύγκριση Απόθεμα vs Διαθέσιμη Ποσότητα
            '  .Αν  Serial Number για Χρεώσεις και Έμεινε Ανενεργό --> Επεξεργάζομε Πλήρως την Εγγραφή 
            '------------------------------------------------------------------------------------------------------------------------------------------------------
            If TXT_Eidos_Serial_Number.Text = "" Then  '/// IF - THEN No Serial Number
                '/// Έλεγχος Διαθέσιμης Ποσότητας
                Dim _Sql As String =
                       "SELECT
                        IFNULL(ypolp, 0)                                            AS `Τεμάχια`
                    FROM [PEG_DB].i01_tot1     
                    WHERE code  = '" & MySqlHelper.EscapeString(TXT_Eidos_Kwdikos.Text) & "' 
                      AND xoros = '" & MySqlHelper.EscapeString(TXT_Eidos_Apothikh_Kwd.Text) & "'"
                ' Without a serial number, availability is the remaining balance for this item
                ' code and warehouse in i01_tot1, with IFNULL turning a null balance into 0. The
                ' serial-number icon is shown as inactive.
                LAB_Eidos_Energo_SN.ImageOptions.Image = My.Resources.cancel_16x16
                SPIN_Eidos_Diathesimh_Posothta.Value = RETURN_SINGLE_VALUE_DECIMAL(_Sql)
                LAB_Eidos_Diathesimh_Posothta.ImageOptions.Image = If(SPIN_Eidos_Diathesimh_Posothta.Value > 0, My.Resources.apply_16x16, My.Resources.cancel_16x16)

                ' Quantity can be edited only when the balance is positive. For example, a balance
                ' of 0 or -3 locks the quantity at the value loaded from the row further down.
                SPIN_Eidos_Posothta.Enabled = SPIN_Eidos_Diathesimh_Posothta.Value > 0
            Else   '/// IF - ELSE Serial Number
                '/// Έλεγχος Serial Number Αν Ενεργό Για Purchases
                Dim _Sql As String = "SELECT
                        IF(IFNULL(i31.p023, 'F') IN ('F','0'), 'T', 'F')            AS `Ενεργό Serial Number`
                    FROM [PEG_DB].i31
                    WHERE nr01 = '" & MySqlHelper.EscapeString(TXT_Eidos_Serial_Number_MK.Text) & "'"
                ' The serial is treated as active when its p023 flag is null, 'F' or '0', which
                ' the query maps to 'T'.
                LAB_Eidos_Energo_SN.ImageOptions.Image = If(RETURN_SINGLE_VALUE(_Sql) = "T", My.Resources.apply_16x16, My.Resources.cancel_16x16)

                '/// Έλεγχος Διαθέσιμης Ποσότητας
                _Sql = "SELECT
                        IFNULL(SUM(i01.p012 * i15.p03), 0) - IFNULL(SUM(i01.p012 * i15.p04), 0) AS `Τεμάχια`
                    FROM [PEG_DB].i31
                    LEFT JOIN [PEG_DB].i32  ON i31.p01  = i32.p01  && i31.p02  = i32.p02    /* Κινήσεις Serial Numbers */
                    LEFT JOIN [PEG_DB].i01  ON i32.p00  = i01.nr01 && i32.p010 = '1'        /* Κινήσεις Αποθήκης */
                    LEFT JOIN [PEG_DB].i15  ON i15.p01  = i01.p05                           /* Κωδικοί Κίνησης Λογιστηρίου */
                    LEFT JOIN [PEG_DB].i16  ON i01.p610 = i16.p00                           /* Αποθηκευτικοί Χώροι */ 
                    WHERE i16.p00  = '" & MySqlHelper.EscapeString(TXT_Eidos_Apothikh_Kwd.Text) & "'          /* Κωδικός Αποθήκης */
                      AND i31.p02  = '" & MySqlHelper.EscapeString(TXT_Eidos_Serial_Number.Text) & "'         /* Serial Number */
                    GROUP BY i31.nr01, i16.p01"

                ' The serial's balance in this warehouse is the sum of quantity times the p03 flag
                ' minus quantity times the p04 flag over its movements. Only movement links with
                ' i32.p010 = '1' are joined in.
                Dim _Result As String = RETURN_SINGLE_VALUE(_Sql)
                ' An empty result, meaning no matching movement row, is treated as a balance of 0.
                SPIN_Eidos_Diathesimh_Posothta.Value = If(_Result = "", 0D, CDec(_Result))
                ' A serial-numbered unit counts as available only when its balance is exactly 1.
                ' For example, 1 - 0 = 1 passes, while 1 - 1 = 0 or a balance of 2 fails.
                LAB_Eidos_Diathesimh_Posothta.ImageOptions.Image = If(SPIN_Eidos_Diathesimh_Posothta.Value = 1, My.Resources.apply_16x16, My.Resources.cancel_16x16)
            End If

            '------------------------------------------------------------------------------------------------------------
            '----------------------------------------- Έλεγχος Εώς Ενεργό Για Πωλήσεις ----------------------------------
            '------------------------------------------------------------------------------------------------------------
            Dim _Sql2 As String =
           "SELECT
	    			ROUND(IFNULL(i00.timh1, 0), 3)                      AS `Τιμή Κόστους`,
		            ROUND(IFNULL(i00.timh4, 0), 3)                      AS `Τιμή Υπερχονδρικής`,
			        ROUND(IFNULL(i00.timh3, 0), 3)                      AS `Τιμή Χονδρικής`,
				    ROUND(IFNULL(i00.timh2, 0), 3)                      AS `Τιμή Λιανικής`,
                    IFNULL(i00.fpa, 0)                                  AS `Κωδ. Φ.Π.Α`,
    				ROUND(IFNULL(i13.p03, 0), 2)						AS `Φ.Π.Α (%)`,
	    	        IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F')    AS `Ενεργό Για Πωλήσεις`
                FROM [PEG_DB].i00     
                LEFT JOIN [PEG_DB].i13 ON i00.fpa = i13.p01             /* Κατηγορίες ΦΠΑ */
                WHERE i00.pno = '" & MySqlHelper.EscapeString(TXT_Eidos_Kwdikos.Text) & "'"
            ' Any previous Eidos table is dropped first, because adding a second table with the
            ' same name to a DataSet throws. The append path of BTN_Add_To_List_Click reads prices
            ' from row 0 of this table.
            If TMP_DataSet.Tables.Contains("Eidos") Then TMP_DataSet.Tables.Remove("Eidos")
            TMP_DataSet.Tables.Add(RETURN_TABLE(_Sql2, "Eidos"))

            ' Rows(0) requires the item code to exist in i00. An unknown code raises an exception
            ' that the Catch block reports.
            LAB_Eidos_Energo_Gia_Pwlhseis.ImageOptions.Image = If(TMP_DataSet.Tables("Eidos").Rows(0).Item("Ενεργό Για Πωλήσεις").ToString = "T", My.Resources.apply_16x16, My.Resources.cancel_16x16)

            Call Fr_Check_Kathestws_FPA()
            '/// Φόρτωμα Υπόλοιπων Αντικειμένων
            SPIN_Eidos_Posothta.Value = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Ποσότητα"))
            SPIN_Eidos_Timh.Value = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Τιμή"))

            '/// Ενεργοποίηση Αντίστοιχη Έκπτωσης
            If Math.Round(CDec(GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Αρχικό Σύνολο"))) * CDec(GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Έκπτωση (%)"))), 2) = CDec(GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Έκπτωση (€)"))) Then
                ' The percentage is restored only when it reproduces the stored euro discount. The
                ' row's initial total times the percentage, rounded to 2 decimals, must equal
                ' Έκπτωση (€); for example, 50.000 × 0.20000 = 10.00 matches a stored 10.00.
                SPIN_Ekp1_Pososto.Value = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Έκπτωση (%)"))
            Else
                ' Otherwise the discount is treated as a fixed amount, so euro mode is switched on
                ' before the amount is loaded.
                CHK_Ekp1_Euro_Percent.Checked = True
                SPIN_Ekp1_Poso.Value = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Έκπτωση (€)"))
            End If

            '/// Ορισμός Ποσοστών Επιδοτήσεων
            Call Fr_Load_Pososta_Epidothshs()

            '/// Ενεργοποίηση Επιδοτήσεων Αν Επιδοτείτε το συγκεκριμένο είδος
            CHK_Enhlhkas.Enabled = If(Kat1_Pososto > 0, True, False)
            ' Each subsidy checkbox is enabled only when the rate read after
            ' Fr_Load_Pososta_Epidothshs is positive for its category, Kat1 for CHK_Enhlhkas and
            ' Kat2 for CHK_Anhlikos.
            CHK_Anhlikos.Enabled = If(Kat2_Pososto > 0, True, False)

            '/// Ενημέρωση Αντικειμένου - Ενημέρωσης Επιδοτήσιμου Είδους
            TXT_Info_Epidot.Text = If(Kat1_Pososto = 0 And Kat2_Pososto = 0, "Το είδος δεν Επιδοτείται", "Χωρίς Επιδότηση")

            '/// Φόρτωμα Επιδότησης Και Συνεπαγόμενων Billing προώθησης στα Αντικείμενα (Αν Υπάρχει)
            If {"1", "2"}.Contains(GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Τύπος Επιδότησης")).ToString) Then
                ' A line that already carries subsidy type 1 or 2 gets both checkboxes enabled,
                ' even when the current rates are 0, so the stored subsidy can be shown and
                ' changed.
                CHK_Enhlhkas.Enabled = True
                CHK_Anhlikos.Enabled = True
                '/// Εντοπισμένος Τύπος Επιδότησης
                SPIN_Ekp2_Pososto.Value = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Επιδότηση ΕΟΠΥΥ (%)"))
                SPIN_Ekp2_Poso.Value = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Επιδότηση ΕΟΠΥΥ (€)"))
                SPIN_Epipleon_Aksia.Value = GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Επιπλέον Αξία"))
                ' SPIN_Apot takes the row's gross total when CHK_Times_Me_FPA is checked,
                ' otherwise its net total.
                SPIN_Apot.Value = If(CHK_Times_Me_FPA.Checked, GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Σύνολο")), GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Καθαρό")))
                Select Case GV_List.GetRowCellValue(_RowHandle, GV_List.Columns("Τύπος Επιδότησης")).ToString
                    Case "1"
                        CHK_Enhlhkas.Checked = True
                    Case "2"
                        CHK_Anhlikos.Checked = True
                End Select
            End If
            '/// Απενεργοποίηση Αντικειμένων
            BTN_Edit_Record.Enabled = False
            ' Of these controls, only the search box, the search button and the reset button are
            ' re-enabled, in BTN_Add_To_List_Click's Finally block.
            BTN_Remove_Record.Enabled = False
            TXT_Search.Enabled = False
            BTN_Anazhthsh.Enabled = False
            BTN_Arxikopoihsh.Enabled = False

            '/// Ενεργοποίηση και Look Up του Επιλεγμένου RowHandle
            On_Row_Edit = True
            ' BTN_Add_To_List_Click uses this data source index as a row index into
            ' View_Main.Rows when it writes the edited values back.
            On_Row_Edit_RowHandle = GV_List.GetDataSourceRowIndex(GV_List.FocusedRowHandle)

            ' On success the wait form is closed here; on failure the Catch block closes it
            ' instead.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
