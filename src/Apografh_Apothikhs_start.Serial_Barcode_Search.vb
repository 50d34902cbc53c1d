Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraLayout

Partial Public Class Apografh_Apothikhs_start
    Inherits XtraForm

    ''' <summary>
    ''' Looks up one serial number in i31 and loads the match into the Eidos_On_Pegasus table, then
    ''' updates the footer. The result carries the item's data from i00 and its lookup tables, plus
    ''' any row of the current count for the same item and serial.
    ''' </summary>
    Private Sub Fr_Psakse_gia_Serial(Input_String As String)
        Try
            ' The count row is joined on item, serial and list together, so it matches only when
            ' this serial is already recorded in this count. When it is not, the IFNULL defaults
            ' describe a fresh entry: record key -1, warehouse quantity 0, physical quantity 1,
            ' difference 1 and comment 'Προστέθηκε'. The WHERE test on i00.p202 drops serials with
            ' no matching item, and items whose p202 is NULL, since NULL never satisfies IN.
            Dim SQL_String As String =
                "SET SESSION group_concat_max_len = 1000000;
                SELECT
                        IFNULL(m0_apografh_eidh.nr01, -1)               AS `ΜΚ Εγγραφής`,
                        i00.nr01                                        AS `ΜΚ Είδους`,
                        i00.pno                                         AS `Κωδικός Είδους`,
			    		i00.p9001							            AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
				    	i00.name				                        AS `Περιγραφή`,
					    i00.p9000			                            AS `Δεύτερη Περιγραφή`,
    					i00.p01				                            AS `Barcode`,
                        IF(IFNULL(i00.p202, '1') = '0', '1', '0')                           AS `Συμμετέχει σε Απογραφή`,
                        IF(IFNULL(i00.ps01, '0') = '0', '0', '1')                           AS `Παρακολουθεί Serial Number`,
                        i31.p02                                                             AS `Serial Number`,
                        IFNULL(m0_apografh_eidh.pos_pegasus, 0)                             AS `Ποσότητα (Αποθήκης)`,
                        IFNULL(m0_apografh_eidh.pos_fysikh, 1)                              AS `Ποσότητα (Φυσικής Απογραφής)`,
                        IFNULL(m0_apografh_eidh.pos_diafora, 1)                             AS `Ποσότητα (Διαφορά)`,
                        IFNULL(m0_apografh_eidh.kostos, 0)                                  AS `Κόστος Τεμαχίου`,
                        IFNULL(m0_apografh_eidh.kostos * m0_apografh_eidh.pos_pegasus, 0)   AS `Κόστος Συνόλου (Αποθήκης)`,
                        IFNULL(m0_apografh_eidh.kostos * m0_apografh_eidh.pos_fysikh, 0)    AS `Κόστος Συνόλου (Φυσικής Απογραφής)`,
                        IFNULL(m0_apografh_eidh.sxolia, 'Προστέθηκε')                       AS `Σχόλιο Τελευταίας Κίνησης`,

                        IF(IFNULL(m0_apografh_eidh.Finished, '0') = '0', '0', '1')          AS `Καταχωρημένο στις Κινήσεις`,
                        IFNULL(m0_apografh_eidh.i01_nr01, -1)                               AS `ΜΚ i01`,
                        IFNULL(m0_apografh_eidh.i32_nr01, -1)                               AS `ΜΚ i32`,

    					CONCAT('[', i00.p602, '] ', a00.p19)			                    AS `Προμηθευτής`,
	    				CONCAT('[', i00.ths, '] ', i24.p02)				                    AS `Μονάδα Μέτρησης`,
		    			CONCAT('[', i00.p62, '] ', i10.p02)				                    AS `Τύπος Είδους`,
			    		CONCAT('[', i00.p9907, '] ', i49.p02)			                    AS `Κατασκευαστής`,
				    	CONCAT('[', i00.p9901, '] ', i21.p00)			                    AS `Ομάδα`,
					    CONCAT('[', i00.p9902, '] ', i22.p00)			                    AS `Υποομάδα`,
    					CONCAT('[', i00.p910, '] ', i29.p00)			                    AS `Οικογένεια`,
	    				CONCAT('[', i00.p911, '] ', i30.p00)			                    AS `Υποοικογένεια`,
		    			ROUND(i00.timh1, 2)							                        AS `Τιμή Κόστους`,
			    		ROUND(i00.p610, 2)							                        AS `Τιμή Αγοράς`,

    					CAST(CONCAT(m0_apografh_eidh.remfdate, ' ', m0_apografh_eidh.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
	    			    m0_apografh_eidh.remfuser														    AS `Χρήστης Καταχώρησης`,
	                    CAST(CONCAT(m0_apografh_eidh.remdate, ' ', m0_apografh_eidh.remtime) AS DATETIME)	AS `Ημ. Τελευταίας Τροποποίησης`,
		                m0_apografh_eidh.remuser															AS `Χρήστης Τελευταίας Τροποποίησης`
 
                    FROM [PEG_DB].i31 AS i31
                    LEFT JOIN [PEG_DB].i00 ON i31.p01   = i00.pno
                    LEFT JOIN [PEG_DB].a00 ON i00.p602  = a00.nr01                   /* Προμηθευτές */
                    LEFT JOIN [PEG_DB].i24 ON i00.ths   = i24.p01                    /* Μονάδες Μέτρησης */
                    LEFT JOIN [PEG_DB].i10 ON i00.p62   = i10.p01                    /* Τύποι Ειδών */
                    LEFT JOIN [PEG_DB].i49 ON i00.p9907 = i49.p01                    /* Κατασκευαστές */
                    LEFT JOIN [PEG_DB].i21 ON i00.p9901 = i21.nr01                   /* Ομάδες */
                    LEFT JOIN [PEG_DB].i22 ON i00.p9902 = i22.nr01                   /* Υποομάδες */
                    LEFT JOIN [PEG_DB].i29 ON i00.p910  = i29.nr01                   /* Οικογένειες */
                    LEFT JOIN [PEG_DB].i30 ON i00.p911  = i30.nr01                   /* Υποοικογένειες */
                
                    LEFT JOIN [DEM_DB].m0_apografh_eidh ON i00.nr01                 = m0_apografh_eidh.mk_eidous
                                                   AND m0_apografh_eidh.sn      = i31.p02
                                                   AND m0_apografh_eidh.list_id = '[%%Kwd_Apografhs%%]'

                    WHERE i31.p02 =   '[%%Serial_Number%%]'
                      AND i00.p202 IN  [%%Symmetexei_Se_Apografh%%]"

            ' The count id goes inside the quoted list_id comparison of the join, so it is
            ' compared as text.
            SQL_String = SQL_String.Replace("[%%Kwd_Apografhs%%]", Apografh_ID)
            ' With the box unchecked, only items with p202 = 0 pass, which are the ones shown as
            ' '1' in `Συμμετέχει σε Απογραφή`. With it checked, items with p202 = 1 are found too.
            SQL_String = SQL_String.Replace("[%%Symmetexei_Se_Apografh%%]", If(CHK_Search_Mh_Apografomena.Checked, "(0, 1)", "(0)"))
            ' The input is substituted last, so any marker text inside it stays literal instead of
            ' being replaced by a later step.
            SQL_String = SQL_String.Replace("[%%Serial_Number%%]", EscapeSTR(Input_String))

            ' Eidos_On_Pegasus holds only the latest search result. The old table is dropped so
            ' the name can be reused, and Update_Footer_Texboxes reads the new one by that name.
            If TMP_DataSet.Tables.Contains("Eidos_On_Pegasus") Then TMP_DataSet.Tables.Remove("Eidos_On_Pegasus")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Eidos_On_Pegasus"))
            Update_Footer_Texboxes()

        Catch ex As Exception
            ' When the query fails, Update_Footer_Texboxes is not reached, so the footer keeps
            ' showing the previous result.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την προσπάθεια αναζήτησης λεκτικού στα Serial Numbers ειδών." & vbNewLine &
                                       "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the same columns as the serial search, but the rows start from i00. The item is
    ''' matched by comparing the column expression in Where_String, as text, with the escaped input.
    ''' </summary>
    Private Sub Fr_Psakse_gia_Barcode_Or_Code(Where_String As String, Input_String As String)
        Try
            ' Here the count row is joined on item and list only. An item with several rows in the
            ' count, for example one per serial, therefore returns several rows, and the footer
            ' reports it as not found. Missing count values default to 0 and an empty comment. The
            ' difference is computed as physical minus warehouse, e.g. 5 - 3 = 2, instead of being
            ' read from pos_diafora. Serial Number is always '', so the footer adds no SN suffix.
            Dim SQL_String As String =
                "SET SESSION group_concat_max_len = 1000000;
                SELECT
                        IFNULL(m0_apografh_eidh.nr01, -1)                                       AS `ΜΚ Εγγραφής`,
                        i00.nr01                                                                AS `ΜΚ Είδους`,
                        i00.pno                                                                 AS `Κωδικός Είδους`,
			    		i00.p9001							                                    AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
				    	i00.name				                                                AS `Περιγραφή`,
					    i00.p9000			                                                    AS `Δεύτερη Περιγραφή`,
    					i00.p01				                                                    AS `Barcode`,
                        IF(IFNULL(i00.p202, '1') = '0', '1', '0')                               AS `Συμμετέχει σε Απογραφή`,
                        IF(IFNULL(i00.ps01, '0') = '0', '0', '1')                               AS `Παρακολουθεί Serial Number`,
                        ''                                                                      AS `Serial Number`,
                        IFNULL(m0_apografh_eidh.pos_pegasus, 0)                                 AS `Ποσότητα (Αποθήκης)`,
                        IFNULL(m0_apografh_eidh.pos_fysikh, 0)                                  AS `Ποσότητα (Φυσικής Απογραφής)`,
                        IFNULL((m0_apografh_eidh.pos_fysikh - m0_apografh_eidh.pos_pegasus), 0) AS `Ποσότητα (Διαφορά)`,
                        IFNULL(m0_apografh_eidh.kostos, 0)                                      AS `Κόστος Τεμαχίου`,
                        IFNULL(m0_apografh_eidh.kostos * m0_apografh_eidh.pos_pegasus , 0)      AS `Κόστος Συνόλου (Αποθήκης)`,
                        IFNULL(m0_apografh_eidh.kostos * m0_apografh_eidh.pos_fysikh , 0)       AS `Κόστος Συνόλου (Φυσικής Απογραφής)`,
                        IFNULL(m0_apografh_eidh.sxolia, '')                                     AS `Σχόλιο Τελευταίας Κίνησης`,

                        IF(IFNULL(m0_apografh_eidh.Finished, '0') = '0', '0', '1')              AS `Καταχωρημένο στις Κινήσεις`,
                        IFNULL(m0_apografh_eidh.i01_nr01, -1)                                   AS `ΜΚ i01`,
                        IFNULL(m0_apografh_eidh.i32_nr01, -1)                                   AS `ΜΚ i32`,

    					CONCAT('[', i00.p602, '] ', a00.p19)						            AS `Προμηθευτής`,
	    				CONCAT('[', i00.ths, '] ', i24.p02)							            AS `Μονάδα Μέτρησης`,
		    			CONCAT('[', i00.p62, '] ', i10.p02)							            AS `Τύπος Είδους`,
			    		CONCAT('[', i00.p9907, '] ', i49.p02)						            AS `Κατασκευαστής`,
				    	CONCAT('[', i00.p9901, '] ', i21.p00)						            AS `Ομάδα`,
					    CONCAT('[', i00.p9902, '] ', i22.p00)						            AS `Υποομάδα`,
    					CONCAT('[', i00.p910, '] ', i29.p00)						            AS `Οικογένεια`,
	    				CONCAT('[', i00.p911, '] ', i30.p00)						            AS `Υποοικογένεια`,
		    			ROUND(i00.timh1, 2)							                            AS `Τιμή Κόστους`,
			    		ROUND(i00.p610, 2)							                            AS `Τιμή Αγοράς`,

					CAST(CONCAT(m0_apografh_eidh.remfdate, ' ', m0_apografh_eidh.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
				    m0_apografh_eidh.remfuser														    AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(m0_apografh_eidh.remdate, ' ', m0_apografh_eidh.remtime) AS DATETIME)	AS `Ημ. Τελευταίας Τροποποίησης`,
		            m0_apografh_eidh.remuser															AS `Χρήστης Τελευταίας Τροποποίησης`
 
                FROM [PEG_DB].i00
                LEFT JOIN [PEG_DB].a00 ON i00.p602  = a00.nr01                   /* Προμηθευτές */
                LEFT JOIN [PEG_DB].i24 ON i00.ths   = i24.p01                    /* Μονάδες Μέτρησης */
                LEFT JOIN [PEG_DB].i10 ON i00.p62   = i10.p01                    /* Τύποι Ειδών */
                LEFT JOIN [PEG_DB].i49 ON i00.p9907 = i49.p01                    /* Κατασκευαστές */
                LEFT JOIN [PEG_DB].i21 ON i00.p9901 = i21.nr01                   /* Ομάδες */
                LEFT JOIN [PEG_DB].i22 ON i00.p9902 = i22.nr01                   /* Υποομάδες */
                LEFT JOIN [PEG_DB].i29 ON i00.p910  = i29.nr01                   /* Οικογένειες */
                LEFT JOIN [PEG_DB].i30 ON i00.p911  = i30.nr01                   /* Υποοικογένειες */
                
                LEFT JOIN [DEM_DB].m0_apografh_eidh ON i00.nr01 = m0_apografh_eidh.mk_eidous AND m0_apografh_eidh.list_id = '[%%Kwd_Apografhs%%]'

                WHERE " + Where_String + " = '" + EscapeSTR(Input_String) + "'
                  AND i00.p202 IN [%%Symmetexei_Se_Apografh%%]"

            SQL_String = SQL_String.Replace("[%%Kwd_Apografhs%%]", Apografh_ID)
            SQL_String = SQL_String.Replace("[%%Symmetexei_Se_Apografh%%]", If(CHK_Search_Mh_Apografomena.Checked, "(0, 1)", "(0)"))

            If TMP_DataSet.Tables.Contains("Eidos_On_Pegasus") Then TMP_DataSet.Tables.Remove("Eidos_On_Pegasus")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Eidos_On_Pegasus"))
            Update_Footer_Texboxes()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την προσπάθεια αναζήτησης λεκτικού στα στοιχεία ειδών." & vbNewLine &
                                       "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A search counts as found only when it returns exactly one row. Zero rows and several rows
    ''' both give the red "Δεν Βρέθηκε" state.
    ''' </summary>
    Private Sub Update_Footer_Texboxes()
        If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count = 1 Then
            ' On a hit, the beep (1600 Hz for 250 ms) plays before the text changes. Console.Beep
            ' does not return until the tone ends.
            Console.Beep(1600, 250)
            TXT_Stoixeia_Eidous.BackColor = Color.LightGreen
            ' The SN part is appended only when the serial is not empty. For example, an item
            ' "Drill" with serial "A1" shows "Drill / SN: A1".
            TXT_Stoixeia_Eidous.Text = TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Περιγραφή").ToString + If(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Serial Number").ToString <> "", " / SN: " + TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Serial Number").ToString, "")

            TXT_Info_Pos_Apothikh.Text = TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Ποσότητα (Αποθήκης)").ToString
            TXT_Info_Pos_Fysikh.Text = TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0).Item("Ποσότητα (Φυσικής Απογραφής)").ToString

        Else
            ' The quantity boxes are not cleared here, so after a miss they still show the
            ' quantities of the previous hit.
            TXT_Stoixeia_Eidous.BackColor = Color.OrangeRed
            TXT_Stoixeia_Eidous.Text = "Δεν Βρέθηκε"
        End If
    End Sub

    ''' <summary>
    ''' The crop type and text editors are usable only while the crop option is on. Turning it off
    ''' disables them but keeps their values, which FormClosing still saves.
    ''' </summary>
    Private Sub CHK_Crop_Remove_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Crop_Remove.CheckedChanged
        COMBO_Crop_Remove.Enabled = CHK_Crop_Remove.Checked
        TXT_Crop_Remove.Enabled = CHK_Crop_Remove.Checked
    End Sub

    ''' <summary>
    ''' Works the same way for the add option: its editors follow the checkbox and keep their values
    ''' while disabled.
    ''' </summary>
    Private Sub CHK_Crop_Add_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Crop_Add.CheckedChanged
        COMBO_Crop_Add.Enabled = CHK_Crop_Add.Checked
        TXT_Crop_Add.Enabled = CHK_Crop_Add.Checked
    End Sub

    ''' <summary>
    ''' Auto add one excludes decimal and negative quantities. Checking it disables and unchecks
    ''' both options. Unchecking it only re-enables them, and they stay unchecked.
    ''' </summary>
    Private Sub CHK_Auto_Add_One_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Auto_Add_One.CheckedChanged
        Chk_Allow_Decimal.Enabled = Not CHK_Auto_Add_One.Checked
        Chk_Allow_Negative.Enabled = Not CHK_Auto_Add_One.Checked

        If CHK_Auto_Add_One.Checked Then Chk_Allow_Decimal.Checked = False
        If CHK_Auto_Add_One.Checked Then Chk_Allow_Negative.Checked = False
    End Sub

    ''' <summary>
    ''' PerformClick runs the search button's handler before returning, so focus and selection are
    ''' restored after the search ends. The selected text is then replaced by whatever is typed or
    ''' scanned next.
    ''' </summary>
    Private Sub TXT_Input_KeyDown(sender As Object, e As KeyEventArgs) Handles TXT_Input.KeyDown
        If e.KeyCode = Keys.Enter Then
            BTN_Eidos_Search.PerformClick()
            TXT_Input.Focus()
            TXT_Input.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' These toolbar buttons forward to shared handlers and pass Nothing for sender and arguments,
    ''' so those handlers must not read them.
    ''' </summary>
    Private Sub BTN_Apografh_Eidous_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Apografh_Eidous.ItemClick
        OnApografh_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub BTN_Delete_Posothtes_Eidwn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Posothtes_Eidwn.ItemClick
        ' This one also passes the fixed value "0" as the third argument.
        OnOrismos_Posotha_Apografhs_ItemClick(Nothing, Nothing, "0")
    End Sub

    Private Sub BTN_Delete_Eidh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Eidh.ItemClick
        OnDelete_Eidos_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub BTN_Allagh_Kostous_Eidwn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Allagh_Kostous_Eidwn.ItemClick
        OnSet_Kostos_ItemClick(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Saves the user's search and input options to m0_apografh_settings, then saves each grid
    ''' view's layout and disposes the form.
    ''' </summary>
    Private Sub Apografh_Apothikhs_start_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' remdate receives the nr01 of this user's settings row. An empty string selects the
            ' INSERT; otherwise that row is updated by its key.
            Dim remdate As String = RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_apografh_settings WHERE user = '" + EscapeSTR(MainForm.Username) + "'")
            Dim SQL_String As String = ""

            If remdate = "" Then
                ' Boolean.ToString gives True or False, which MySQL reads as the keywords TRUE and
                ' FALSE, so the flag columns are written unquoted. Free text goes through
                ' EscapeSTR, while the combo values are quoted as they stand.
                SQL_String = "INSERT INTO [DEM_DB].m0_apografh_settings (user, Search_SN, Search_Barcode, Search_Code, Search_ETC, i00_apografh_on,
                        Auto_Crop, Auto_Crop_Type, Auto_Crop_Text, Auto_Add, Auto_Add_Type, Auto_Add_Text,
                        Pos_1, Pos_Dekadika, Pos_Arnhtika) VALUES (
'" + EscapeSTR(MainForm.Username) + "', 
" + CHK_Search_SN.Checked.ToString + ", 
" + CHK_Search_Barcode.Checked.ToString + ", 
" + CHK_Search_Code.Checked.ToString + ", 
" + CHK_Search_ETC.Checked.ToString + ", 
" + CHK_Search_Mh_Apografomena.Checked.ToString + ", 
" + CHK_Crop_Remove.Checked.ToString + ", 
'" + COMBO_Crop_Remove.EditValue.ToString + "', 
'" + EscapeSTR(If(TXT_Crop_Remove.EditValue Is Nothing, "", TXT_Crop_Remove.EditValue.ToString)) + "', 
" + CHK_Crop_Add.Checked.ToString + ", 
'" + COMBO_Crop_Add.EditValue.ToString + "', 
'" + EscapeSTR(If(TXT_Crop_Add.EditValue Is Nothing, "", TXT_Crop_Add.EditValue.ToString)) + "', 
" + CHK_Auto_Add_One.Checked.ToString + ", 
" + Chk_Allow_Decimal.Checked.ToString + ", 
" + Chk_Allow_Negative.Checked.ToString + ") "

            Else
                ' Sets the same fourteen option columns as the INSERT and leaves user unchanged,
                ' so a new option must be added to both statements. Column and control names
                ' differ: Auto_Add comes from CHK_Crop_Add, Pos_1 from CHK_Auto_Add_One, and
                ' i00_apografh_on from CHK_Search_Mh_Apografomena.
                SQL_String = "UPDATE [DEM_DB].m0_apografh_settings SET 
Search_SN       = " + CHK_Search_SN.Checked.ToString + ", 
Search_Barcode  = " + CHK_Search_Barcode.Checked.ToString + ", 
Search_Code     = " + CHK_Search_Code.Checked.ToString + ", 
Search_ETC      = " + CHK_Search_ETC.Checked.ToString + ", 
i00_apografh_on = " + CHK_Search_Mh_Apografomena.Checked.ToString + ", 
Auto_Crop       = " + CHK_Crop_Remove.Checked.ToString + ", 
Auto_Crop_Type  = '" + COMBO_Crop_Remove.EditValue.ToString + "', 
Auto_Crop_Text  = '" + EscapeSTR(If(TXT_Crop_Remove.EditValue Is Nothing, "", TXT_Crop_Remove.EditValue.ToString)) + "', 
Auto_Add        = " + CHK_Crop_Add.Checked.ToString + ", 
Auto_Add_Type   = '" + COMBO_Crop_Add.EditValue.ToString + "', 
Auto_Add_Text   = '" + EscapeSTR(If(TXT_Crop_Add.EditValue Is Nothing, "", TXT_Crop_Add.EditValue.ToString)) + "', 
Pos_1           = " + CHK_Auto_Add_One.Checked.ToString + ", 
Pos_Dekadika    = " + Chk_Allow_Decimal.Checked.ToString + ", 
Pos_Arnhtika    = " + Chk_Allow_Negative.Checked.ToString + "
WHERE nr01 = '" + remdate + "'"
            End If


            If SQL_String <> "" Then DATABASE_UPDATE(SQL_String)

        Catch ex As Exception
            ' Errors while saving the options are only shown. The layout saving and Dispose below
            ' still run.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Apografh_Apothikhs_start_FormClosing)." & vbNewLine &
                                    "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Unchecking runs the CheckedChanged handlers, which clear the find text and the column
        ' filters, so neither is part of the layouts saved next.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' Each view is saved under this form's Name and the view's Name, the same pair that
        ' Restore Layout deletes. A view that is not a BandedGridView gives Nothing from TryCast,
        ' so the call throws and the empty Catch skips it; the other views are still saved.
        For Each View As Object In Grid_List.ViewCollection
            Try
                ' Save layout to stream
                Dim stream As New IO.MemoryStream()
                TryCast(View, BandedGridView).SaveLayoutToStream(stream)

                Save_Grid_Layout(Me.Name, TryCast(View, BandedGridView).Name, stream.ToArray)


            Catch ex As Exception

            End Try
        Next


        ' The form is disposed here, at the end of the closing handler, after the settings and
        ' layouts are written.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the content of an export prompt: a question, a two-option radio group and notes. The
    ''' user's choice is read back through RDG_Value.
    ''' </summary>
    Class MessageControl
        Inherits XtraUserControl

        ' controls
        ReadOnly Question_Label1 As New LabelControl
        ''' <summary>
        ''' Label2 and Label3 get empty text in the constructor and only add spacing above and below
        ''' the radio group.
        ''' </summary>
        ReadOnly Question_Label2 As New LabelControl
        ReadOnly Question_Label3 As New LabelControl
        ReadOnly Question_Label4 As New LabelControl
        ''' <summary>
        ''' The constructor replaces these initial instances, which is allowed for ReadOnly fields
        ''' inside a constructor.
        ''' </summary>
        ReadOnly RDG_Type As New RadioGroup


        Public Sub New()

            ' main layout
            ' Initialize MainLayoutControl
            Dim MainLayoutControl As New LayoutControl With {.Dock = DockStyle.Fill}


            ' Customize controls
            Question_Label1 = New LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
            }

            Question_Label2 = New LabelControl With {
                .Text = ""
            }

            ' "1" (parent list only) is preselected, so RDG_Value returns "1" if the user never
            ' changes the choice.
            RDG_Type = New RadioGroup() With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {
                .Text = ""
            }

            Question_Label4 = New LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." + vbNewLine + "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." + vbNewLine,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
            }
            Question_Label4.ForeColor = Color.Blue

            ' Add items to Radiogroup
            Dim item1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }
            Dim item2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }

            RDG_Type.Properties.Items.AddRange({item1, item2})
            ' A single column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            ' Add controls to MainLayoutControl
            MainLayoutControl.AddItem(String.Empty, Question_Label1)
            MainLayoutControl.AddItem(String.Empty, Question_Label2)
            MainLayoutControl.AddItem(" ", RDG_Type)
            MainLayoutControl.AddItem(String.Empty, Question_Label3)
            MainLayoutControl.AddItem("  ", Question_Label4)

            ' Add the MainLayoutControl to this control
            Me.Controls.Add(MainLayoutControl)

            ' The size scales with the main form's ratios. For example, with a ratio of 1.25 the
            ' height of 150 becomes 187.5, which is stored as 188.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio

        End Sub

        Public ReadOnly Property RDG_Value() As String
            Get
                ' Returns "1" or "2", because EditValue starts at "1" and each item's Value is one
                ' of these.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property


    End Class


End Class
