Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting

Partial Public Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Writes grid row i of GV_List as one order line under the header key A57_Nr01. It takes a new
    ''' a58 key and inserts the a58 row. It then inserts the m1_paraggelies_eggrafes row, linked
    ''' through mk_a58, and adds an i32 row only when the line has a serial number. Numbers use
    ''' US_Culture, so 12.5 in F3 becomes "12.500". Grid percentages are multiplied by 100, so 0.24
    ''' is stored as "24.00". Any exception is shown in a message box and not rethrown.
    ''' </summary>
    Private Sub Fr_Add_To_A58_And_I32(ByVal A57_Nr01 As Int64, ByVal i As Integer)
        '------------------------------------------------------------------'
        Dim A58_Nr01 As Int64

        ' The same A58_Nr01 value is the nr01 of the a58 row, the mk_a58 of the
        ' m1_paraggelies_eggrafes row and the p00 of the i32 row, so all three rows of one line
        ' share it.
        Try
            '------------------------------------------------------------------------------------------------------'
            A58_Nr01 = Find_New_NR01("a58")
            '------------------------------------------------------------------------------------------------------'
            Dim SerialNumber As String = GV_List.GetRowCellValue(i, "Serial Number").ToString
            ' ToString is called directly on the cell value, so the Serial Number and Barcode
            ' ΕΟΠΥΥ columns must exist in GV_List. Otherwise the Catch below reports the error.
            Dim BarcodeEOPYY As String = GV_List.GetRowCellValue(i, "Barcode ΕΟΠΥΥ").ToString
            '------------------------------------------------------------------------------------------------------'
            Dim Perigrafh_2_Suffix As String = If(SerialNumber = "", "", "SN: " + SerialNumber)
            ' The suffix becomes the second description (v102). Serial "A1" with barcode "99"
            ' gives "SN: A1 (99)". Barcode only gives " (99)" with a leading space, and neither
            ' gives "".
            Perigrafh_2_Suffix += If(BarcodeEOPYY = "", "", " (" + BarcodeEOPYY + ")")
            '------------------------------------------------------------------------------------------------------'
            DATABASE_UPDATE("INSERT INTO [PEG_DB].a58 (v108, timh2, timh3, timh4, timh1, nr01, p00, v101, v102, v160, v103, v104, v105, v106, v107, vd100, v106a, v1042, v309, v308, vapc1, vapcl1, p703, v105a, v105b, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" + GV_List.GetRowCellValue(i, "Κωδ. Φ.Π.Α").ToString + "', 
'" + CType(GV_List.GetRowCellValue(i, "Τιμή Λιανικής"), Double).ToString("F3", US_Culture.NumberFormat) + "', 
'" + CType(GV_List.GetRowCellValue(i, "Τιμή Χονδρικής"), Double).ToString("F3", US_Culture.NumberFormat) + "', 
'" + CType(GV_List.GetRowCellValue(i, "Τιμή Υπερχονδρικής"), Double).ToString("F3", US_Culture.NumberFormat) + "', 
'" + CType(GV_List.GetRowCellValue(i, "Τιμή Κόστους"), Double).ToString("F3", US_Culture.NumberFormat) + "', 
'" + CType(A58_Nr01, String) + "', 
'" + CType(A57_Nr01, String) + "', 
'" + GV_List.GetRowCellValue(i, "Κωδ. Είδους").ToString + "', 
'" + EscapeSTR(GV_List.GetRowCellValue(i, "Περιγραφή").ToString) + "', 
'" + EscapeSTR(Perigrafh_2_Suffix) + "', 
'" + CType(GV_List.GetRowCellValue(i, "Ποσότητα"), Decimal).ToString("F2", US_Culture.NumberFormat) + "', 
'" + CType(GV_List.GetRowCellValue(i, "Τιμή"), Double).ToString("F5", US_Culture.NumberFormat) + "', 
'" + (CType(GV_List.GetRowCellValue(i, "Φ.Π.Α (%)"), Double) * 100).ToString("F2", US_Culture.NumberFormat) + "', 
'" + (CType(GV_List.GetRowCellValue(i, "Έκπτωση (%)"), Double) * 100).ToString("F3", US_Culture.NumberFormat) + "', 
'" + If(CHK_Times_Me_FPA.Checked = True, CType(GV_List.GetRowCellValue(i, "Σύνολο"), Double).ToString("F2", US_Culture.NumberFormat), CType(GV_List.GetRowCellValue(i, "Καθαρό"), Double).ToString("F2", US_Culture.NumberFormat)) + "', 
'" + GV_List.GetRowCellValue(i, "Α/Α").ToString + "', 
'" + (CType(GV_List.GetRowCellValue(i, "Επιδότηση ΕΟΠΥΥ (%)"), Double) * 100).ToString("F3", US_Culture.NumberFormat) + "', 
'" + CType(GV_List.GetRowCellValue(i, "Επιπλέον Αξία"), Double).ToString("F5", US_Culture.NumberFormat) + "', 
'" + GV_List.GetRowCellValue(i, "Τύπος Επιδότησης").ToString + "', 
'" + GV_List.GetRowCellValue(i, "Κωδ. Συσκευασίας").ToString + "', 
'" + GV_List.GetRowCellValue(i, "Κωδ. Αποθήκης Κίνησης").ToString + "', 
'1', 
'" + GV_List.GetRowCellValue(i, "Κωδ. Αποθήκης Κίνησης").ToString + "', 
'" + CType(GV_List.GetRowCellValue(i, "Φ.Π.Α (€)"), Double).ToString("F2", US_Culture.NumberFormat) + "', 
'" + CType(GV_List.GetRowCellValue(i, "Φ.Π.Α (€)"), Double).ToString("F2", US_Culture.NumberFormat) + "', 
" + GET_REM_For_ERP_Insert() + ")")
            '------------------------------------------------------------------------------------------------------'
            DATABASE_UPDATE("INSERT INTO [DEM_DB].m1_paraggelies_eggrafes (mk_a58, ekp1_poso, ekp2_poso, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" + CType(A58_Nr01, String) + "', 
'" + CType(GV_List.GetRowCellValue(i, "Έκπτωση (€)"), Double).ToString("F2", US_Culture.NumberFormat) + "', 
'" + CType(GV_List.GetRowCellValue(i, "Επιδότηση ΕΟΠΥΥ (€)"), Double).ToString("F2", US_Culture.NumberFormat) + "', 
" + GET_REM_For_ERP_Insert() + ")")
            '------------------------------------------------------------------------------------------------------'
            If SerialNumber <> "" Then
                Dim NR01_I32 As Int64 = Find_New_NR01("i32")

                ' The i32 row is written with p010 = '2'. The serial query in Pick_SN_Layout
                ' counts i32 rows with p010 = '2' for a serial, so after this insert the serial is
                ' listed there with the "Δεσμευμένο σε Παραγγελία" label.
                DATABASE_UPDATE("INSERT INTO [PEG_DB].i32 (nr01, p01, p02, p00, p010, pnr01, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" + CType(NR01_I32, String) + "', 
'" + GV_List.GetRowCellValue(i, "Κωδ. Είδους").ToString + "', 
'" + EscapeSTR(GV_List.GetRowCellValue(i, "Serial Number").ToString) + "', 
'" + CType(A58_Nr01, String) + "', 
'2', 
'0', 
" + GET_REM_For_ERP_Insert() + ")")
            End If
            '------------------------------------------------------------------------------------------------------'
        Catch ex As Exception
            ' The wait form is closed first so the error message box is not left behind it.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            '------------------------------------------------------------------------------------------------------'
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_To_A58_And_I32)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Closing the form raises FormClosing below, which saves the grid layouts before the form goes
    ''' away.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles BTN_Cancel.Click
        '------------------------------------------------------------------'
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each view of Grid_List is saved under the form name and the view name. Errors are caught per
    ''' view, so one failing view does not stop the remaining views or the disposal of
    ''' Common_Apothikh_Search_List at the end.
    ''' </summary>
    Private Sub Paraggelies_Add_Edit_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '------------------------------------------------------------------'
        For Each GridView In Grid_List.ViewCollection

            Try
                Dim StreamGridLayout As New IO.MemoryStream
                ' TryCast yields Nothing for a view that is not a BandedGridView. The call then
                ' throws and the empty Catch skips it, so only banded views have their layout
                ' saved.
                TryCast(GridView, BandedGridView).SaveLayoutToStream(StreamGridLayout)

                ' ToArray returns the whole stream contents whatever the current position, so no
                ' rewind is needed after SaveLayoutToStream.
                Save_Grid_Layout(Me.Name, TryCast(GridView, BandedGridView).Name, StreamGridLayout.ToArray())

            Catch ex As Exception

            End Try
        Next
        '------------------------------------------------------------------'
        Common_Apothikh_Search_List.Dispose()
    End Sub


#Region " Form - Specific Classes "

    ''' <summary>
    ''' A user control for choosing a serial number of the item in Rows(0) of the Eidos table, at
    ''' the warehouse in TXT_Eidos_Apothikh_Kwd. It reads both through the default form instance
    ''' My.Forms.Paraggelies_Add_Edit, so that instance must already hold the Eidos row. The chosen
    ''' value is read back through Selected_Serial.
    ''' </summary>
    Public Class Pick_SN_Layout
        Inherits XtraUserControl

        ''' <summary>
        ''' Field initializers run before the body of New. An empty Eidos table therefore makes
        ''' Rows(0) throw as soon as the control is constructed.
        ''' </summary>
        Private ReadOnly TXT_Kwdikos As New TextEdit With {.BackColor = Color.Beige, .Text = My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables("Eidos").Rows(0).Item("Κωδικός Είδους").ToString, .ReadOnly = True}
        Private ReadOnly TXT_Barcode As New TextEdit With {.BackColor = Color.Beige, .Text = My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables("Eidos").Rows(0).Item("Barcode").ToString, .ReadOnly = True}
        Private ReadOnly TXT_Antistoixia As New TextEdit With {.BackColor = Color.Beige, .Text = My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables("Eidos").Rows(0).Item("Κωδ. Εργοστασίου").ToString, .ReadOnly = True}
        Private ReadOnly TXT_Perigrafh As New TextEdit With {.BackColor = Color.LightYellow, .Text = My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables("Eidos").Rows(0).Item("Περιγραφή").ToString, .ReadOnly = True}
        Private ReadOnly TXT_Perigrafh_2 As New TextEdit With {.BackColor = Color.LightYellow, .Text = My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables("Eidos").Rows(0).Item("Δεύτερη Περιγραφή").ToString, .ReadOnly = True}

        Private ReadOnly LIST_Serials As New ListBoxControl
        Private ReadOnly Label_Empty_1 As New LabelControl

        ''' <summary>
        ''' The query lists active serials (p023 = 0) of the item in the given warehouse. Τεμάχια is
        ''' the sum of p012 × p03 minus the sum of p012 × p04 over the serial's movements. HAVING
        ''' keeps only serials with exactly 1 piece, so a serial with pieces 1 − 1 = 0 is dropped.
        ''' The display text is "serial  (p015)", plus the reserved label when a p010 = '2' row
        ''' exists in i32.
        ''' </summary>
        Public Sub New()
            '------------------------------------------------------------------'
            Dim SQL_String As String = "SELECT
                    i31.p02                                                                                                                                                             AS `Serial Number`,
                    CONCAT(
                        i31.p02,
                        '  (', i31.p015, ')',
                        IF((SELECT COUNT(*) FROM [PEG_DB].i32 AS i32_1 WHERE p010 = '2' AND p02 = i31.p02) = 0, '', CAST('  Δεσμευμένο σε Παραγγελία' AS CHAR CHARACTER SET UTF8)))     AS `Περιγραφή`,
                    IFNULL(SUM(i01.p012 * i15.p03), 0) - IFNULL(SUM(i01.p012 * i15.p04), 0)                                                                                             AS `Τεμάχια` 

                FROM [PEG_DB].i31
                LEFT JOIN [PEG_DB].i32  ON i31.p01  = i32.p01  && i31.p02  = i32.p02
                LEFT JOIN [PEG_DB].i01  ON i32.p00  = i01.nr01 && i32.p010 = '1'
                LEFT JOIN [PEG_DB].i15  ON i15.p01  = i01.p05
                LEFT JOIN [PEG_DB].i16  ON i01.p610 = i16.p00 

                WHERE i31.p01  = '" + EscapeSTR(My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables("Eidos").Rows(0).Item("Κωδικός Είδους").ToString) + "'
                  AND i31.p023 = 0                                                                                                              /* Ενεργό Serial Number */
                  AND i16.p00  = '" + EscapeSTR(My.Forms.Paraggelies_Add_Edit.TXT_Eidos_Apothikh_Kwd.Text) + "'                                                 /* Αποθήκη */
                GROUP BY i31.nr01, i16.p01
                HAVING `Τεμάχια` = 1"
            '------------------------------------------------------------------------------------------------------'
            If My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables.Contains("SN_List") Then My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables.Remove("SN_List")
            ' An older SN_List table is removed first, because adding a second table with the same
            ' name to the DataSet throws. The table lives in the form's DataSet, not in this
            ' control.
            My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "SN_List"))
            '------------------------------------------------------------------'
            LIST_Serials.DisplayMember = "Περιγραφή"
            ' ValueMember is Serial Number, so SelectedValue, and therefore Selected_Serial,
            ' returns the bare serial rather than the display text with its piece count and label.
            LIST_Serials.ValueMember = "Serial Number"
            LIST_Serials.DataSource = My.Forms.Paraggelies_Add_Edit.TMP_DataSet.Tables("SN_List")
            '------------------------------------------------------------------'
            Dim LAY_CONT_MAIN As New LayoutControl With {.Dock = DockStyle.Fill}
            '------------------------------------------------------------------'
            LAY_CONT_MAIN.AddItem("Κωδικός: ", TXT_Kwdikos)
            LAY_CONT_MAIN.AddItem("Barcode: ", TXT_Barcode)
            LAY_CONT_MAIN.AddItem("Κωδ. Εργοστασίου: ", TXT_Antistoixia)
            LAY_CONT_MAIN.AddItem("Περιγραφή: ", TXT_Perigrafh)
            LAY_CONT_MAIN.AddItem("Δεύτερη Περιγραφή: ", TXT_Perigrafh_2)
            ' The empty-captioned label acts as a spacer between the read-only item fields and the
            ' serial list.
            LAY_CONT_MAIN.AddItem(String.Empty, Label_Empty_1)

            LAY_CONT_MAIN.AddItem(String.Empty, LIST_Serials)

            LAY_CONT_MAIN.Select()
            Me.Controls.Add(LAY_CONT_MAIN)
            '------------------------------------------------------------------'
            Me.Height = 500
            ' The fixed 700 × 500 size applies to the control itself. LAY_CONT_MAIN fills it
            ' through Dock = Fill.
            Me.Width = 700
            '------------------------------------------------------------------'
            AddHandler LAY_CONT_MAIN.VisibleChanged, AddressOf LC_Visible
        End Sub

        Private Sub LIST_Serials_DoubleClick(sender As System.Object, e As System.EventArgs)
            '------------------------------------------------------------------'
        End Sub

        ''' <summary>
        ''' Returns "" when nothing is selected, for example when SN_List came back with no rows, so
        ''' callers can test for an empty string instead of Nothing.
        ''' </summary>
        Public ReadOnly Property Selected_Serial As String
            Get
                If LIST_Serials.SelectedValue Is Nothing Then Return ""
                '------------------------------------------------------------------'
                Return LIST_Serials.SelectedValue.ToString
            End Get
        End Property

        ''' <summary>
        ''' Runs when the layout becomes visible and moves focus from the layout control, selected
        ''' in New, to the serial list, so a serial can be chosen with the keyboard at once.
        ''' </summary>
        Private Sub LC_Visible(sender As Object, e As EventArgs)
            LIST_Serials.Select()
        End Sub
    End Class

#End Region

End Class
