' Handles the item-lookup part of the order form: choosing which warehouse an item line moves
' from, finding an item by serial number, barcode or item code, and resetting the item entry
' fields. A search runs BTN_Anazhthsh_Click, then Fr_Arxikopoihsh, then Fr_Do_Anazhthsh.
' Fr_Do_Anazhthsh tries each lookup in turn and replaces the "Eidos" table in TMP_DataSet each
' time, then calls Fr_Load_Eidos on a hit. For a serial-tracked item it calls itself again with
' the chosen serial as the search text. The warehouse code in TXT_Eidos_Apothikh_Kwd filters both
' the serial query and the stock join in Fr_Code_Barcode_Query, so it must be set before any
' search.
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraCharts
Imports DevExpress.Utils.Svg
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MySql.Data.MySqlClient

Partial Public Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Copies the selected warehouse key into TXT_Eidos_Apothikh_Kwd and refreshes the current
    ''' item's stock for that warehouse. A Nothing EditValue exits at once, so clearing the lookup
    ''' leaves the previous code and stock figure untouched.
    ''' </summary>
    Private Sub LUE_Eidos_Apothikh_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Eidos_Apothikh.EditValueChanged

        Try

            If LUE_Eidos_Apothikh.EditValue Is Nothing Then Exit Sub

            TXT_Eidos_Apothikh_Kwd.Text = LUE_Eidos_Apothikh.EditValue.ToString

            ' Orange marks an item line whose warehouse differs from the document warehouse in
            ' TXT_Apothikh_Kwd while the per-item override box is ticked. In every other case the
            ' colour is white.
            LUE_Eidos_Apothikh.BackColor = If(TXT_Eidos_Apothikh_Kwd.Text <> TXT_Apothikh_Kwd.Text And CHK_Eidos_Apothikh.Checked = True, Color.Orange, Color.White)

            ' Only plain items with a code and no serial are requeried here. An item found through
            ' a serial keeps the availability that Fr_Do_Anazhthsh set from that serial's own
            ' movements.
            If TXT_Eidos_Kwdikos.Text <> "" And TXT_Eidos_Serial_Number.Text = "" Then
                ' Reads the ypolp balance from i01_tot1 for this item code and warehouse. Both
                ' values are concatenated into the SQL text, so each is passed through
                ' MySqlHelper.EscapeString first.
                Dim SQL_STR = "SELECT
                        IFNULL(ypolp, 0)                                            AS `Τεμάχια`
                    FROM [PEG_DB].i01_tot1     
                    WHERE code  = '" + MySqlHelper.EscapeString(TXT_Eidos_Kwdikos.Text) + "' 
                      AND xoros = '" + MySqlHelper.EscapeString(TXT_Eidos_Apothikh_Kwd.Text) + "'"
                SPIN_Eidos_Diathesimh_Posothta.Value = RETURN_SINGLE_VALUE_DECIMAL(SQL_STR)
                ' The icon and the quantity field both follow the sign of the stock. For example,
                ' a balance of 3 shows the apply icon and unlocks quantity, while 0 or a negative
                ' balance shows the cancel icon and keeps quantity locked.
                LAB_Eidos_Diathesimh_Posothta.ImageOptions.Image = If(SPIN_Eidos_Diathesimh_Posothta.Value > 0, My.Resources.apply_16x16, My.Resources.cancel_16x16)
                SPIN_Eidos_Posothta.Enabled = SPIN_Eidos_Diathesimh_Posothta.Value > 0
            End If

        Catch ex As Exception
            ' Every handler in this class uses the same recovery. It closes the wait form if it is
            ' still showing, then shows the message together with any inner exception text.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (LUE_Eidos_Apothikh_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' While an existing row is being edited (On_Row_Edit), a line carrying a serial number cannot
    ''' change warehouse. Setting e.Cancel keeps the old value, so EditValueChanged does not fire
    ''' and neither the code nor the stock is refreshed.
    ''' </summary>
    Private Sub LUE_Eidos_Apothikh_EditValueChanging(sender As Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles LUE_Eidos_Apothikh.EditValueChanging

        If On_Row_Edit = True And TXT_Eidos_Serial_Number.Text <> "" Then
            XtraMessageBox.Show(Me,
                                "Δεν μπορείτε να αλλάξετε αποθήκη σε είδος που παρακολουθεί Serial Number.", "Μήνυμα Ενημέρωσης",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' The override box decides whether the item line may use its own warehouse. Unticking it
    ''' copies the document warehouse from LUE_Apothikh back into the item lookup, which fires
    ''' EditValueChanged when the value actually differs.
    ''' </summary>
    Private Sub CHK_Eidos_Apothikh_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Eidos_Apothikh.CheckedChanged

        ' Ρυθμίσεις
        LUE_Eidos_Apothikh.Enabled = CHK_Eidos_Apothikh.Checked
        If CHK_Eidos_Apothikh.Checked = False Then LUE_Eidos_Apothikh.EditValue = LUE_Apothikh.EditValue
        ' The colour is recomputed here as well, because ticking the box changes no EditValue.
        ' Unticking may also leave the value unchanged, and in both cases the EditValueChanged
        ' handler would never repaint it.
        LUE_Eidos_Apothikh.BackColor = If(TXT_Eidos_Apothikh_Kwd.Text <> TXT_Apothikh_Kwd.Text And CHK_Eidos_Apothikh.Checked = True, Color.Orange, Color.White)

    End Sub

    ''' <summary>
    ''' Enter in the search box goes through the button click, so it passes the same checks as a
    ''' mouse click.
    ''' </summary>
    Private Sub TXT_Search_KeyDown(sender As Object, e As KeyEventArgs) Handles TXT_Search.KeyDown

        If e.KeyCode = Keys.Enter Then
            BTN_Anazhthsh.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Runs the search only when there is search text, a warehouse code, and a selected customer,
    ''' document type, VAT regime and price list. Each missing setting stops with its own message
    ''' before any query runs.
    ''' </summary>
    Private Sub BTN_Anazhthsh_Click(sender As Object, e As EventArgs) Handles BTN_Anazhthsh.Click

        Try

            If TXT_Search.Text = "" Then Exit Sub

            If TXT_Eidos_Apothikh_Kwd.Text = "" Then
                XtraMessageBox.Show(Me,
                                    "Δεν έχετε ορίσει αποθήκη κίνησης είδους. Ελέγξτε τις [Ρυθμίσεις Προεπιλογών].", "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If LUE_Pelaths.EditValue Is Nothing OrElse LUE_Parastatiko.EditValue Is Nothing OrElse
               LUE_Kathestws_FPA.EditValue Is Nothing OrElse LUE_Timokatalogos.EditValue Is Nothing Then
                XtraMessageBox.Show(Me,
                                    "Δεν έχετε ορίσει Πελάτη / Παραστατικό / Καθεστώς Φ.Π.Α / Τιμοκατάλογο.", "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The reset comes first because Fr_Do_Anazhthsh only switches icons to apply and
            ' enables controls on success. Any search that finds nothing therefore leaves the
            ' panel empty rather than showing the previous item.
            Fr_Arxikopoihsh()
            Fr_Do_Anazhthsh()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (BTN_Anazhthsh_Click)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user clear the item panel by hand, using the same reset that precedes every search.
    ''' </summary>
    Private Sub BTN_Arxikopoihsh_Click(sender As Object, e As EventArgs) Handles BTN_Arxikopoihsh.Click

        Fr_Arxikopoihsh()

    End Sub

    ''' <summary>
    ''' Returns the item panel to its no-item state. Text fields are emptied, every status icon is
    ''' set to cancel, and quantities, prices, discount and VAT values are zeroed. The subsidy
    ''' options are unticked and disabled, the extra VAT fields are hidden, and quantity entry and
    ''' the add button are disabled.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh()

        Try

            TXT_Eidos_MK.Text = ""

            TXT_Eidos_Kwdikos.Text = ""

            TXT_Eidos_Barcode.Text = ""

            TXT_Eidos_Perigrafh.Text = ""
            TXT_Eidos_Perigrafh_2.Text = ""

            TXT_Eidos_Kwd_Ergostasiou.Text = ""

            TXT_Eidos_Ypoomada_Kwd.Text = ""
            TXT_Eidos_Ypoomada.Text = ""

            TXT_Eidos_Serial_Number_MK.Text = ""

            TXT_Eidos_Serial_Number.Text = ""

            LAB_Eidos_Energo_SN.ImageOptions.Image = My.Resources.cancel_16x16

            TXT_Eidos_Barcode_EOPYY.Text = ""

            LAB_Eidos_Diathesimh_Posothta.ImageOptions.Image = My.Resources.cancel_16x16
            SPIN_Eidos_Diathesimh_Posothta.Value = 0

            LAB_Eidos_Energo_Gia_Pwlhseis.ImageOptions.Image = My.Resources.cancel_16x16

            SPIN_Eidos_Posothta.Value = 0

            SPIN_Eidos_Timh.Value = 0

            SPIN_Ekp1_Pososto.Value = 0

            ' Drops the subsidy percentage table built for the previous item, so no rows from that
            ' item stay in TMP_DataSet under that name.
            If TMP_DataSet.Tables.Contains("Pososta_Epidothths") = True Then
                TMP_DataSet.Tables.Remove("Pososta_Epidothths")
            End If

            CHK_Enhlhkas.Enabled = False
            CHK_Anhlikos.Enabled = False
            CHK_Enhlhkas.Checked = False
            CHK_Anhlikos.Checked = False

            TXT_Info_Epidot.Text = "Το Είδος δεν Επιδοτείται"
            ' The label is given a new regular-style font before the previous one is disposed.
            ' Info_Epidot_Font always holds the font currently on the label, and disposing it
            ' first could leave the label drawing with a disposed font.
            Dim Old_Font As Font = Info_Epidot_Font
            Info_Epidot_Font = New Font(TXT_Info_Epidot.Font.FontFamily, TXT_Info_Epidot.Font.Size, FontStyle.Regular)
            TXT_Info_Epidot.Font = Info_Epidot_Font
            If Old_Font IsNot Nothing Then Old_Font.Dispose()

            TXT_Info_Epidot_FPA_Disabled.Text = ""

            ' The two subsidy percentages and their maximum amounts go back to 0 along with the
            ' controls.
            Kat1_Pososto = 0
            Kat2_Pososto = 0
            Kat1_Max_Poso = 0
            Kat2_Max_Poso = 0

            SPIN_Eidos_FPA.Value = 0
            Spin_Eidos_Timh_Apoth.Value = 0

            ' The VAT code is reset to the text "0" rather than emptied, matching the numeric VAT
            ' code column the searches return.
            TXT_Eidos_Kwdikos_FPA.Text = "0"

            LAB_Eidos_Kwdikos_FPA_A.Visible = False
            TXT_Eidos_Kwdikos_FPA_A.Visible = False
            Spin_Eidos_Timh_Apoth_A.Visible = False
            SPIN_Eidos_FPA_A.Visible = False

            SPIN_Eidos_Posothta.Enabled = False

            ' The discount mode box is unticked and re-enabled.
            CHK_Ekp1_Euro_Percent.Checked = False
            CHK_Ekp1_Euro_Percent.Enabled = True

            ' The add button stays off until a search proves the item or serial is available.
            BTN_Add_To_List.Enabled = False

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Searches in a fixed order: serial number, barcode, item code, then the search dialog. A step
    ''' wins only when its query returns exactly one row, so zero or several rows fall through to
    ''' the next step. The serial query finds the serial in i31 and links it to its item in i00. It
    ''' then nets only the i01 movements reached through i32 rows with p010 = '1', adding p012 times
    ''' p03 and subtracting p012 times p04 through i15. For example, one movement with quantity 1
    ''' and p03 = 1, plus another with quantity 1 and p04 = 1, nets to 0. The WHERE conditions on
    ''' i16.p00 and i00.ps01 discard rows those left joins left empty. A serial with no movement in
    ''' this warehouse therefore returns no row. Rows are grouped per i31 record and i16.p01.
    ''' </summary>
    Private Sub Fr_Do_Anazhthsh()

        Try

            ' Έλεγχος βάσει Serial Number
            Dim SQL_STR = "SELECT
                    i31.nr01                                                                AS `ΜΚ i31`,
                    i31.p02                                                                 AS `Serial Number`,
	                i31.p015                                                                AS `Σχόλια Serial Number`,
                    IF(IFNULL(i31.p023, 'F') IN ('F','0'), 'T', 'F')                        AS `Ενεργό Serial Number`,
                    IFNULL(SUM(i01.p012 * i15.p03), 0) - IFNULL(SUM(i01.p012 * i15.p04), 0) AS `Τεμάχια`, 
				    IFNULL(i00.nr01, 0)                                                     AS `ΜΚ Είδους`,
                    IFNULL(i00.pno, '')                                                     AS `Κωδικός Είδους`,
	                IFNULL(i00.p01, '') 								                    AS `Barcode`,
                    IFNULL(i00.p9001, '')                                                   AS `Κωδ. Εργοστασίου`,
	                IFNULL(i00.name, '') 								                    AS `Περιγραφή`,
    		        IFNULL(i00.p9000, '') 								                    AS `Δεύτερη Περιγραφή`,
                    IFNULL(i00.p9902, 0)                                                    AS `Κωδ. Υποομάδας`,
		    		IFNULL(i22.p00, '') 							                        AS `Υποομάδα`, 
                    IFNULL(i00.p9908, 0)                                                    AS `Κωδ. Συσκευασίας`,
                    IFNULL(i00.fpa, 0)                                                      AS `Κωδ. Φ.Π.Α`,
    				ROUND(IFNULL(i13.p03, 0), 2)						                    AS `Φ.Π.Α (%)`,
	    			ROUND(IFNULL(i00.timh1, 0), 3)                                          AS `Τιμή Κόστους`,
		            ROUND(IFNULL(i00.timh4, 0), 3)                                          AS `Τιμή Υπερχονδρικής`,
			        ROUND(IFNULL(i00.timh3, 0), 3)                                          AS `Τιμή Χονδρικής`,
				    ROUND(IFNULL(i00.timh2, 0), 3)                                          AS `Τιμή Λιανικής`,
                    IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')                        AS `Παρακολουθεί Serial Number`,
	    	        IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F')                        AS `Ενεργό Για Πωλήσεις`

                FROM [PEG_DB].i31
                LEFT JOIN [PEG_DB].i00  ON i31.p01      = i00.pno                           /* Αποθήκη Ειδών */
	            LEFT JOIN [PEG_DB].i13  ON i00.fpa      = i13.p01                           /* Κατηγορίες ΦΠΑ */
	            LEFT JOIN [PEG_DB].i22  ON i00.p9902    = i22.nr01                          /* Υποομάδες Ειδών */
                LEFT JOIN [PEG_DB].i32  ON i31.p01      = i32.p01  && i31.p02  = i32.p02    /* Κινήσεις Serial Numbers */
                LEFT JOIN [PEG_DB].i01  ON i32.p00      = i01.nr01 && i32.p010 = '1'        /* Κινήσεις Αποθήκης // 1 = Κίνηση από Παραστατικό */
                LEFT JOIN [PEG_DB].i15  ON i15.p01      = i01.p05                           /* Κωδικοί Κίνησης Λογιστηρίου */
                LEFT JOIN [PEG_DB].i16  ON i01.p610     = i16.p00                           /* Αποθηκευτικοί Χώροι */

                WHERE i16.p00  = '" + MySqlHelper.EscapeString(TXT_Eidos_Apothikh_Kwd.Text) + "'                      /* Κωδικός Αποθήκης */
                  AND i00.ps01 = 1					                                        /* Παρακολουθεί Serial Numbers */
                  AND i31.p02  = '" + MySqlHelper.EscapeString(TXT_Search.Text) + "'                                  /* Serial Number */
                GROUP BY i31.nr01, i16.p01"

            ' The named table is removed and re-added rather than merged, so "Eidos" holds only
            ' this query's rows when row 0 is read.
            If TMP_DataSet.Tables.Contains("Eidos") Then TMP_DataSet.Tables.Remove("Eidos")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_STR, "Eidos"))

            If TMP_DataSet.Tables("Eidos").Rows.Count = 1 Then
                ' The active-serial column is "T" when i31.p023 is null, 'F' or '0'. Only then
                ' does the serial icon turn to apply.
                If TMP_DataSet.Tables("Eidos").Rows(0)("Ενεργό Serial Number").ToString = "T" Then LAB_Eidos_Energo_SN.ImageOptions.Image = My.Resources.apply_16x16

                ' Αν το Serial Number που εντοπίστηκε υπάρχει ήδη στο πίνακα της Παραγγελίας (καμιά φορά μπερδεύονται οι πωλητελς)
                If TMP_DataSet.Tables("View_Main").Select("[Serial Number] = '" + TXT_Search.Text.Replace("'", "''") + "'").Count > 0 Then
                    ' A serial already present in the order's View_Main table stops the search
                    ' here. Because the panel was reset beforehand, nothing is loaded. The filter
                    ' above doubles single quotes, since the search text is placed inside a
                    ' DataTable Select expression.
                    XtraMessageBox.Show(Me,
                                        "Το Serial Number που αναζητάτε υπάρχει ήδη στην παρούσα Παραγγελία.", "Μήνυμα Ενημερωτικό",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Έλεγχος διαθεσιμότητας Serial Number
                If CInt(TMP_DataSet.Tables("Eidos").Rows(0)("Τεμάχια").ToString) = 1 Then
                    ' Runs only when the serial's net balance is exactly 1. Any i32 row with p010
                    ' = '2' for this serial text makes the count nonzero and stops the search with
                    ' the reserved-by-customer-order message. The count matches on the serial
                    ' alone, not on the item code.
                    Dim SN_EXIST As Long = RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [PEG_DB].i32 WHERE p010 = '2' AND p02  = '" + MySqlHelper.EscapeString(TXT_Search.Text) + "'")
                    If SN_EXIST > 0 Then
                        XtraMessageBox.Show(Me,
                                            "Το Serial Number που αναζητάτε είναι δεσμευμένο από Παραγγελία Πελάτη.", "Μήνυμα Ενημερωτικό",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    ' Only a balance of 1 marks the serial as available and enables adding.
                    ' Quantity stays disabled on this path, unlike the barcode and code paths.
                    LAB_Eidos_Diathesimh_Posothta.ImageOptions.Image = My.Resources.apply_16x16
                    BTN_Add_To_List.Enabled = True
                End If

                ' The item is loaded even when the serial is not available, so its details show
                ' while the add button stays disabled.
                Fr_Load_Eidos()
                Exit Sub
            End If

            ' Έλεγχος Barcode Είδους
            SQL_STR = Fr_Code_Barcode_Query() +
                      " WHERE i00.p01 = '" + MySqlHelper.EscapeString(TXT_Search.Text) + "'                                                                                   /* Barcode Είδους */"

            ' Second step: the shared item query filtered on the barcode column i00.p01.
            If TMP_DataSet.Tables.Contains("Eidos") Then TMP_DataSet.Tables.Remove("Eidos")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_STR, "Eidos"))

            If TMP_DataSet.Tables("Eidos").Rows.Count = 1 Then
                ' A serial-tracked item cannot be added by barcode directly. The user must choose
                ' one of its serials in the Pick_SN_Layout dialog.
                If TMP_DataSet.Tables("Eidos").Rows(0)("Παρακολουθεί Serial Number").ToString = "T" Then

                    Dim Pick_SN_Layout As New Pick_SN_Layout

                    ' Αν το είδος παρακολουθεί Serial Number
                    Dim Prompt_Value = XtraDialog.Show(Pick_SN_Layout, "Το Είδος Παρακολουθεί Serial Number. Επιλέξτε ένα από τα διαθέσιμα.", MessageBoxButtons.OKCancel)

                    ' On OK with a non-empty serial that has no p010 = '2' row, the serial becomes
                    ' the search text and the whole search runs again, now resolving at the serial
                    ' step. Cancel, an empty choice or a reserved serial leaves the panel in its
                    ' reset state.
                    If Prompt_Value = DialogResult.OK Then
                        Dim Picked_Serial As String = Pick_SN_Layout.Selected_Serial
                        If Picked_Serial <> "" Then
                            ' Έλεγχος διαθεσιμότητας Serial Number
                            Dim SN_EXIST As Long = RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [PEG_DB].i32 WHERE p010 = '2' AND p02 = '" + MySqlHelper.EscapeString(Picked_Serial) + "'")
                            If SN_EXIST = 0 Then
                                ' Ψάχνουμε για το είδος βάσει SN
                                TXT_Search.Text = Picked_Serial
                                Fr_Do_Anazhthsh()
                            End If
                        End If
                    End If

                Else
                    ' Αν το είδος που εντοπίστηκε έχει Υπόλοιπο 'R20
                    If CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Τεμάχια")) > 0 Then
                        ' Plain items are available when the warehouse balance is above zero,
                        ' which enables both quantity and adding. With a balance of 0 the item
                        ' still loads, but both stay disabled.
                        LAB_Eidos_Diathesimh_Posothta.ImageOptions.Image = My.Resources.apply_16x16
                        SPIN_Eidos_Posothta.Enabled = True
                        BTN_Add_To_List.Enabled = True
                    End If
                    Fr_Load_Eidos()
                End If
                Exit Sub
            End If

            ' Έλεγχος Κωδικού Είδους
            SQL_STR = Fr_Code_Barcode_Query() +
                      " WHERE i00.pno = '" + MySqlHelper.EscapeString(TXT_Search.Text) + "'                                                                                   /* Κωδικός Είδους */"

            ' Third step: the same item query filtered on the item code i00.pno, handled exactly
            ' like the barcode step.
            If TMP_DataSet.Tables.Contains("Eidos") Then TMP_DataSet.Tables.Remove("Eidos")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_STR, "Eidos"))

            If TMP_DataSet.Tables("Eidos").Rows.Count = 1 Then
                If TMP_DataSet.Tables("Eidos").Rows(0)("Παρακολουθεί Serial Number").ToString = "T" Then

                    Dim Pick_SN_Layout As New Pick_SN_Layout

                    ' Αν το είδος παρακολουθεί Serial Number
                    Dim Prompt_Value = XtraDialog.Show(Pick_SN_Layout, "Το Είδος Παρακολουθεί Serial Number. Επιλέξτε ένα από τα διαθέσιμα.", MessageBoxButtons.OKCancel)

                    If Prompt_Value = DialogResult.OK Then
                        Dim Picked_Serial As String = Pick_SN_Layout.Selected_Serial
                        If Picked_Serial <> "" Then
                            ' Έλεγχος διαθεσιμότητας Serial Number
                            Dim SN_EXIST As Long = RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [PEG_DB].i32 WHERE p010 = '2' AND p02 = '" + MySqlHelper.EscapeString(Picked_Serial) + "'")
                            If SN_EXIST = 0 Then
                                ' Ψάχνουμε για το είδος βάσει SN
                                TXT_Search.Text = Picked_Serial
                                Fr_Do_Anazhthsh()
                            End If
                        End If
                    End If

                Else
                    ' Αν το είδος που εντοπίστηκε έχει Υπόλοιπο 'R20
                    If CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Τεμάχια")) > 0 Then
                        LAB_Eidos_Diathesimh_Posothta.ImageOptions.Image = My.Resources.apply_16x16
                        SPIN_Eidos_Posothta.Enabled = True
                        BTN_Add_To_List.Enabled = True
                    End If
                    Fr_Load_Eidos()
                End If
                Exit Sub
            End If

            ' Αν δεν εντοπιστεί, ανοίγει Layout Αναζήτησης Είδους

            Common_Apothikh_Search_List.Apoth_Xwros = TXT_Eidos_Apothikh_Kwd.Text
            ' Nothing matched, so the search list dialog opens with the item warehouse and the
            ' typed text. On OK, its Ret_String replaces the search text and the search runs again
            ' from the serial step.
            Common_Apothikh_Search_List.Lektiko_Anazhthshs = TXT_Search.Text
            Common_Apothikh_Search_List.ShowDialog()

            If Common_Apothikh_Search_List.DialogResult = DialogResult.OK Then
                TXT_Search.Text = Common_Apothikh_Search_List.Ret_String
                Fr_Do_Anazhthsh()
            End If

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Fr_Do_Anazhthsh)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Builds the item query shared by the barcode and item-code steps, and the caller appends the
    ''' WHERE clause. It returns the same column names and order as the serial query, so later code
    ''' can read row 0 the same way on any path. The serial columns are empty placeholders with the
    ''' active-serial flag set to "F". The warehouse filter sits in the ON clause of the i01_tot1
    ''' join, not in WHERE, so an item with no stock row in that warehouse still returns, with
    ''' Τεμάχια as 0. The serial-tracking flag is "T" unless i00.ps01 is null, 'F' or '0'.
    ''' </summary>
    Private Function Fr_Code_Barcode_Query() As String
        Return "SELECT
                ''                                                  AS `ΜΚ i31`,
                ''                                                  AS `Serial Number`,
	            ''                                                  AS `Σχόλια Serial Number`,
                'F'                                                 AS `Ενεργό Serial Number`,
                IFNULL(i01_tot1.ypolp, 0)                           AS `Τεμάχια`,
				IFNULL(i00.nr01, 0)                                 AS `ΜΚ Είδους`,
                IFNULL(i00.pno, '')                                 AS `Κωδικός Είδους`,
	            IFNULL(i00.p01, '') 								AS `Barcode`,
                IFNULL(i00.p9001, '')                               AS `Κωδ. Εργοστασίου`,
	            IFNULL(i00.name, '') 								AS `Περιγραφή`,
    		    IFNULL(i00.p9000, '') 								AS `Δεύτερη Περιγραφή`,
                IFNULL(i00.p9902, 0)                                AS `Κωδ. Υποομάδας`,
		    	IFNULL(i22.p00, '') 								AS `Υποομάδα`, 
                IFNULL(i00.p9908, 0)                                AS `Κωδ. Συσκευασίας`,
                IFNULL(i00.fpa, 0)                                  AS `Κωδ. Φ.Π.Α`,
    			ROUND(IFNULL(i13.p03, 0), 2)						AS `Φ.Π.Α (%)`,
	    		ROUND(IFNULL(i00.timh1, 0), 3)                      AS `Τιμή Κόστους`,
		        ROUND(IFNULL(i00.timh4, 0), 3)                      AS `Τιμή Υπερχονδρικής`,
			    ROUND(IFNULL(i00.timh3, 0), 3)                      AS `Τιμή Χονδρικής`,
				ROUND(IFNULL(i00.timh2, 0), 3)                      AS `Τιμή Λιανικής`,
                IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')    AS `Παρακολουθεί Serial Number`,
	    	    IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F')    AS `Ενεργό Για Πωλήσεις`

            FROM [PEG_DB].i00     
            LEFT JOIN [PEG_DB].i01_tot1 ON i00.pno      = i01_tot1.code AND i01_tot1.xoros = '" + MySqlHelper.EscapeString(TXT_Eidos_Apothikh_Kwd.Text) + "'  /* Αποθήκη */
            LEFT JOIN [PEG_DB].i13      ON i00.fpa      = i13.p01                                                                   /* Κατηγορίες ΦΠΑ */
	        LEFT JOIN [PEG_DB].i22      ON i00.p9902    = i22.nr01                                                                  /* Υποομάδες Ειδών */
"
    End Function

End Class
