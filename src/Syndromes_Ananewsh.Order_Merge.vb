' Adds the current form's lines to an existing order. The user first picks the target order in a
' dialog that lists only eligible orders and confirms the choice. Lines are then written with
' Fr_Add_To_A58, the order's totals in A57 are recalculated from all of its a58 lines, and its
' lines are renumbered. TMP_DataSet holds the temporary tables "A58_Merge" and
' "Pithanes_Paraggelies"; the picker reads its filter values from the form's "proepiloges" and
' "stoixeia_syndromhs" tables and its customer text boxes. The Cancel button saves the grid
' layouts before closing.
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient



Partial Public Class Syndromes_Ananewsh
    Inherits DevExpress.XtraEditors.XtraForm



#Region "Προσθήκες στην Παραγγελία"

#Region "Συγχώνευση στην Παραγγελία Προορισμού"

    ''' <summary>
    ''' The steps must run in order: choose the target, confirm, add the lines, recompute the
    ''' totals, renumber. Any exception in these steps is caught once at the end and shown to the
    ''' user.
    ''' </summary>
    Private Sub Fr_Do_Merge()

        Try

            ' [1] Επιλογή Παραγγελίας
            Dim Pick_List As New Pick_Existed_Order_Layout
            Dim Result As DialogResult = XtraDialog.Show(Pick_List, "Επιλέξτε την Παραγγελία, στην οποία θα γίνει η Καταχώρηση.", MessageBoxButtons.OKCancel)

            ' Cancel, or closing the dialog, exits before anything is written.
            If Result <> DialogResult.OK Then
                Exit Sub
            End If

            Dim New_ID As String = Pick_List.Selected_ID

            ' Selected_ID returns "" when no row is selected. The numeric check also protects the
            ' CLng conversion and the SQL strings that embed New_ID.
            If New_ID = "" OrElse Not IsNumeric(New_ID) Then
                XtraMessageBox.Show(Me, "Δεν επιλέξατε Παραγγελία προορισμού.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' [2] Ερώτηση Επιβεβαίωσης
            If XtraMessageBox.Show("Να γίνει Καταχώρηση στην Παραγγελία [Κωδ. " & New_ID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                Exit Sub
            End If


            ' [3] Καταχώρηση στο A58 της Παραγγελίας
            Call Fr_Add_To_A58(CLng(New_ID))


            ' [4] Υπολογισμός Διαφοράς στις Τιμές στις Ανάγκες Παραγγελίας
            Dim str_SQL As String   ' SQL String

            ' The net amount depends on the order's a57.p07 flag. With p07 = 1, v107 already
            ' includes VAT, so v107 = 124 and v105a = 24 give a net of 100. Otherwise v107 is the
            ' net itself, so the total is v107 + v105a (100 + 24 = 124).
            str_SQL = "SELECT" & vbNewLine &
                      "    `Κωδ.`," & vbNewLine &
                      "    `Καθαρό`," & vbNewLine &
                      "    `Κωδ. Φ.Π.Α`," & vbNewLine &
                      "    `Φ.Π.Α (€)`," & vbNewLine &
                      "    `Καθαρό` + `Φ.Π.Α (€)` AS `Σύνολο`" & vbNewLine &
                      "FROM ( " & vbNewLine &
                      "    SELECT" & vbNewLine &
                      "        a58.nr01                                            AS `Κωδ.`," & vbNewLine &
                      "        IF(a57.p07 = 1, (a58.v107 - a58.v105a), a58.v107)   AS `Καθαρό`," & vbNewLine &
                      "        a58.v108                                            AS `Κωδ. Φ.Π.Α`," & vbNewLine &
                      "        a58.v105a                                           AS `Φ.Π.Α (€)`" & vbNewLine &
                      "    FROM [PEG_DB].a58" & vbNewLine &
                      "    LEFT JOIN [PEG_DB].a57 ON a58.p00  = a57.nr01           /* Παραγγελία */" & vbNewLine &
                      "    WHERE a58.p00 = '" & New_ID & "'" & vbNewLine &
                      "    ) AS `Table1`" & vbNewLine &
                      "ORDER BY `Κωδ.`"

            ' The old table is removed first because DataTableCollection.Add throws when a table
            ' with the same name already exists.
            If TMP_DataSet.Tables.Contains("A58_Merge") Then TMP_DataSet.Tables.Remove("A58_Merge")
            TMP_DataSet.Tables.Add(RETURN_TABLE(str_SQL, "A58_Merge"))


            ' Compute returns DBNull for a SUM over zero rows, and CDec of DBNull throws. An order
            ' with no lines would therefore end up in the Catch block.
            Dim Der_Prev_Kath As Decimal = CDec(TMP_DataSet.Tables("A58_Merge").Compute("SUM([Καθαρό])", ""))
            Dim Der_Prev_Fpa As Decimal = CDec(TMP_DataSet.Tables("A58_Merge").Compute("SUM([Φ.Π.Α (€)])", ""))
            ' These three sums are formatted with "F2" and US_Culture, so the decimal point is
            ' always a dot (1234.5 becomes "1234.50"). They are then written to p0100, p0105 and
            ' p0109 of the target order, together with the VAT columns from
            ' Fr_Construct_FPA_Values and the ERP text from GET_REM_For_ERP_Update.
            Dim Der_Prev_Syn As Decimal = CDec(TMP_DataSet.Tables("A58_Merge").Compute("SUM([Σύνολο])", ""))


            ' [5] Ενημέρωση A57 Παραγγελίας με νέες τιμές και FPA Πίνακα
            Call DATABASE_UPDATE("UPDATE [PEG_DB].A57 SET " & vbNewLine &
                                 "p0100  = '" & Der_Prev_Kath.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                 "p0105  = '" & Der_Prev_Fpa.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine &
                                 "p0109  = '" & Der_Prev_Syn.ToString("F2", US_Culture.NumberFormat) & "', " & vbNewLine & vbNewLine &
                                 Fr_Construct_FPA_Values(False) & vbNewLine &
                                 GET_REM_For_ERP_Update() &
                                 "WHERE nr01 = '" & New_ID & "'")

            ' [6] Ενημέρωση Σειράς Γραμμών της Παραγγελίας
            Dim r_Count As Integer = 1

            ' Lines are numbered 1..N into vd100 by line code, so the added line comes last.
            For Each REM_Row As DataRow In TMP_DataSet.Tables("A58_Merge").Rows
                ' Rows come in the query's ORDER BY `Κωδ.` order. For example, lines with codes
                ' 15, 22 and 40 get vd100 values 1, 2 and 3. Each row is written with its own
                ' UPDATE.
                Call DATABASE_UPDATE("UPDATE [PEG_DB].a58 SET vd100 = '" & r_Count.ToString() & "' WHERE nr01 = '" & REM_Row("Κωδ.").ToString & "'")
                r_Count += 1
            Next


            ' [7] Καθαρισμός
            If TMP_DataSet.Tables.Contains("A58_Merge") Then TMP_DataSet.Tables.Remove("A58_Merge")

        Catch ex As Exception
            ' The message includes ex.Message and, when present, the full text of the inner
            ' exception.
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (On_Merge_To_Other_Order)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' User control shown inside XtraDialog by Fr_Do_Merge. It lists the orders the current lines
    ''' may be merged into and exposes the chosen order's code through Selected_ID.
    ''' </summary>
    Public Class Pick_Existed_Order_Layout

        Inherits XtraUserControl

        Private ReadOnly Label_Shmeiwseis As New LabelControl With {.Text = "Οι Παραγγελίες που επιτρέπονται:"}
        ''' <summary>
        ''' The read-only note boxes list, as text, the same rules that the WHERE clause in the
        ''' constructor enforces.
        ''' </summary>
        Private ReadOnly TXT_Shmeiwseis_1 As New TextEdit With {.BackColor = Color.Beige, .Text = "1. Αφορούν τον ίδιο πελάτη και το ίδιο Υποκατάστημα", .ReadOnly = True}
        Private ReadOnly TXT_Shmeiwseis_2 As New TextEdit With {.BackColor = Color.Beige, .Text = "2. Έχουν ίδιο τύπο Παραστατικού και ίδιο Καθεστώς Φ.Π.Α", .ReadOnly = True}
        Private ReadOnly TXT_Shmeiwseis_3 As New TextEdit With {.BackColor = Color.Beige, .Text = "3. Οι τιμές ειδών σε όλα τα είδη είναι με ίδια κατάσταση Φ.Π.Α (Ναι/Όχι)", .ReadOnly = True}
        Private ReadOnly TXT_Shmeiwseis_4 As New TextEdit With {.BackColor = Color.Beige, .Text = "4. Έχουν μηδενική Έκπτωση Συνόλου, Κρατήσεις, Φόρους, Επιβαρύνσεις", .ReadOnly = True}
        Private ReadOnly TXT_Shmeiwseis_5 As New TextEdit With {.BackColor = Color.Beige, .Text = "5. Οι Καταστάσεις τους δηλώνουν ότι δεν είναι Τιμολογημένες ή Ακυρωμένες", .ReadOnly = True}
        Private ReadOnly LIST_Paraggelies As New ListBoxControl
        Private ReadOnly Label_Empty_1 As New LabelControl

        ''' <summary>
        ''' Builds the candidate query from the form's current values, loads it into TMP_DataSet,
        ''' binds the list to it and lays out the controls. It reads Rows(0) of "proepiloges" and
        ''' "stoixeia_syndromhs", so both tables need at least one row.
        ''' </summary>
        Public Sub New()

            ' [1] Εύρεση Τύπου Παραστατικού 
            Dim Typos_Paras As String = Syndromes_Ananewsh.TMP_DataSet.Tables("proepiloges").Rows(0).Item("Παραστατικό").ToString

            ' For the "Πίστωση" renewal type, the credit document type is used instead of the
            ' normal one.
            If Syndromes_Ananewsh.Combo_Typos_Ananewshs.Text = "Πίστωση" Then
                Typos_Paras = Syndromes_Ananewsh.TMP_DataSet.Tables("proepiloges").Rows(0).Item("Παραστατικό Πίστωσης").ToString
            End If


            ' [2] SQL Καταστάσεων Ενεργών Παραγγελιών
            Dim Actives As String = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(nr01) FROM [PEG_DB].a33 WHERE p03 = 0 AND p05 = 0 AND p05_1 = 0")


            ' [3] SQL Εύρεσης Παραγγελιών Προς Επιλογή
            Dim str_SQL As String = "SELECT
                    a57.nr01                                                                                                            AS `Κωδ.`,
                    CONCAT('Κωδ. ', LPAD(a57.nr01, 6, 0), '  //  Ημερομηνία: ', a57.p01, ' ', a57.p02, '  //  Κατάσταση: ', a33.p02)    AS `Περιγραφή`
                FROM [PEG_DB].a57
                LEFT JOIN [PEG_DB].a33 ON a57.p590 = a33.nr01    /* Καταστάσεις Παραγγελιών */
                WHERE a57.nr01 IS NOT NULL
                  AND a57.p03    = '" & MySqlHelper.EscapeString(Syndromes_Ananewsh.TXT_Pelaths_ID.Text) & "'                                                                     /* Να έχει ίδιο Πελάτη */
                  AND a57.p04    = '" & MySqlHelper.EscapeString(If(Syndromes_Ananewsh.TXT_Pelaths_Ypok_ID.Text = "-1", "0", Syndromes_Ananewsh.TXT_Pelaths_Ypok_ID.Text)) & "'   /* Να έχει ίδιο Υποκατάστημα Πελάτη */
                  AND a57.p05    = '" & MySqlHelper.EscapeString(Typos_Paras) & "'                                                                                           /* Να έχει ίδιο Τύπου Παραστατικού */
                  AND a57.p09    = '" & MySqlHelper.EscapeString(Syndromes_Ananewsh.TMP_DataSet.Tables("stoixeia_syndromhs").Rows(0).Item("Καθεστώς Φ.Π.Α").ToString) & "'        /* Να έχει ίδιο Καθεστώς Φ.Π.Α */
                  AND a57.p07    = '" & MySqlHelper.EscapeString(Syndromes_Ananewsh.TMP_DataSet.Tables("proepiloges").Rows(0).Item("Τιμές με Φ.Π.Α").ToString) & "'               /* Να έχουν Τιμές Ειδών είτε και τα 2 με ΦΠΑ είτε χωρίς */
                  AND a57.p0102  = '0'                                                                                                        /* Να έχει Έκπτωση Συνόλου = 0 */
                  AND a57.p0112  = '0'                                                                                                        /* Να έχει % Κρατήσεις = 0 */
                  AND a57.p0113  = '0'                                                                                                        /* Να έχει % Φόροι = 0 */
                  AND a57.p0108  = '0'                                                                                                        /* Να έχει Επιβαρύνσεις = 0 */

                  AND a57.p590 IN (" & Actives & ")                                                                                         /* Η κατάσταση να δηλώνει ενεργή Παραγγελία */
                GROUP BY a57.nr01
                ORDER BY a57.nr01 DESC"

            ' Candidates must match the customer and branch (a branch ID of -1 is searched as 0),
            ' the document type, the VAT regime and the prices-with-VAT flag. They must also have
            ' zero discount, withholdings, taxes and charges, and a status in Actives, which is
            ' the comma list of a33 codes whose p03, p05 and p05_1 are all 0. The table is rebuilt
            ' each time the control is created.
            If Syndromes_Ananewsh.TMP_DataSet.Tables.Contains("Pithanes_Paraggelies") Then Syndromes_Ananewsh.TMP_DataSet.Tables.Remove("Pithanes_Paraggelies")
            Syndromes_Ananewsh.TMP_DataSet.Tables.Add(RETURN_TABLE(str_SQL, "Pithanes_Paraggelies"))

            ' The list shows the description text, while SelectedValue returns the `Κωδ.` column
            ' that Selected_ID reads.
            LIST_Paraggelies.DisplayMember = "Περιγραφή"
            LIST_Paraggelies.ValueMember = "Κωδ."
            LIST_Paraggelies.DataSource = Syndromes_Ananewsh.TMP_DataSet.Tables("Pithanes_Paraggelies")

            ' [4] Layout
            Dim LAYOUT_Control As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

            ' Only the first note item shows its caption. The note boxes hide theirs so the list
            ' of rules looks like a single block.
            Call LAYOUT_Control.AddItem("Σημειώσεις: ", Label_Shmeiwseis)
            LAYOUT_Control.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_1).TextVisible = False
            LAYOUT_Control.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_2).TextVisible = False
            LAYOUT_Control.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_3).TextVisible = False
            LAYOUT_Control.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_4).TextVisible = False
            LAYOUT_Control.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_5).TextVisible = False
            Call LAYOUT_Control.AddItem(String.Empty, Label_Empty_1)
            Call LAYOUT_Control.AddItem(String.Empty, LIST_Paraggelies)

            LAYOUT_Control.Select()

            Controls.Add(LAYOUT_Control)

            ' Edit Form Size
            Height = 500
            Width = 700

            ' When the layout becomes visible, focus moves to the order list so the user can
            ' choose with the keyboard right away.
            AddHandler LAYOUT_Control.VisibleChanged, AddressOf LC_Visible
        End Sub

        Private Sub LIST_Serials_DoubleClick(sender As Object, e As EventArgs)

        End Sub


        ''' <summary>
        ''' Returns "" when nothing is selected, otherwise the selected order code as text. The
        ''' caller checks that it is numeric.
        ''' </summary>
        Public ReadOnly Property Selected_ID As String
            Get
                If LIST_Paraggelies.SelectedValue Is Nothing Then Return ""

                Return LIST_Paraggelies.SelectedValue.ToString
            End Get
        End Property

        Private Sub LC_Visible(sender As Object, e As EventArgs)
            LIST_Paraggelies.Select()
        End Sub
    End Class

#End Region

#End Region

    ''' <summary>
    ''' Saves each grid view's layout under the form name and the view name, then closes the form.
    ''' Views that are not BandedGridView make TryCast return Nothing. The resulting exception is
    ''' swallowed by the per-view Try, so that view is skipped while the others are still saved and
    ''' the form still closes.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click

        ' On Close, Save Grid Layouts
        For Each Layout_View As Object In Grid_List.ViewCollection

            Try
                Dim Stream As New System.IO.MemoryStream
                TryCast(Layout_View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(Stream)

                Call Save_Grid_Layout(Name, TryCast(Layout_View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, Stream.ToArray())
            Catch ex As Exception

            End Try

        Next

        Close()
    End Sub

End Class
