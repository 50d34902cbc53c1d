Imports System.Globalization
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting.Native
Imports System.Management
Imports System.ComponentModel

Partial Public Class Apografh_Apothikhs_start
    Inherits DevExpress.XtraEditors.XtraForm

    '...LOCALS...
    '...INHERITANCED...

    Private Function Fr_Enhmerwsh_Dataset_List_From_Eidos_On_Apografh() As Integer
        ' Takes the key from the first row of Eidos_On_Apografh, so that table must already hold
        ' at least one row, as loaded by Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs.
        Dim Kwd_Eggrafhs As Integer = CType(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("ΜΚ Εγγραφής"), Integer)
        ' Finds the View_Main row with the same key. Select compares the key as quoted text and
        ' the first match is used. If there is no match, indexing (0) on the empty result throws.
        Dim Nr01_In_View_Main As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(TMP_DataSet.Tables("View_Main").Select("[ΜΚ Εγγραφής]='" & Kwd_Eggrafhs & "'")(0))

        '...Enhmerwsh...
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Ποσότητα (Αποθήκης)") = TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Ποσότητα (Αποθήκης)")
        ' Copies stock, counted and difference quantities unchanged from the stored row, so the
        ' grid shows exactly what the database holds.
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Ποσότητα (Φυσικής Απογραφής)") = TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Ποσότητα (Φυσικής Απογραφής)")
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Ποσότητα (Διαφορά)") = TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Ποσότητα (Διαφορά)")
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Κόστος Τεμαχίου") = TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Κόστος Τεμαχίου")
        ' Total stock cost is recomputed here rather than copied, as quantity times unit cost: 4
        ' units at 2.5 gives 10. CDbl throws if either value is empty (DBNull).
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Κόστος Συνόλου (Αποθήκης)") = CDbl(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Ποσότητα (Αποθήκης)")) * CDbl(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Κόστος Τεμαχίου"))
        ' Same product for the counted quantity: 3 counted units at 2.5 give 7.5.
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Κόστος Συνόλου (Φυσικής Απογραφής)") = CDbl(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Ποσότητα (Φυσικής Απογραφής)")) * CDbl(TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Κόστος Τεμαχίου"))
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Σχόλιο Τελευταίας Κίνησης") = TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Σχόλιο Τελευταίας Κίνησης")
        ' The date is written as text through ToString, so its format follows the current culture.
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Ημ. Καταχώρησης") = TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Ημ. Καταχώρησης").ToString
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Χρήστης Καταχώρησης") = TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Χρήστης Καταχώρησης")
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Ημ. Τελευταίας Τροποποίησης") = TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Ημ. Τελευταίας Τροποποίησης").ToString
        TMP_DataSet.Tables("View_Main").Rows(Nr01_In_View_Main).Item("Χρήστης Τελευταίας Τροποποίησης") = TMP_DataSet.Tables("Eidos_On_Apografh").Rows(0).Item("Χρήστης Τελευταίας Τροποποίησης")

        ' Returns the key so the caller can locate and highlight the refreshed grid row.
        Return Kwd_Eggrafhs

    End Function

    ''' <summary>
    ''' Handles a scanned item that is not yet in the inventory list. It reads its balances, asks
    ''' the user to confirm, gets a quantity and inserts a new list row. It also adds the matching
    ''' row to View_Main. Type selects serial-number handling when it equals "Serial Number".
    ''' </summary>
    Private Sub Fr_Add_New_Record_To_Apografh(Type As String)
        Try

            ' The wait form is shown only if not already visible; every exit path closes it again
            ' in Finally.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αναζήτηση Ποσοτήτων σε εξέλιξη...")
            ' DoEvents lets the wait form paint before the blocking query runs.
            Application.DoEvents()

            '...Parametroi...
            Dim Pos As Double
            ' In this query, Pinakas sums movements per i31 record for the warehouse and optional
            ' serial. Pinakas2 sums them per item code, so the two give balances per serial and
            ' per item from i31. The general balance takes the serial balance when the item tracks
            ' serials, and otherwise the item balance.
            Dim SQL_Str As String = "SELECT 
    					i00.nr01						AS `ΜΚ`,
	    				i00.pno							AS `Κωδικός`,
		    			i00.name						AS `Περιγραφή`,
			    		IFNULL(i01_tot1.ypolp, 0)		 	AS `Υπόλοιπο (PNO)`,
				    	i00.ps01						AS `Παρακολουθεί SN`,
					    IFNULL(pinakas.sn, '[%%SN%%]')	AS `SN`,
    					IFNULL(pinakas.`Τεμάχια`, 0)				AS `Υπόλοιπο (SN)`,
	    				IFNULL(Pinakas2.`Τεμάχια`, 0)				AS `Υπόλοιπο (PNO Από i31)`,
		    			IF(i00.ps01=True, IFNULL(pinakas.`Τεμάχια`, 0), IFNULL(i01_tot1.ypolp, 0))	AS `Υπόλοιπο (Γενικό)`
					
    				FROM [PEG_DB].i00
					LEFT JOIN [PEG_DB].i01_tot1 ON i00.pno = i01_tot1.code AND i01_tot1.xoros = [%%KWD_XWROY%%]
					
					LEFT JOIN
						(SELECT
							i31.p02					AS `SN`,
							SUM(i32_d01.p102) - SUM(i32_d01.p103)	AS `Τεμάχια`,
							i31.p01 AS `Code`
						FROM [PEG_DB].i31
						LEFT JOIN [PEG_DB].i32_d01 ON i31.nr01 = i32_d01.nr01
						WHERE i32_d01.p100 = [%%KWD_XWROY%%] [%%AND_SN%%]
						GROUP BY i31.nr01, i32_d01.p100 
						) AS `Pinakas` ON i00.pno = Pinakas.Code
					
					LEFT JOIN
						(SELECT
							SUM(i32_d01.p102) - SUM(i32_d01.p103)	AS `Τεμάχια`,
							i31.p01 AS `Code`
						FROM [PEG_DB].i31
						LEFT JOIN [PEG_DB].i32_d01 ON i31.nr01 = i32_d01.nr01
						WHERE i32_d01.p100 = [%%KWD_XWROY%%]
						GROUP BY i31.p01
						) AS `Pinakas2` ON i00.pno = Pinakas2.Code

    				WHERE i00.p202 IN [%%EIDOS_SYMET_APOGRAFH%%]
                      AND i00.nr01 = '[%%MK_EIDOUS%%]'
		    		ORDER BY i00.pno"

            ' When serial tracking is off, a simpler query is used. The user variable @ypoloipo is
            ' set once from the item balance, and that single value fills all four balance
            ' columns, so the checks further down always agree.
            If Apografh_Apothikhs.Parakolouthei_SN = False Then
                ' The SN column is an empty string here, and the query has no SN placeholders, so
                ' the later SN replacements change nothing.
                SQL_Str = "SET @ypoloipo = 0.0;
                    SELECT 
    				i00.nr01										AS `ΜΚ`,
	    			i00.pno											AS `Κωδικός`,
		    		i00.name										AS `Περιγραφή`,
				    @ypoloipo := IFNULL(i01_tot1.ypolp, 0)  		AS `Υπόλοιπο (PNO)`,
				    i00.ps01										AS `Παρακολουθεί SN`,
					''                                              AS `SN`,
    				@ypoloipo										AS `Υπόλοιπο (SN)`,
	    			@ypoloipo										AS `Υπόλοιπο (PNO Από i31)`,
		    		@ypoloipo                                       AS `Υπόλοιπο (Γενικό)`
					
    				FROM [PEG_DB].i00
					LEFT JOIN [PEG_DB].i01_tot1 ON i00.pno = i01_tot1.code AND i01_tot1.xoros = [%%KWD_XWROY%%]

    				WHERE i00.p202 IN [%%EIDOS_SYMET_APOGRAFH%%]
                      AND i00.nr01 = '[%%MK_EIDOUS%%]'
		    		ORDER BY i00.pno"
            End If

            ' Placeholders are replaced by plain text substitution, so the warehouse id and item
            ' key go into the SQL exactly as they print.
            SQL_Str = SQL_Str.Replace("[%%KWD_XWROY%%]", Xwros_ID.ToString)
            SQL_Str = SQL_Str.Replace("[%%MK_EIDOUS%%]", TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("ΜΚ Είδους").ToString)
            ' With the checkbox on, items whose p202 is 1 are also accepted; otherwise only p202 =
            ' 0 matches.
            SQL_Str = SQL_Str.Replace("[%%EIDOS_SYMET_APOGRAFH%%]", If(CHK_Search_Mh_Apografomena.Checked, "(0, 1)", "(0)"))
            ' For a serial scan, the subquery is narrowed to that serial. Because '[%%SN%%]' sits
            ' inside the IFNULL literal, the scanned serial is still reported when i31 has no
            ' movements for it.
            If Type = "Serial Number" Then
                SQL_Str = SQL_Str.Replace("[%%AND_SN%%]", "AND i31.p02 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Serial Number").ToString) & "'")
                SQL_Str = SQL_Str.Replace("[%%SN%%]", MySql.Data.MySqlClient.MySqlHelper.EscapeString(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Serial Number").ToString))
            Else
                ' Without a serial, both placeholders become empty. In the serial-tracking query
                ' this leaves Pinakas with one row per i31 record, so an item with several serials
                ' returns several rows.
                SQL_Str = SQL_Str.Replace("[%%AND_SN%%]", "")
                SQL_Str = SQL_Str.Replace("[%%SN%%]", "")
            End If

            ' The previous result table is removed first, because a DataSet cannot hold two tables
            ' with the same name.
            If TMP_DataSet.Tables.Contains("Pegasus_Pos_Eidous") Then TMP_DataSet.Tables.Remove("Pegasus_Pos_Eidous")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Str, "Pegasus_Pos_Eidous"))

            ' Exactly one row is required. Zero rows (item filtered out) and several rows (e.g.
            ' several serials without a serial filter) both stop the process with nothing written.
            If TMP_DataSet.Tables("Pegasus_Pos_Eidous").Rows.Count <> 1 Then
                TXT_Katastash_1.Text = "Σφάλμα εύρεσης ποσοτήτων"
                TXT_Katastash_1.BackColor = Color.Red

                TXT_Katastash_2.Text = "Δεν έγινε απογραφή"
                TXT_Katastash_2.BackColor = Color.Red

                Console.Beep(400, 800)
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                XtraMessageBox.Show(Me, "Αδύνατη εύρεση ποσοτήτων στον Πήγασο. Ελέγξτε το είδος και τις ποσότητες του. Αν παρακολουθεί Serial Number, ελέγξτε και τις ποσότητες ανά Serial Number.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Shows the general balance with the current culture's N2 format, while the counted
            ' quantity starts at zero.
            TXT_Info_Pos_Apothikh.Text = CDbl(TMP_DataSet.Tables("Pegasus_Pos_Eidous").Rows(0).Item("Υπόλοιπο (Γενικό)")).ToString("N2")
            TXT_Info_Pos_Fysikh.Text = "0,00"
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' The wait form is closed before this prompt so it cannot cover it. Answering No exits
            ' without inserting anything.
            If XtraMessageBox.Show(Me, "Το είδος ΔΕΝ βρέθηκε στην απογραφή σας. Θέλετε να προστεθεί ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

            '...ZHTA POSOTHTA...
            If Type = "Serial Number" Then
                Pos = 1.0
            Else
                ' A serial number always counts as one unit. Otherwise Fr_Posothta asks for the
                ' quantity, and its zero result (cancel, rejected negative or error) skips the
                ' insert.
                Pos = Fr_Posothta()
            End If

            '...Proxwraw sto insert...
            If Pos <> 0.0 Then
                ' The balance checks below run only on the single row confirmed above.
                Dim Row As DataRow = TMP_DataSet.Tables("Pegasus_Pos_Eidous").Rows(0)
                Dim Lathos_Pos As Boolean = False
                ' The serial checks apply when the row carries a serial or the item is marked as
                ' tracking serials.
                If (Row.Item("SN").ToString <> "") Or (CType(Row.Item("Παρακολουθεί SN"), Boolean) = True) Then       'SN NO EMPTY OR SN Type = TRUE
                    ' A serial may hold only -1, 0 or 1 units. The check compares text, so the
                    ' balance must print exactly as one of these strings.
                    If ({"-1", "0", "1"}.Contains(Row.Item("Υπόλοιπο (SN)").ToString) = False) Then                         'SN POS DEN EINAI THERMIKO STOIXEIO
                        Lathos_Pos = True
                    End If
                    ' The item balance and the sum of its i31 movements must match after CInt
                    ' rounding, so 4.4 and 4 pass while 5 and 4 do not.
                    If CInt(Row.Item("Υπόλοιπο (PNO)")) <> CInt(Row.Item("Υπόλοιπο (PNO Από i31)")) Then                    'DEN TAIRIAZOUN I31 ME TIS POS STO I01
                        Lathos_Pos = True
                    End If
                End If

                ' On a mismatch, the user sees both totals and nothing is inserted.
                If Lathos_Pos Then
                    Dim Errmsg As String = "Είδος: " & Row.Item("Κωδικός").ToString & " / " & Row.Item("Περιγραφή").ToString & vbCrLf
                    Errmsg &= "Παρακολουθεί Serial Number: " & CBool(Row.Item("Παρακολουθεί SN")) & vbCrLf
                    Errmsg &= "Σύνολο ποσότητας (Υπολογισμός από Αποθήκη): " & CDbl(Row.Item("Υπόλοιπο (PNO)")) & vbCrLf
                    Errmsg &= "Σύνολο ποσότητας (Υπολογισμός από Serial Numbers): " & CDbl(Row.Item("Υπόλοιπο (PNO από i31)")) & vbCrLf & vbCrLf

                    TXT_Katastash_1.Text = "Σφάλμα εύρεσης ποσοτήτων"
                    TXT_Katastash_1.BackColor = Color.Red

                    TXT_Katastash_2.Text = "Δεν έγινε απογραφή"
                    TXT_Katastash_2.BackColor = Color.Red

                    Console.Beep(400, 800)
                    If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                    XtraMessageBox.Show(Me, Errmsg, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub

                End If

                '...Dimiourgia Eggrafhs...
                Dim Pos_Pegasus_For_Insert As Double = 0.0
                ' The stock quantity stored is the serial balance for a serial scan and the item
                ' balance otherwise.
                If Type = "Serial Number" Then
                    Pos_Pegasus_For_Insert = TMP_DataSet.Tables("Pegasus_Pos_Eidous").Rows(0).Item("Υπόλοιπο (SN)")
                Else
                    Pos_Pegasus_For_Insert = TMP_DataSet.Tables("Pegasus_Pos_Eidous").Rows(0).Item("Υπόλοιπο (PNO)")
                End If

                Dim Pos_Fysikh_For_Insert As Double = Pos
                ' The difference is computed in Decimal to avoid binary rounding: counted 2.1
                ' minus stock 0.3 gives exactly 1.8. Counted 1 minus stock 0 gives 1.
                Dim Pos_Diafora_For_Insert As Double = CDbl(CDec(Pos_Fysikh_For_Insert) - CDec(Pos_Pegasus_For_Insert))

                ' Numbers are formatted with F2 in US culture so the SQL gets a dot separator. The
                ' column list names 13 columns, but only 7 values are written out, so
                ' GET_REM_For_ERP_Insert must supply the last six. The following SELECT MAX(nr01)
                ' for this list returns the new row's key.
                Dim Nr01_Eidos_On_Apografh As Integer = RETURN_SINGLE_VALUE("INSERT INTO [DEM_DB].m0_apografh_eidh (list_id, mk_eidous, sn, pos_pegasus, pos_fysikh, pos_diafora, sxolia, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & Apografh_ID.ToString & "', '" & TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("ΜΚ Είδους").ToString & "', '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Serial Number").ToString) & "', '" & Pos_Pegasus_For_Insert.ToString("F2", US_Culture.NumberFormat) & "', '" & Pos_Fysikh_For_Insert.ToString("F2", US_Culture.NumberFormat) & "', '" & Pos_Diafora_For_Insert.ToString("F2", US_Culture.NumberFormat) & "', 'Προσθήκη Είδους & Τροποποίηση Ποσότητας / 0 => " & Pos_Fysikh_For_Insert.ToString & "', " & GET_REM_For_ERP_Insert() & "); SELECT MAX(nr01) FROM [DEM_DB].m0_apografh_eidh WHERE list_id = '" & Apografh_ID & "'")

                TXT_Katastash_1.Text = "Προσθήκη Είδους & Ποσότητας"
                TXT_Katastash_1.BackColor = Color.LightGreen

                ' Positive quantities get a "+ " prefix; negative ones keep their own minus sign.
                ' For example, 3 shows as "+ 3,00" in Greek format.
                TXT_Katastash_2.Text = If(Pos > 0, "+ ", "") & Pos.ToString("F2", GR_Culture.NumberFormat)
                TXT_Katastash_2.BackColor = Color.LightGreen

                TXT_Katastash_3.Text = Pos.ToString("F2", GR_Culture.NumberFormat)
                TXT_Katastash_3.BackColor = Color.LightGreen

                '...Insert to View_Main...
                Dim New_Row As DataRow = TMP_DataSet.Tables("View_Main").NewRow

                ' Copies every column of the scanned item into the new grid row, so View_Main must
                ' contain each column name of Eidos_On_Pegasus.
                Dim Eidos_On_Pegasus_FLD_Number As Integer = TMP_DataSet.Tables("Eidos_On_Pegasus").Columns.Count
                For k = 0 To Eidos_On_Pegasus_FLD_Number - 1
                    Dim ColumnName As String = TMP_DataSet.Tables("Eidos_On_Pegasus").Columns(k).ColumnName.ToString
                    ' The key is skipped here and set at 213 from the newly inserted row, so the
                    ' grid row points to the list record.
                    If ColumnName = "ΜΚ Εγγραφής" Then Continue For
                    New_Row(ColumnName) = TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item(ColumnName)
                Next

                New_Row.Item("ΜΚ Εγγραφής") = Nr01_Eidos_On_Apografh
                TMP_DataSet.Tables("View_Main").Rows.Add(New_Row)

                ' When a non-participating item was found through the wider search, its p202 is
                ' set to 0. This makes it match the default filter "(0)" in later searches.
                If CHK_Search_Mh_Apografomena.Checked AndAlso CType(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Συμμετέχει σε Απογραφή"), Boolean) = False Then
                    DATABASE_UPDATE("UPDATE [PEG_DB].i00
                        SET p202 = 0, " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("ΜΚ Είδους").ToString & "'")
                End If
            End If

            ' The success beep also sounds when the quantity was zero and nothing was inserted.
            Console.Beep(1600, 250)

        Catch ex As Exception
            ' Any exception ends in this single error dialog, which shows the inner exception when
            ' one exists.
            Console.Beep(400, 800)
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_New_Record_To_Apografh)." & vbCrLf &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads Eidos_On_Apografh with the rows of the current inventory list. Extra_Where_String is
    ''' appended verbatim after the list_id condition, so it must begin with a connector such as
    ''' AND, or be empty.
    ''' </summary>
    Private Sub Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs(Extra_Where_String As String)
        Try
            ' The separate date and time columns are joined and cast to DATETIME for both the
            ' creation and the modification stamps. The cost totals are computed in SQL in the
            ' same way as in the refresh method.
            Dim SQL_Str As String = "SELECT
                    nr01                        AS `ΜΚ Εγγραφής`,
                    mk_eidous                   AS `ΜΚ Είδους`,
                    sn                          AS `Serial Number`,
                    pos_pegasus                 AS `Ποσότητα (Αποθήκης)`,
                    pos_fysikh                  AS `Ποσότητα (Φυσικής Απογραφής)`,
                    pos_diafora                 AS `Ποσότητα (Διαφορά)`,
                    kostos                      AS `Κόστος Τεμαχίου`,
                    kostos * pos_pegasus        AS `Κόστος Συνόλου (Αποθήκης)`,
                    kostos * pos_fysikh         AS `Κόστος Συνόλου (Φυσικής Απογραφής)`,
                    sxolia                      AS `Σχόλιο Τελευταίας Κίνησης`,

			    	CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
				    remfuser										    AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)	    AS `Ημ. Τελευταίας Τροποποίησης`,
    		        remuser												AS `Χρήστης Τελευταίας Τροποποίησης`
 
                FROM [DEM_DB].m0_apografh_eidh
                WHERE list_id   = '[%%Kwd_Apografhs%%]' " & Extra_Where_String
            SQL_Str = SQL_Str.Replace("[%%Kwd_Apografhs%%]", Apografh_ID)

            ' The old table is removed before the query runs. If RETURN_TABLE then throws,
            ' Eidos_On_Apografh stays absent from the DataSet.
            If TMP_DataSet.Tables.Contains("Eidos_On_Apografh") Then TMP_DataSet.Tables.Remove("Eidos_On_Apografh")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Str, "Eidos_On_Apografh"))

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Psakse_To_Eidos_Sthn_Lista_Apografhs)." & vbCrLf &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the quantity to record. A zero result tells the caller to skip the insert.
    ''' </summary>
    Private Function Fr_Posothta() As Double
        Try
            ' With auto-add on, no dialog is shown and one unit is recorded per scan.
            If CHK_Auto_Add_One.Checked = True Then Return 1.0

            Dim Args As New XtraInputBoxArgs With {
                    .Caption = "Απογραφή Είδους / Καταχώρηση Ποσότητας",
                    .Prompt = "Ποσότητα",
                    .DefaultButtonIndex = 0
                }

            AddHandler Args.Showing, AddressOf Args_Showing

            Dim txt As New SpinEdit
            ' The mask allows two decimals or none, depending on Chk_Allow_Decimal.
            txt.Properties.Mask.EditMask = If(Chk_Allow_Decimal.Checked, "f2", "f0")
            ' The spin editor limits entry to the range -5000 to 5000.
            txt.Properties.MinValue = -5000
            txt.Properties.MaxValue = 5000
            Args.Editor = txt
            Args.DefaultResponse = "0"

            Dim Result As Object = XtraInputBox.Show(Args)
            ' A Nothing result (dialog dismissed) becomes 0. Otherwise the editor's value is
            ' converted with CDbl under the current culture.
            Dim Final_Pos As Double = CDbl(If(Result Is Nothing, "0", Args.Editor.EditValue.ToString))

            ' Negative entries are rejected only when negatives are not allowed, and they become
            ' 0, which cancels the addition.
            If Chk_Allow_Negative.Checked = False Then
                If Final_Pos < 0 Then
                    Console.Beep(400, 800)
                    XtraMessageBox.Show("Δεν επιτρέπονται αρνητικές ποσότητες.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Final_Pos = 0.0
                End If
            End If

            Return Final_Pos

        Catch ex As Exception
            ' Any failure while prompting also returns 0, so no row is inserted.
            Return 0.0
        End Try
    End Function

    ''' <summary>
    ''' Gives the input dialog this form's icon before it appears.
    ''' </summary>
    Private Sub Args_Showing(sender As Object, e As XtraMessageShowingArgs)
        CType(e.Form, XtraForm).Icon = Me.Icon
    End Sub

    ''' <summary>
    ''' Selects and scrolls to the grid row whose key matches the given record key.
    ''' </summary>
    Private Sub Fr_Markarisma_Eggrafhs(Nr01_Eidos_On_Apografh As Integer)
        Try
            ' Only keys greater than -1 are processed; any other value leaves the grid unchanged.
            If Nr01_Eidos_On_Apografh > -1 Then
                ' The search starts at row 0 and matches the key column's display text, so the key
                ' is compared as a string.
                Dim Locator As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ Εγγραφής"), Nr01_Eidos_On_Apografh.ToString)
                ' Existing selections are cleared so only the located row ends up selected.
                GV_List.ClearSelection()
                GV_List.MakeRowVisible(Locator)
                GV_List.FocusedRowHandle = Locator

                ' The focused column follows how the item was found: serial number, barcode or
                ' item code.
                If Found_On_Type = "Serial Number" Then GV_List.FocusedColumn = GV_List.Columns("Serial Number")
                If Found_On_Type = "Barcode" Then GV_List.FocusedColumn = GV_List.Columns("Barcode")
                If Found_On_Type = "Code" Then GV_List.FocusedColumn = GV_List.Columns("Κωδικός Είδους")

                GV_List.SelectRow(Locator)
                GV_List.Focus()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Markarisma_Eggrafhs)." & vbCrLf &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
