' Records one counted stock-taking quantity for the single item loaded into the Eidos_On_Pegasus
' table of TMP_DataSet, which the caller must fill before calling. Fr_Add_New_Record_To_Apografh
' checks the item, takes the counted quantity and cost from its argument or from a dialog, and
' computes the difference against the warehouse quantity. It then creates or adjusts a movement
' row in i01 and creates or updates the count row in m0_apografh_eidh.
' Fr_Search_After_Add_Edit_GV_List reloads only that count row, so the View_Main grid table can be
' patched in place. The two cost functions derive purchase cost from the i01_kin1 rows of an item
' code.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraSplashScreen

Partial Public Class Apografh_Apothikhs_Start_Online
    Inherits DevExpress.XtraEditors.XtraForm

    '' CULTUREINFOS

    '' Dataset

    '' Other Variables

    ''' <summary>
    ''' Επιστρέφει Not Found αν δεν βρεθεί το Είδος, αλλιώς επιστρέφει Stop
    ''' </summary>
    ''' <param name="Posothta_From_Function">Ορισμός Ποσότητας</param>
    Private Function Fr_Add_New_Record_To_Apografh(ByVal Posothta_From_Function As Double) As String
        Try
            ''
            ''  CANCEL ΑΝ ΔΕΝ ΒΡΕΘΕΙ ΤΟ ΕΙΔΟΣ
            ''
            If TMP_DataSet.Tables("Eidos_On_Pegasus").Rows.Count <> 1 Then
                Return "Not Found"
            End If

            ' Every later step reads this single row, both for the item's data and for the ids of
            ' any existing count row or movement.
            Dim Current_Row As DataRow = TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)

            ''
            ''  ΑΝ ΕΧΕΙ ΠΑΡΤΙΔΕΣ Ή SERIAL NUMBERS ΔΕΝ ΕΠΙΤΡΕΠΕΤΑΙ ΝΑ ΠΡΟΣΤΕΘΕΙ
            ''
            If Current_Row("Παρακολουθεί Serial Number").ToString = "1" OrElse Current_Row("Παρακολουθεί Παρτίδες").ToString = "1" Then
                ' The wait form is closed before each message box or dialog so that the splash
                ' does not cover it.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                XtraMessageBox.Show(Me, "Το είδος παρακολουθεί [Serial Numbers] ή [Παρτίδες]. Δεν επιτρέπεται η απογραφή του με Online Απογραφή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return "Stop"
            End If


            '' ΑΝ ΕΧΕΙ ΜΚ ΕΓΓΡΑΦΗΣ ΑΠΟΓΡΑΦΗΣ
            Dim Proig_hmer_pou_eginan_eisagwges_eidous As Integer = Current_Row("ΜΚ Εγγραφής Είδους Απογραφής")
            ' A value above zero means this item already has a count row in the current list.
            ' Later steps use this value to choose between updating that row and inserting a new
            ' one.
            If Proig_hmer_pou_eginan_eisagwges_eidous > 0 Then Fr_Markarisma_Eggrafhs(Proig_hmer_pou_eginan_eisagwges_eidous)


            ''
            ''  ΠΟΣΟΤΗΤΑ ΑΠΟΘΗΚΗΣ
            ''
            Dim Posothta_Apo_Pegasus As Double = Current_Row("Ποσότητα (Αποθήκης)")
            ' This warehouse quantity is the base that every difference below is measured against.
            TXT_Info_Pos_Apothikh.Text = Posothta_Apo_Pegasus.ToString("N2")

            Dim Posothta_Metvolhs As Double = 0
            Dim Kostos_Metvolhs As Double = 0


            ''
            ''  ΑΝ ΔΕΝ ΔΟΘΕΙ ΠΟΣΟΤΗΤΑ, ΤΟΤΕ ΕΜΦΑΝΙΖΟΥΜΕ ΤΗΝ ΦΟΡΜΑ ΠΡΟΣΘΗΚΗΣ
            ''  ΟΠΟΥ ΘΑ ΕΠΙΛΕΞΕΙ ΥΠΕΥΘΥΝΑ ΠΟΣΟΤΗΤΑ ΚΑΙ ΤΙΜΗ ΑΓΟΡΑΣ
            ''
            If Posothta_From_Function < 0 Then
                ' A negative argument (for example -1) asks the user for the quantity and cost. A
                ' value of zero or more is taken as the counted quantity, and the cost then comes
                ' from the item code.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                Dim Add_Edit As New Add_Eidos_Layout
                Dim Edit_Results As DialogResult = XtraDialog.Show(Add_Edit, "Απογραφή Είδους", MessageBoxButtons.OKCancel)
                If Edit_Results = DialogResult.OK Then
                    Posothta_Metvolhs = Convert.ToDouble(Add_Edit.New_Posothta)
                    Kostos_Metvolhs = Convert.ToDouble(Add_Edit.New_Kostos)
                Else
                    ' Cancelling the dialog stops here, before any database write.
                    Return "Stop"
                End If
            Else
                ''
                ''  ΔΟΘΗΚΕ ΠΟΣΟΤΗΤΑ ΑΠΟ ΤΗ ΣΥΝΑΡΤΗΣΗ ΤΟΤΕ ΤΟ ΚΟΣΤΟΣ ΜΕΤΡΗΣΗΣ
                ''  ΒΡΙΣΚΕΤΑΙ ΑΠΟ ΤΟΝ ΚΩΔΙΚΟ ΤΟΥ ΕΙΔΟΥΣ
                ''
                Posothta_Metvolhs = Posothta_From_Function
                Kostos_Metvolhs = Fr_Calc_Kostos(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Κωδικός Είδους").ToString())
            End If


            '' Υπολογισμός Διαφοράς
            Dim Diferenca As Double = Convert.ToDouble(CDec(Posothta_Metvolhs) - CDec(Posothta_Apo_Pegasus))


            ''
            ''  ΑΝ Η ΠΟΣΟΤΗΤΑ ΕΙΝΑΙ ΑΡΝΗΤΙΚΗ
            ''
            If Posothta_Metvolhs < 0 Then
                ' The difference has already been computed, but this check comes before any SQL
                ' runs, so a negative count leaves the database unchanged.
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
                XtraMessageBox.Show(Me, "Η ποσότητα που συμπληρώσατε είναι αρνητική. Δεν επιτρέπονται αρνητικές ποσότητες.", "Μήνυμα Ενημέρωσης",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return "Stop"
            End If


            ''
            ''  ΕΛΕΓΧΟΣ ΑΝ ΥΠΑΡΧΕΙ Ή ΟΧΙ ΜΚ i01
            ''
            Dim MK_i01 As Long = Current_Row("ΜΚ i01")        '' Αν υπάρχει Ο ΜΚ του i01
            ' This stays -1 unless a new count row is inserted. Further down it tells the new-row
            ' path (value above zero) apart from the update path.
            Dim MK_m0 As Integer = -1


            ''
            ''  ΔΗΜΙΟΥΡΓΙΑ ΕΝΤΟΛΗΣ
            ''  ΑΝ ΕΧΕΙ ΜΚ
            ''  ΚΑΙ 
            ''  1. ΑΝ Ο ΜΚ i01 ΥΠΑΡΧΕΙ ΚΑΝΕΙ update ΑΛΛΙΩΣ ΕΛΕΓΧΕΙ ΑΝ Η ΔΙΑΦΟΡΑ 
            ''  ΕΙΝΑΙ <> 0
            ''


            If Proig_hmer_pou_eginan_eisagwges_eidous > 0 Then  'sinkrinerxete me proigoymeni eggrafh

                ' A stored movement id means an earlier count of this item already posted a
                ' movement. The new difference must therefore be combined with that movement
                ' rather than added on top of it.
                If MK_i01 > 0 Then
                    Dim Last_i01_Movement As DataRow = RETURN_TABLE(
                    "SELECT
                        i01.p03         AS `Ποσότητα`,
                        i15.p03         AS `Συντελεστής`
                    FROM [PEG_DB].i01
                    LEFT JOIN [PEG_DB].i15 ON i01.p05 = i15.p01
                    WHERE i01.nr01 = '" & Current_Row("ΜΚ i01").ToString & "' LIMIT 1", "View_Main").Rows(0)
                    ' The earlier movement is turned into a signed amount by multiplying its
                    ' quantity by the coefficient from i15. Example: quantity 2 with coefficient 1
                    ' gives +2, and the same quantity with coefficient -1 gives -2.
                    Dim Last_Move_Diferenca As Double = CDbl(Last_i01_Movement("Ποσότητα")) * CInt(Last_i01_Movement("Συντελεστής"))

                    ' Adding the earlier movement back measures the new count against the stock as
                    ' it stood before that movement. Example: warehouse 12 after a +2 movement,
                    ' new count 11: -1 + 2 = 1, so the movement becomes +1.
                    Diferenca += Last_Move_Diferenca
                    ' This holds only when the difference before the addition was zero, that is,
                    ' when the new count equals the current warehouse quantity. The code then
                    ' writes only a comment, refreshes the grid row and returns, leaving the
                    ' movement as it is.
                    If Diferenca = Last_Move_Diferenca Then
                        DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh_eidh SET sxolia = 'Ίδια Ποσότητα / Καμία Τροποποίηση', " & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Current_Row("ΜΚ Εγγραφής Είδους Απογραφής").ToString & "'")
                        Fr_Search_After_Add_Edit_GV_List(Current_Row("ΜΚ Εγγραφής Είδους Απογραφής"))
                        For Each Edited_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                            ' Each View_Main row with this record id has its values overwritten by
                            ' the freshly loaded row, so the grid changes without a full reload.
                            For Each row As DataRow In TMP_DataSet.Tables("View_Main").Select("[ΜΚ Εγγραφής] = " & Current_Row("ΜΚ Εγγραφής Είδους Απογραφής").ToString)
                                Dim index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(row)
                                If index >= 0 Then
                                    TMP_DataSet.Tables("View_Main").Rows(index).ItemArray = Edited_Row.ItemArray
                                End If
                            Next
                        Next
                        Return "Stop"
                    Else
                        ' A non-zero combined difference rewrites the existing movement in place.
                        ' A zero result means the earlier movement is cancelled out entirely, and
                        ' its id goes to Move_From_i01_To_Dels instead.
                        If Diferenca <> 0 Then
                            ' The quantity is stored as an absolute value, and the sign is carried
                            ' by the code chosen in p05: Kwd_Kin_Eis for a positive difference,
                            ' Kwd_Kin_Eks otherwise. Example: difference -3 at cost 4.5 writes p03
                            ' '3.00' and p011/p022 '13.50'.
                            DATABASE_UPDATE("UPDATE [PEG_DB].i01 SET " & vbNewLine &
                                            "p013  = '" & Date.Now.ToString("yyyy-MM-dd") & "', " & vbNewLine &
                                            "p013t = '" & Date.Now.ToString("HH:mm") & "', " & vbNewLine &
                                            "p03   = '" & Math.Abs(Diferenca).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                            "p04   = '" & Kostos_Metvolhs.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                            "p011  = '" & (Math.Abs(Diferenca) * Kostos_Metvolhs).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                            "p022  = '" & (Math.Abs(Diferenca) * Kostos_Metvolhs).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                            "p05   = '" & EscapeSTR(If(Diferenca > 0, Kwd_Kin_Eis, Kwd_Kin_Eks)) & "', " & vbNewLine &
                                            GET_REM_For_ERP_Update() &
                                            "WHERE nr01 = '" & MK_i01 & "'")
                        Else
                            Move_From_i01_To_Dels(MK_i01)
                        End If
                    End If
                Else
                    ' Without an earlier movement, a new i01 row is created only for a real
                    ' difference. A count equal to the warehouse quantity posts no movement.
                    If Diferenca <> 0 Then
                        '' ΔΗΜΙΟΥΡΓΙΑ ΓΡΑΜΜΗΣ ΜΕ ΒΑΣΗ ΤΗΝ ΑΛΛΑΓΗ ΣΤΗ ΘΕΣΗ ΤΗΣ ΑΠΟΘΗΚΗΣ
                        MK_i01 = Find_New_NR01("i01")
                        ' Numbers are formatted with US_Culture's number format rather than the
                        ' current culture, so every numeric value in the SQL uses the same decimal
                        ' separator.
                        DATABASE_UPDATE("INSERT INTO [PEG_DB].i01 (nr01, p013, p013t, p01, p02, p0601, p03, p04, p011, p022, p012, p05, p610, p023, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" &
                                        MK_i01 & "', " & vbNewLine &
                                        "'" & Date.Now.ToString("yyyy-MM-dd") & "', " & vbNewLine &
                                        "'" & Date.Now.ToString("HH:mm") & "', " & vbNewLine &
                                        "'" & EscapeSTR(Current_Row("Κωδικός Είδους").ToString) & "', " & vbNewLine &
                                        "'" & EscapeSTR(Current_Row("Περιγραφή").ToString) & "', " & vbNewLine &
                                        "'Απογραφή', " & vbNewLine &
                                        "'" & Math.Abs(Diferenca).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                        "'" & Kostos_Metvolhs.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                        "'" & (Math.Abs(Diferenca) * Kostos_Metvolhs).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                        "'" & (Math.Abs(Diferenca) * Kostos_Metvolhs).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                        "'1', " & vbNewLine &
                                        "'" & EscapeSTR(If(Diferenca > 0, Kwd_Kin_Eis, Kwd_Kin_Eks)) & "', " & vbNewLine &
                                        "'" & EscapeSTR(Kwd_Apothikhs) & "', " & vbNewLine &
                                        "'" & EscapeSTR(Kwd_Katasthmatos) & "', " & vbNewLine &
                                        GET_REM_For_ERP_Insert() & ")")
                    End If
                End If
                ' When the difference is zero, pos_pegasus is written as the counted quantity and
                ' i01_nr01 as -1. That is consistent with having posted no movement, or with
                ' having handed the old movement to Move_From_i01_To_Dels. finished is set to 1
                ' only when a movement exists.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_apografh_eidh SET " & vbNewLine &
                                "pos_pegasus = '" & If(Diferenca <> 0, Posothta_Apo_Pegasus.ToString("F2", US_Culture.NumberFormat), Posothta_Metvolhs.ToString("F2", US_Culture.NumberFormat)) & "', " & vbNewLine &
                                "pos_fysikh  = '" & Posothta_Metvolhs.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                "pos_diafora = '" & Diferenca.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                "sxolia      = '" & If(Diferenca <> 0, "Τροποποίηση Ποσότητας / " & Posothta_Apo_Pegasus.ToString() & " => " & Posothta_Metvolhs.ToString(), "Ορισμός Ποσότητας ίση με Αποθήκης") & "', " & vbNewLine &
                                "kostos      = '" & Kostos_Metvolhs.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                "Changed     = '1', " & vbNewLine &
                                "finished    = '" & If(Diferenca <> 0, "1", "0") & "', " & vbNewLine &
                                "i01_nr01    = '" & If(Diferenca <> 0, MK_i01.ToString(), "-1") & "', " & vbNewLine &
                                GET_REM_For_ERP_Update() &
                                "WHERE nr01 = '" & Current_Row("ΜΚ Εγγραφής Είδους Απογραφής").ToString & "'")


            Else    'ΔΕΝ ΕΧΕΙ ΠΕΡΑΣΤΕΙ ΣΤΗΝ ΒΑΣΗ(δεν έχει ΜΚ)
                '' ΔΗΜΙΟΥΡΓΕΙΤΑΙ ΕΝΤΟΛΗ 
                If Diferenca <> 0 Then
                    '' ΔΗΜΙΟΥΡΓΙΑ ΓΡΑΜΜΗΣ ΜΕ ΒΑΣΗ ΤΗΝ ΑΛΛΑΓΗ ΣΤΗ ΘΕΣΗ ΤΗΣ ΑΠΟΘΗΚΗΣ
                    MK_i01 = Find_New_NR01("i01")
                    ' This insert is the same as in the update branch, for an item counted for the
                    ' first time in this list.
                    DATABASE_UPDATE("INSERT INTO [PEG_DB].i01 (nr01, p013, p013t, p01, p02, p0601, p03, p04, p011, p022, p012, p05, p610, p023, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" &
                                    MK_i01 & "', " & vbNewLine &
                                    "'" & Date.Now.ToString("yyyy-MM-dd") & "', " & vbNewLine &
                                    "'" & Date.Now.ToString("HH:mm") & "', " & vbNewLine &
                                    "'" & EscapeSTR(Current_Row("Κωδικός Είδους").ToString) & "', " & vbNewLine &
                                    "'" & EscapeSTR(Current_Row("Περιγραφή").ToString) & "', " & vbNewLine &
                                    "'Απογραφή', " & vbNewLine &
                                    "'" & Math.Abs(Diferenca).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                    "'" & Kostos_Metvolhs.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                    "'" & (Math.Abs(Diferenca) * Kostos_Metvolhs).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                    "'" & (Math.Abs(Diferenca) * Kostos_Metvolhs).ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                    "'1', " & vbNewLine &
                                    "'" & EscapeSTR(If(Diferenca > 0, Kwd_Kin_Eis, Kwd_Kin_Eks)) & "', " & vbNewLine &
                                    "'" & EscapeSTR(Kwd_Apothikhs) & "', " & vbNewLine &
                                    "'" & EscapeSTR(Kwd_Katasthmatos) & "', " & vbNewLine &
                                    GET_REM_For_ERP_Insert() & ")")
                End If
                ' The count row is inserted in the same command as SELECT LAST_INSERT_ID(), so the
                ' new nr01 comes back in MK_m0. finished is '0' only when MK_i01 is still -1.
                MK_m0 = DATABASE_UPDATE_RETURN_LAST_ID("INSERT INTO [DEM_DB].m0_apografh_eidh (list_id, mk_eidous, pos_pegasus, pos_fysikh, pos_diafora, sxolia,
                    kostos, Changed, finished, i01_nr01,
                    remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" &
                    EscapeSTR(Apografh_ID.ToString()) & "', '" &
                    Current_Row("ΜΚ Είδους").ToString & "', '" &
                        Posothta_Apo_Pegasus.ToString("F2", US_Culture.NumberFormat) & "', '" &
                        Posothta_Metvolhs.ToString("F2", US_Culture.NumberFormat) & "', '" &
                        Diferenca.ToString("F2", US_Culture.NumberFormat) & "', '" &
                        "Τροποποίηση Ποσότητας / " & Posothta_Apo_Pegasus.ToString() & " => " & Posothta_Metvolhs.ToString() & "', '" &
                        Kostos_Metvolhs.ToString("F2", US_Culture.NumberFormat) & "', '" &
                        "1', '" & If(MK_i01.ToString() = "-1", "0", "1") & "', '" &
                        MK_i01.ToString() & "', " &
                    GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();")
            End If

            ''----------------------------------------------''
            ''  ΓΙΑ ΝΑ ΕΠΙΛΕΓΕΙ ΜΕΤΑ ΤΟ ΣΩΣΤΟ ΣΤΟΙΧΕΙΟ
            ''----------------------------------------------''
            Dim MK_Eggrafhs As Integer = If(MK_m0 > 0, MK_m0, CInt(Current_Row("ΜΚ Εγγραφής Είδους Απογραφής")))
            ' The refreshed row is looked up by the new id after an insert, or by the existing id
            ' after an update.
            Fr_Search_After_Add_Edit_GV_List(MK_Eggrafhs)
            ' A new record has no row in View_Main yet, so it is imported. An existing record is
            ' overwritten in place, matched on ΜΚ Εγγραφής.
            If MK_m0 > 0 Then
                For Each Edited_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    TMP_DataSet.Tables("View_Main").ImportRow(Edited_Row)
                Next
            Else
                For Each Edited_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    For Each row As DataRow In TMP_DataSet.Tables("View_Main").Select("[ΜΚ Εγγραφής] = " & MK_Eggrafhs)
                        Dim index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(row)
                        If index >= 0 Then
                            TMP_DataSet.Tables("View_Main").Rows(index).ItemArray = Edited_Row.ItemArray
                        End If
                    Next
                Next
            End If


            ''------------------------''
            ''   EMFANISI KATASTASHS 
            ''------------------------''
            If MK_m0 > 0 Then
                ' Only a newly inserted record is passed to Fr_Markarisma_Eggrafhs here. An
                ' existing record was already passed to it near the start of the function.
                TXT_Katastash_1.Text = "Προσθήκη Είδους & Ποσότητας"
                Fr_Markarisma_Eggrafhs(MK_Eggrafhs)
            Else
                TXT_Katastash_1.Text = "Τροποποίηση Ποσότητας"
            End If
            TXT_Katastash_1.BackColor = Color.LightGreen
            ' Positive differences get an explicit "+ " prefix, negatives keep their own minus
            ' sign, and zero shows no sign. Example: 2 shows as "+ 2.00" in GR_Culture's number
            ' format.
            TXT_Katastash_2.Text = If(Diferenca > 0, "+ ", "") & Diferenca.ToString("F2", GR_Culture.NumberFormat)
            TXT_Katastash_2.BackColor = Color.LightGreen
            TXT_Katastash_3.Text = Posothta_Metvolhs.ToString("F2", GR_Culture.NumberFormat)
            TXT_Katastash_3.BackColor = Color.LightGreen

            ' This runs only after the count has been saved, and only for items not marked as
            ' taking part in stock-taking. p202 = 0 marks the item as taking part.
            If CHK_Search_Mh_Apografomena.Checked AndAlso CBool(TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Συμμετέχει σε Απογραφή")) = False Then
                DATABASE_UPDATE("UPDATE [PEG_DB].i00
                        SET p202 = 0, " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("ΜΚ Είδους").ToString & "'")
            End If

            ' A short high beep means success, and the long low beep in the Catch block means an
            ' error, so the user can tell the outcome without looking.
            Console.Beep(1600, 250)
            Return "Stop"
        Catch ex As Exception
            ' Any exception, including a failure halfway through the SQL writes, is reported to
            ' the user and still returns "Stop". Statements that ran before the failure are not
            ' reversed here.
            Console.Beep(400, 800)
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_New_Record_To_Apografh)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return "Stop"
        Finally
            ' This runs on every return path, so no path can leave the wait form open.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Function

    ''' <summary>
    ''' Loads the single m0_apografh_eidh row with this id in the current list into
    ''' View_Main_Edited_Rows, using the Query_GV_List template so its columns match View_Main.
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)
        Dim Query_GV_List_NEW As String = Query_GV_List
        ' Each placeholder is replaced. The HAVING and GROUP placeholders become empty, so the
        ' template stays valid SQL for a one-row query.
        Query_GV_List_NEW = Query_GV_List_NEW.Replace("[%%WHERE%%]", "WHERE m0_apografh_eidh.list_id = '" & EscapeSTR(Apografh_ID) & "' AND m0_apografh_eidh.nr01 = '" & ID & "'")
        Query_GV_List_NEW = Query_GV_List_NEW.Replace("[%%HAVING%%]", "")
        Query_GV_List_NEW = Query_GV_List_NEW.Replace("[%%GROUP%%]", "")
        Query_GV_List_NEW = Query_GV_List_NEW.Replace("[%%ORDER%%]", "ORDER BY i00.pno, m0_apografh_eidh.nr01")
        ' The old table is removed first because DataSet.Tables.Add throws when a table with the
        ' same name already exists.
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(Query_GV_List_NEW, "View_Main_Edited_Rows"))
    End Sub

    ''' <summary>
    ''' Returns the unit cost from the most recent i01_kin1 row of the item with saxeis = 1, or 0 if
    ''' the query throws.
    ''' </summary>
    Private Function Kostos_Tel_Timh_Ag_Apo_Parastatika(ByVal kwdikos_eidous As String) As Decimal
        Try
            ' The unit cost is koeis divided by poseis, falling back to p03 when poseis is zero,
            ' and rounded to 2 places. Example: koeis 50 and poseis 4 give 12.50. Rows are sorted
            ' newest first by date and time joined into one text value.
            Return RETURN_SINGLE_VALUE("SELECT
                    ROUND(i01_kin1.koeis / IF(i01_kin1.poseis <> 0, i01_kin1.poseis, i01_kin1.p03), 2) AS `Κόστος`
                FROM [PEG_DB].i01_kin1
				WHERE i01_kin1.saxeis = 1 AND
                      i01_kin1.p01 = '" & EscapeSTR(kwdikos_eidous) & "'
                ORDER BY CONCAT (i01_kin1.p013, ' ' , i01_kin1.p013t) DESC LIMIT 1")
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Averages the same per-row unit cost over the up to 10 most recent matching i01_kin1 rows. It
    ''' returns 0 when there are no rows or when anything throws.
    ''' </summary>
    Private Function Kostos_Timh_Ag_Apo_10_Parastatika(ByVal kwdikos_eidous As String) As Decimal
        Try
            Dim Main_Query As String = "SELECT
                    ROUND(i01_kin1.koeis / IF(i01_kin1.poseis <> 0, i01_kin1.poseis, i01_kin1.p03), 2) AS `Κόστος`
                FROM [PEG_DB].i01_kin1
				WHERE i01_kin1.saxeis = 1 AND
                      i01_kin1.p01 = '" & EscapeSTR(kwdikos_eidous) & "'
				ORDER BY CONCAT (i01_kin1.p013, ' ' , i01_kin1.p013t) DESC LIMIT 10"

            ' The result stays in TMP_DataSet under this name and is replaced on each call, for
            ' the reason given in Fr_Search_After_Add_Edit_GV_List.
            If TMP_DataSet.Tables.Contains("Kostos_Apo_10_PArastatika") Then TMP_DataSet.Tables.Remove("Kostos_Apo_10_PArastatika")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Main_Query, "Kostos_Apo_10_PArastatika"))
            ' The empty case is handled before the division below, which would otherwise divide by
            ' zero rows.
            If TMP_DataSet.Tables("Kostos_Apo_10_PArastatika").Rows.Count = 0 Then
                Return 0
            Else
                Dim ColValues As Double = 0
                For Each row As DataRow In TMP_DataSet.Tables("Kostos_Apo_10_PArastatika").Rows
                    ColValues += CDec(row("Κόστος"))
                Next
                ' The average uses however many rows came back, not a fixed 10. Example: costs
                ' 10.00, 12.00 and 11.50 give 33.50 / 3 = 11.1666…, which rounds to 11.17.
                Return Math.Round(ColValues / TMP_DataSet.Tables("Kostos_Apo_10_PArastatika").Rows.Count, 2)
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
End Class
