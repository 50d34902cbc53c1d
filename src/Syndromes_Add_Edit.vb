' Implements an add/edit dialog for one row of m0_syndromes. On load it fills the LUE_Pelaths and
' LUE_Yphresies lookups from the database into named tables of TMP_DataSet. When Do_Edit is set,
' it then reads the row with nr01 = Do_Edit_ID and pushes its values into the controls. Choosing a
' customer rebinds LUE_Ypokatasthma to that customer's a71 rows plus a fixed -1 entry, and
' choosing a service copies the linked i00 item's details and prices into the form. BTN_OK
' validates the input, asks about zero prices and duplicates, then runs an UPDATE or an INSERT and
' keeps the new key in Last_Inserted_ID.
Imports System.Globalization
Imports DevExpress.Office.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup

Public Class Syndromes_Add_Edit

    ''' <summary>
    ''' Fixed en-US number format, so prices written into SQL always use '.' as the decimal
    ''' separator, whatever the machine's culture is.
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Holds every query result of the form as a table named for its purpose (Lista_Yphresiwn,
    ''' Lista_Pelatwn, Syndromh_Load and others); the lookups bind directly to these tables.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New System.Data.DataSet()

    ''' <summary>
    ''' Read in Load and BTN_OK to choose between editing an existing row and inserting a new one,
    ''' so the caller must set it before the form is shown.
    ''' </summary>
    Public Do_Edit As Boolean
    ''' <summary>
    ''' nr01 of the row to edit; used in the load query, the title, TXT_Kwdikos and the UPDATE's
    ''' WHERE clause.
    ''' </summary>
    Public Do_Edit_ID As Integer

    ''' <summary>
    ''' Set only after a successful INSERT from the value returned by SELECT LAST_INSERT_ID(); it
    ''' stays 0 in edit mode or when the dialog is cancelled.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0

    Private Sub Syndromes_Add_Edit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' Both lists must be bound before Fr_Load_Defaults, because PopulateColumns creates
            ' the columns whose widths it sets, and before the edit values are assigned, because
            ' the key checks search these lists.
            Fr_Load_List_Yphresiwn()
            Fr_Load_List_Pelatwn()
            Fr_Load_Defaults()

            If Do_Edit = True Then

                ' Load from database
                CHK_Mono_Energes_Yphresies.Enabled = False
                LUE_Yphresies.ReadOnly = True

                Dim tmp_query As String = "SELECT
                        m0_syndromes.nr01_pelath                                AS `ID Πελάτη`,
                        m0_syndromes.nr01_ypokatasthmatos                       AS `ID Υποκαταστήματος`,
                        m0_syndromes.nr01_yphresias                             AS `ID Υπηρεσίας`,
                        m0_syndromes.Sxolia                                     AS `Σχόλια`,
                        IF(IFNULL(m0_syndromes.Energh, '0') = '0', '0', '1')    AS `Ενεργή`,
                        CAST(m0_syndromes.Timh_Agoras AS DECIMAL(7,2))          AS `Τιμή Αγοράς`,
                        CAST(m0_syndromes.Timh_Pwlhshs AS DECIMAL(7,2))         AS `Τιμή Πώλησης`,
                        Schedule_Enabled                                        AS `Ενεργός Προγραμματισμός Έναρξης`,
                        IF(Schedule_Enabled = True, Schedule_Date, '')    AS `Ημερομηνία Προγραμματισμένης Έναρξης`
                    FROM [DEM_DB].m0_syndromes
                    WHERE m0_syndromes.nr01 = '" & Do_Edit_ID & "' "

                ' DataSet.Tables.Add throws when a table of the same name already exists, so any
                ' earlier copy is removed first; the same remove-then-add pattern is used for
                ' every table.
                If TMP_DataSet.Tables.Contains("Syndromh_Load") Then TMP_DataSet.Tables.Remove("Syndromh_Load")
                TMP_DataSet.Tables.Add(RETURN_TABLE(tmp_query, "Syndromh_Load"))

                ' Any count other than one, including zero, aborts the edit and closes the form
                ' through the cancel button.
                If TMP_DataSet.Tables("Syndromh_Load").Rows.Count <> 1 Then
                    XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    BTN_Cancel.PerformClick()
                    Exit Sub
                End If

                Text = "Επεξεργασία Συνδρομής [" & Do_Edit_ID.ToString() & "]"

                ' TXT_Kwdikos also feeds the duplicate check in BTN_OK, which excludes this nr01
                ' from the count.
                TXT_Kwdikos.Text = Do_Edit_ID.ToString()

                ' GetDataSourceRowByKeyValue returns Nothing when the stored id is not among the
                ' bound rows, for example when the list is filtered, so the message is shown and
                ' the lookup stays empty instead of holding an unmatched key.
                If LUE_Pelaths.Properties.GetDataSourceRowByKeyValue(CType(TMP_DataSet.Tables("Syndromh_Load").Rows(0)("ID Πελάτη"), ULong)) Is Nothing Then
                    XtraMessageBox.Show("Ο επιλεγμένος πελάτης δεν βρέθηκε", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' Setting EditValue raises LUE_Pelaths_EditValueChanged, which resets the
                    ' branch to "-1" and rebinds LUE_Ypokatasthma to this customer's branches. For
                    ' that reason the stored branch can only be assigned afterwards, on the next
                    ' line.
                    LUE_Pelaths.EditValue = CType(TMP_DataSet.Tables("Syndromh_Load").Rows(0)("ID Πελάτη"), ULong)
                    LUE_Ypokatasthma.EditValue = TMP_DataSet.Tables("Syndromh_Load").Rows(0)("ID Υποκαταστήματος").ToString()
                End If

                If LUE_Yphresies.Properties.GetDataSourceRowByKeyValue(CType(TMP_DataSet.Tables("Syndromh_Load").Rows(0)("ID Υπηρεσίας"), ULong)) Is Nothing Then
                    XtraMessageBox.Show("Η επιλεγμένη υπηρεσία δεν βρέθηκε", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' This raises LUE_Yphresies_EditValueChanged, which loads the item prices and
                    ' sets CHK_Katakermatismos; the stored prices below must come after it or they
                    ' would be overwritten by the item's current prices.
                    LUE_Yphresies.EditValue = CType(TMP_DataSet.Tables("Syndromh_Load").Rows(0)("ID Υπηρεσίας"), ULong)
                End If

                Memo_Sxolia.EditValue = TMP_DataSet.Tables("Syndromh_Load").Rows(0)("Σχόλια").ToString()

                ' The query returns an empty string for the date when scheduling is off, so CDate
                ' is only reached when the flag is set.
                CHK_Schedule_Start.Checked = CBool(TMP_DataSet.Tables("Syndromh_Load").Rows(0)("Ενεργός Προγραμματισμός Έναρξης"))
                If CHK_Schedule_Start.Checked Then
                    DT_Schedule_Start.DateTime = CDate(TMP_DataSet.Tables("Syndromh_Load").Rows(0)("Ημερομηνία Προγραμματισμένης Έναρξης"))
                End If

                ' The query normalises Energh to the strings '0' or '1' (NULL becomes '0'); VB
                ' converts "1" to True and "0" to False.
                Chk_Enabled.Checked = CType(TMP_DataSet.Tables("Syndromh_Load").Rows(0)("Ενεργή"), Boolean)
                ' CHK_Katakermatismos was just set by the service handler; when it is checked, the
                ' purchase price is forced to 0 and the stored value is ignored.
                Spin_Timh_Agoras.EditValue = If(CHK_Katakermatismos.Checked, 0, CDbl(TMP_DataSet.Tables("Syndromh_Load").Rows(0)("Τιμή Αγοράς")))
                Spin_Timh_Pwlhshs.EditValue = CDbl(TMP_DataSet.Tables("Syndromh_Load").Rows(0)("Τιμή Πώλησης"))

            Else

                ' Setting these raises their CheckedChanged handlers, which reload both lists with
                ' only enabled services and active customers.
                CHK_Mono_Energes_Yphresies.Checked = True
                CHK_Mono_Energoi_Pelates.Checked = True

            End If
        Catch ex As Exception
            ' Any failure during load is reported, and then the form is abandoned through the
            ' cancel button.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Syndromes_Add_Edit_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
        End Try
    End Sub

    ' Load the default values
    Private Sub Fr_Load_Defaults()
        Try

            ' Set Minimum size
            LUE_Yphresies.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 300 * MainForm.Y_Ratio)
            ' Column names are the aliases from Fr_Load_List_Yphresiwn; all widths are scaled by
            ' MainForm.X_Ratio, for example 90 becomes 135 at a ratio of 1.5.
            LUE_Yphresies.Properties.Columns("Κωδικός").Width = 15 * MainForm.X_Ratio
            LUE_Yphresies.Properties.Columns("Ενεργή").Width = 10 * MainForm.X_Ratio
            LUE_Yphresies.Properties.Columns("Περιγραφή").Width = 90 * MainForm.X_Ratio

            ' Set Minimum size
            LUE_Pelaths.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 300 * MainForm.Y_Ratio)
            ' The widths apply to the columns made by PopulateColumns in Fr_Load_List_Pelatwn; a
            ' later reload from the checkbox recreates those columns.
            LUE_Pelaths.Properties.Columns("Κωδικός").Width = 10 * MainForm.X_Ratio
            LUE_Pelaths.Properties.Columns("Ενεργός").Width = 10 * MainForm.X_Ratio
            LUE_Pelaths.Properties.Columns("Επωνυμία").Width = 85 * MainForm.X_Ratio


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Load the list of Yphresies
    Private Sub Fr_Load_List_Yphresiwn()
        ' The WHERE clause is added only while CHK_Mono_Energes_Yphresies is checked; ORDER BY
        ' Enabled DESC puts enabled services before disabled ones, each group sorted by perigrafh.
        Dim tmp_query As String = "SELECT
                nr01                                        AS `Κωδικός`,
                IF(Enabled = '1', 'Ναι', 'Όχι')             AS `Ενεργή`,
				perigrafh                                   AS `Περιγραφή`
            FROM [DEM_DB].m0_syndromes_yphresies
" & If(CHK_Mono_Energes_Yphresies.Checked = True, "WHERE Enabled = True", "") & "
ORDER BY Enabled DESC, perigrafh ASC"

        If TMP_DataSet.Tables.Contains("Lista_Yphresiwn") Then TMP_DataSet.Tables.Remove("Lista_Yphresiwn")
        TMP_DataSet.Tables.Add(RETURN_TABLE(tmp_query, "Lista_Yphresiwn"))

        ' Κωδικός (nr01) is the key stored in EditValue and later written to nr01_yphresias;
        ' Περιγραφή is the text shown in the edit box.
        LUE_Yphresies.Properties.DisplayMember = "Περιγραφή"
        LUE_Yphresies.Properties.ValueMember = "Κωδικός"
        LUE_Yphresies.Properties.DataSource = TMP_DataSet.Tables("Lista_Yphresiwn")
        LUE_Yphresies.Properties.PopulateColumns()
    End Sub

    ' Load the list of Pelates
    Private Sub Fr_Load_List_Pelatwn()
        ' A customer counts as active when p0400 is 0, shown as 'Ναι'. The display text appends
        ' the code, so p19 "ABC" with nr01 42 shows "ABC [Κωδ.42]".
        Dim tmp_query As String = "SELECT
                nr01                                AS `Κωδικός`,
                IF(p0400 = '0', 'Ναι', 'Όχι')       AS `Ενεργός`,
				CONCAT(p19, ' [Κωδ.', nr01, ']')    AS `Επωνυμία`
            FROM [PEG_DB].a01
" & If(CHK_Mono_Energoi_Pelates.Checked = True, "WHERE p0400 = False", "") & "
ORDER BY p0400 ASC, p19 ASC"
        ' The filter keeps only p0400 = False rows when CHK_Mono_Energoi_Pelates is checked;
        ' without it, ORDER BY p0400 ASC still lists active customers first.
        If TMP_DataSet.Tables.Contains("Lista_Pelatwn") Then TMP_DataSet.Tables.Remove("Lista_Pelatwn")
        TMP_DataSet.Tables.Add(RETURN_TABLE(tmp_query, "Lista_Pelatwn"))

        LUE_Pelaths.Properties.DisplayMember = "Επωνυμία"
        LUE_Pelaths.Properties.ValueMember = "Κωδικός"
        LUE_Pelaths.Properties.DataSource = TMP_DataSet.Tables("Lista_Pelatwn")
        LUE_Pelaths.Properties.PopulateColumns()
    End Sub

    ''' <summary>
    ''' Rebinds the service list with or without the enabled-only filter.
    ''' </summary>
    Private Sub CHK_Mono_Energes_Yphresies_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Mono_Energes_Yphresies.CheckedChanged
        Fr_Load_List_Yphresiwn()
    End Sub

    ''' <summary>
    ''' Rebinds the customer list with or without the active-only filter.
    ''' </summary>
    Private Sub CHK_Mono_Energoi_Pelates_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Mono_Energoi_Pelates.CheckedChanged
        Fr_Load_List_Pelatwn()
    End Sub

    Private Sub LUE_Pelaths_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pelaths.EditValueChanged
        Try
            ' Clearing the lookup leaves TXT_Kwd_Pelath and the branch list as they were.
            If LUE_Pelaths.EditValue Is Nothing Then Exit Sub

            TXT_Kwd_Pelath.Text = LUE_Pelaths.EditValue.ToString()

            ' Reads the 'Ενεργός' display text of the selected row; 'Όχι' marks the code box red
            ' with a tooltip and shows an information message, but the selection is still allowed.
            If LUE_Pelaths.GetColumnValue("Ενεργός").ToString = "Όχι" Then
                TXT_Kwd_Pelath.BackColor = Color.Red
                TXT_Kwd_Pelath.ToolTip = "Ο επιλεγμένος πελάτης είναι ανενεργός"

                XtraMessageBox.Show(Me, "Ο επιλεγμένος πελάτης είναι ανενεργός.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                TXT_Kwd_Pelath.BackColor = Color.FromArgb(255, 240, 240, 240)
                TXT_Kwd_Pelath.ToolTip = ""
            End If

            ' Load Ypokatasthma Pelath
            LUE_Ypokatasthma.EditValue = "-1"
            If LUE_Pelaths.EditValue IsNot Nothing AndAlso IsNumeric(LUE_Pelaths.EditValue) Then
                ' The UNION puts a fixed row with key -1 in front of the customer's a71 rows
                ' (matched on p601). Ordering by Κωδ. keeps it first, and p605, when not empty, is
                ' added in brackets: p603 "Main St", p605 "Shop" gives "Main St (Shop)".
                Dim tmp_query_ypokatsathma As String = "SELECT
                        -1                                                      AS `Κωδ.`,
	            		'Κεντρικό'                                              AS `Στοιχεία`
                    UNION SELECT 
                        nr01                                                    AS `Κωδ.`,
	            		CONCAT(p603, IF(p605='', '', CONCAT(' (', p605, ')')))  AS `Στοιχεία`
                    FROM [PEG_DB].a71
                    WHERE p601 = '" & LUE_Pelaths.EditValue.ToString & "'
                    ORDER BY `Κωδ.`"

                If TMP_DataSet.Tables.Contains("Ypokatasthmata_Pelatwn") Then TMP_DataSet.Tables.Remove("Ypokatasthmata_Pelatwn")
                TMP_DataSet.Tables.Add(RETURN_TABLE(tmp_query_ypokatsathma, "Ypokatasthmata_Pelatwn"))

                LUE_Ypokatasthma.Properties.DisplayMember = "Στοιχεία"
                LUE_Ypokatasthma.Properties.ValueMember = "Κωδ."
                LUE_Ypokatasthma.Properties.DataSource = TMP_DataSet.Tables("Ypokatasthmata_Pelatwn")
                LUE_Ypokatasthma.Properties.PopulateColumns()
                LUE_Ypokatasthma.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Pelaths_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Ypokatasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Ypokatasthma.EditValueChanged
        Try
            ' TXT_Ypokatasthma_Kwd is the value BTN_OK writes to nr01_ypokatasthmatos; a cleared
            ' lookup maps to "-1", the same key as the fixed first row.
            If LUE_Ypokatasthma.EditValue IsNot Nothing Then
                TXT_Ypokatasthma_Kwd.Text = LUE_Ypokatasthma.EditValue.ToString
            Else
                TXT_Ypokatasthma_Kwd.Text = "-1"
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Ypokatasthma_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Yphresies_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Yphresies.EditValueChanged
        Try
            ' Stops both when the lookup is cleared and when its value is an empty string.
            If LUE_Yphresies.EditValue Is Nothing OrElse LUE_Yphresies.EditValue.ToString = "" Then Exit Sub

            TXT_Kwd_Yphresias.Text = LUE_Yphresies.EditValue.ToString()

            ' The LEFT JOIN still returns the service row when it has no linked i00 item, with the
            ' item columns NULL. When no service row matches, Rows(0) throws and the Catch reports
            ' it.
            Dim tmp_query As String = "SELECT
                    i00.pno                         AS `Κωδικός Είδους`,
                    i00.name                        AS `Είδος Αποθήκης`,
                    CAST(i00.timh1 AS DECIMAL(7,2)) AS `Τιμή Αγοράς`,
                    CAST(i00.timh3 AS DECIMAL(7,2)) AS `Τιμή Πώλησης`,
                    Periodos_Pos                    As `Ποσότητα Πέριόδου`,
                    Periodos_Type                   AS `Περιοδικότητα`,
                    katakermatismos_enabled         AS `Κατακερματισμός`
                FROM [DEM_DB].m0_syndromes_yphresies
                LEFT JOIN [PEG_DB].i00 ON m0_syndromes_yphresies.nr01_i00 = i00.nr01
                WHERE m0_syndromes_yphresies.nr01 = '" & LUE_Yphresies.EditValue.ToString & "'"

            If TMP_DataSet.Tables.Contains("Times_Yphresias_Eidous") Then TMP_DataSet.Tables.Remove("Times_Yphresias_Eidous")
            TMP_DataSet.Tables.Add(RETURN_TABLE(tmp_query, "Times_Yphresias_Eidous"))

            TXT_Kwd_Eidous.EditValue = TMP_DataSet.Tables("Times_Yphresias_Eidous").Rows(0)("Κωδικός Είδους").ToString
            TXT_Eidos_Apothikhs.EditValue = TMP_DataSet.Tables("Times_Yphresias_Eidous").Rows(0)("Είδος Αποθήκης").ToString
            ' Selecting a service always replaces both prices with the item's timh1 and timh3; in
            ' edit mode Load restores the stored prices afterwards.
            Spin_Timh_Agoras.EditValue = CDbl(TMP_DataSet.Tables("Times_Yphresias_Eidous").Rows(0)("Τιμή Αγοράς"))
            Spin_Timh_Pwlhshs.EditValue = CDbl(TMP_DataSet.Tables("Times_Yphresias_Eidous").Rows(0)("Τιμή Πώλησης"))
            TXT_Posothta_Periodou.EditValue = TMP_DataSet.Tables("Times_Yphresias_Eidous").Rows(0)("Ποσότητα Πέριόδου").ToString
            TXT_Periodikothta.EditValue = TMP_DataSet.Tables("Times_Yphresias_Eidous").Rows(0)("Περιοδικότητα").ToString
            ' With katakermatismos_enabled set, the purchase price is locked at 0 and cannot be
            ' refreshed; BTN_OK then skips its zero-purchase-price question.
            If CBool(TMP_DataSet.Tables("Times_Yphresias_Eidous").Rows(0)("Κατακερματισμός")) Then
                CHK_Katakermatismos.Checked = True
                Spin_Timh_Agoras.ReadOnly = True
                Spin_Timh_Agoras.Value = 0
                BTN_Refresh_Timh_Agoras.Enabled = False
            Else
                CHK_Katakermatismos.Checked = False
                Spin_Timh_Agoras.ReadOnly = False
                BTN_Refresh_Timh_Agoras.Enabled = True
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Eidh_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CHK_Schedule_Start_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Schedule_Start.CheckedChanged
        ' A cleared date is still written by BTN_OK, but Schedule_Enabled = '0' makes Load ignore
        ' it.
        DT_Schedule_Start.Enabled = CHK_Schedule_Start.Checked
        If CHK_Schedule_Start.Checked = False Then DT_Schedule_Start.Text = ""
    End Sub

    ' Set Conditional Formating Based on the ''X'' state
    Private Sub LUE_Pelaths_CustomDrawCell(sender As Object, e As LookUpCustomDrawCellArgs) Handles LUE_Pelaths.CustomDrawCell
        ' Colouring is skipped on the selected row so the selection highlight stays visible;
        ' captions are the query aliases, because PopulateColumns names the columns after the
        ' fields.
        If e.IsRowSelected = False Then
            If e.Column.Caption = "Ενεργός" AndAlso e.DisplayText = "Όχι" Then
                e.Appearance.BackColor = Color.Red
            End If
        End If
    End Sub

    ' Set Conditional Formating Based on the ''X'' state
    Private Sub LUE_Yphresies_CustomDrawCell(sender As Object, e As LookUpCustomDrawCellArgs) Handles LUE_Yphresies.CustomDrawCell
        ' Same rule as the customer list: not-enabled rows get a red cell in the 'Ενεργή' column,
        ' and a 'Ναι' in 'Επιτρέπει Ποσότητες' gets light green.
        If e.IsRowSelected = False Then
            If e.Column.Caption = "Ενεργή" AndAlso e.DisplayText = "Όχι" Then
                e.Appearance.BackColor = Color.Red
            End If
            If e.Column.Caption = "Επιτρέπει Ποσότητες" AndAlso e.DisplayText = "Ναι" Then
                e.Appearance.BackColor = Color.LightGreen
            End If
        End If
    End Sub

    Private Sub BTN_Refresh_Timh_Agoras_Click(sender As Object, e As EventArgs) Handles BTN_Refresh_Timh_Agoras.Click
        Try
            If LUE_Yphresies.EditValue Is Nothing OrElse LUE_Yphresies.EditValue.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει υπηρεσία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Reads i00.p610 for the linked item, whereas selecting a service fills the purchase
            ' price from timh1.
            Dim tmp_query As String = "SELECT
                    CAST(i00.p610 AS DECIMAL(7,2))      AS `Τιμή Αγοράς`
                FROM [DEM_DB].m0_syndromes_yphresies
                LEFT JOIN [PEG_DB].i00 ON m0_syndromes_yphresies.nr01_i00 = i00.nr01
                WHERE m0_syndromes_yphresies.nr01 = '" & LUE_Yphresies.EditValue.ToString & "'"

            Dim tmp_val As String = RETURN_SINGLE_VALUE(tmp_query)
            ' Any non-numeric result, such as an empty value when the service has no item, sets
            ' the price to 0.
            Spin_Timh_Agoras.EditValue = If(IsNumeric(tmp_val), CDbl(tmp_val), 0)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_Timh_Agoras_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Refresh_Timh_Pwlhshs_Click(sender As Object, e As EventArgs) Handles BTN_Refresh_Timh_Pwlhshs.Click
        Try
            If LUE_Yphresies.EditValue Is Nothing OrElse LUE_Yphresies.EditValue.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει υπηρεσία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Reads the same timh3 column used when the service is selected, so this restores the
            ' item's current sale price over a stored or typed one.
            Dim tmp_query As String = "SELECT
                    CAST(i00.timh3 AS DECIMAL(7,2))      AS `Τιμή Πώλησης`
                FROM [DEM_DB].m0_syndromes_yphresies
                LEFT JOIN [PEG_DB].i00 ON m0_syndromes_yphresies.nr01_i00 = i00.nr01
                WHERE m0_syndromes_yphresies.nr01 = '" & LUE_Yphresies.EditValue.ToString & "'"

            Dim tmp_val As String = RETURN_SINGLE_VALUE(tmp_query)
            ' A non-numeric result sets the sale price to 0.
            Spin_Timh_Pwlhshs.EditValue = If(IsNumeric(tmp_val), CDbl(tmp_val), 0)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_Timh_Pwlhshs_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try

            ' The access check runs only when editing an existing row; inserts are not checked
            ' here.
            If Do_Edit = True Then
                ' Check user access
                If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Διαχείριση Συνδρομής -> Καταχώρηση") = False Then
                    XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' Empty Fields
            If ((LUE_Pelaths.EditValue Is Nothing Or LUE_Pelaths.Text.ToString = "")) Or ((LUE_Yphresies.EditValue Is Nothing Or LUE_Yphresies.Text.ToString = "")) Then
                XtraMessageBox.Show("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Empty Fields
            If CHK_Katakermatismos.Checked = False And CDbl(Spin_Timh_Agoras.Value) = 0 Then
                If XtraMessageBox.Show("Δεν έχετε ορίσει τιμή αγοράς. Θέλετε να γίνει αποθήκευση με μηδενική τιμή αγοράς ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            ' Empty Fields
            If CDbl(Spin_Timh_Pwlhshs.Value) = 0 Then
                If XtraMessageBox.Show("Δεν έχετε ορίσει τιμή πώλησης. Θέλετε να γίνει αποθήκευση με μηδενική τιμή πώλησης ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            If CHK_Schedule_Start.Checked Then
                If Not IsDate(DT_Schedule_Start.EditValue) Then
                    XtraMessageBox.Show("Δεν έχετε ορίσει ημερομηνία για την προγραμματισμένα έναρξη.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' Check if this syndromh already exists (except if it is editing...)
            Dim tmp_query As String = "SELECT
                    COUNT(nr01)
                FROM [DEM_DB].m0_syndromes
                WHERE nr01_pelath          = '" & LUE_Pelaths.EditValue.ToString & "'
                  AND nr01_ypokatasthmatos = '" & TXT_Ypokatasthma_Kwd.Text & "'
                  AND nr01_yphresias       = '" & LUE_Yphresies.EditValue.ToString & "'
                  AND nr01 <> '" & If(IsNumeric(TXT_Kwdikos.Text), TXT_Kwdikos.Text, "0") & "'"
            ' A duplicate only triggers a question; answering Yes saves anyway.
            If RETURN_SINGLE_VALUE_LONG(tmp_query) > 0 Then
                If XtraMessageBox.Show("Η υπηρεσία που επιλέξατε υπάρχει και σε άλλη συνδρομή του πελάτη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            Select Case Do_Edit
                Case True
                    ' Prices are written with "F2" and US_Culture, so 12.5 becomes '12.50'.
                    ' Comments are cut to 1000 characters and passed through EscapeSTR, and
                    ' GET_REM_For_ERP_Update must supply the rest of the SET list that ends before
                    ' WHERE.
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes SET 
Energh               = '" & If(Chk_Enabled.Checked = True, "1", "0") & "', 
nr01_pelath          = '" & LUE_Pelaths.EditValue.ToString & "', 
nr01_ypokatasthmatos = '" & TXT_Ypokatasthma_Kwd.Text & "', 
nr01_Yphresias       = '" & LUE_Yphresies.EditValue.ToString & "', 
Sxolia               = '" & EscapeSTR(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
Timh_Agoras          = '" & CDbl(Spin_Timh_Agoras.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
Timh_Pwlhshs         = '" & CDbl(Spin_Timh_Pwlhshs.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
Schedule_Enabled     = '" & If(CHK_Schedule_Start.Checked = True, "1", "0") & "', 
Schedule_Date        = '" & DT_Schedule_Start.DateTime.ToString("yyyy-MM-dd") & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
                Case False
                    ' The column list ends with six rem* columns whose values come from
                    ' GET_REM_For_ERP_Insert. The trailing SELECT LAST_INSERT_ID() lets
                    ' DATABASE_UPDATE_RETURN_LAST_ID return the new nr01.
                    Dim tmp_SQL_Query As String = "INSERT INTO [DEM_DB].m0_syndromes (
                        Energh, nr01_pelath, nr01_ypokatasthmatos, nr01_Yphresias, Sxolia, Timh_Agoras, Timh_Pwlhshs, Schedule_Enabled, Schedule_Date,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & If(Chk_Enabled.Checked = True, "1", "0") & "', 
'" & LUE_Pelaths.EditValue.ToString & "', 
'" & TXT_Ypokatasthma_Kwd.Text.ToString & "', 
'" & LUE_Yphresies.EditValue.ToString & "', 
'" & EscapeSTR(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
'" & CDbl(Spin_Timh_Agoras.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(Spin_Timh_Pwlhshs.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & If(CHK_Schedule_Start.Checked = True, "1", "0") & "', 
'" & DT_Schedule_Start.DateTime.ToString("yyyy-MM-dd") & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(tmp_SQL_Query)
            End Select

            ' Setting DialogResult closes a modal form; it is reached only when the save raised no
            ' exception, so the caller can read Last_Inserted_ID after OK.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without saving; Load reaches it through BTN_Cancel.PerformClick when the row cannot
    ''' be loaded.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

End Class
