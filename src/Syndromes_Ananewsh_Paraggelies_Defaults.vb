' Edits the current user's default settings for order entry. On load it fills the lookup editors
' from several reference tables, then reads the user's settings row and, if there is exactly one,
' preselects each lookup from it. Every lookup table is kept in the shared TMP_DataSet under a
' fixed name. Each lookup's EditValueChanged handler copies the selected code into a matching text
' box. The store lookup drives the warehouse lookup, and OK either updates the user's row or
' inserts a new one, writing -1 for any lookup left empty.
Imports System.Data.OleDb
Imports System.Data
Imports System.Globalization

Imports DevExpress.Data.Linq
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors

Imports SelteVel_ERP_Manager.Mod_Functions

Public Class Syndromes_Ananewsh_Paraggelies_Defaults
    Private ReadOnly US_Culture As CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Holds every lookup table ("Parastatika", "Katastaseis", "Apothikes" and the rest) and the
    ''' user's settings row ("Proepiloges"), keyed by table name, so the handlers and the custom
    ''' cell painter can reach the rows bound to each editor.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' True when the user already has exactly one settings row. BTN_OK_Click then updates that row;
    ''' when False it inserts a new one.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Last_Inserted_ID As Integer = 0

    Private Sub Syndromes_Ananewsh_Paraggelies_Defaults_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Runs first so every lookup has its data source and value member before the saved
            ' codes are assigned below. An EditValue set on an unbound lookup would have no row to
            ' match.
            Call Fr_Load_Defaults()

            Dim strsql As String = "SELECT
                    nr01                    AS `Κωδ.`,
                    parastatiko             AS `Παραστατικό`,
                    parastatiko_pistwshs    AS `Παραστατικό Πίστωσης`,
                    times_me_fpa            AS `Τιμές με ΦΠΑ`,
                    tropos_eisprakshs       AS `Τρόπος Είσπραξης`,
                    katastash               AS `Κατάσταση`,
                    skopos_diakinhshs       AS `Σκοπός Διακίνησης`,
                    apo                     AS `Από`,
                    pros                    AS `Προς`,
                    oxhma                   AS `Όχημα`,
                    katasthma               AS `Κατάστημα`,
                    apothikh                AS `Αποθήκη`,
                    shmeiwseis              AS `Σημειώσεις`
                FROM [DEM_DB].m0_syndromes_paraggelies_settings
                WHERE peg_user = '" & EscapeSTR(MainForm.Username) & "' "
            ' DataSet.Tables.Add throws if a table with the same name already exists, so any
            ' earlier copy is dropped before the fresh query result is added. The same
            ' remove-then-add pattern is used for every lookup table.
            If TMP_DataSet.Tables.Contains("Proepiloges") Then TMP_DataSet.Tables.Remove("Proepiloges")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Proepiloges"))

            ' Zero rows leaves the form in insert mode with every editor blank. Exactly one row
            ' switches to edit mode and the saved values are loaded below.
            Do_Edit = If(TMP_DataSet.Tables("Proepiloges").Rows.Count = 1, True, False)
            ' Duplicate rows for one user cannot be told apart, so the form reports the problem
            ' and closes itself through the cancel button. Do_Edit is already False, so the next
            ' check also stops the load.
            If TMP_DataSet.Tables("Proepiloges").Rows.Count > 1 Then
                XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.BTN_Cancel.PerformClick()
            End If

            If Do_Edit = False Then Exit Sub

            Me.Text = "Επεξεργασία Ρυθμίσεων Χρήστη [" & MainForm.Fullname & "]"
            TXT_Kwdikos.Text = TMP_DataSet.Tables("Proepiloges").Rows(0)("Κωδ.").ToString
            ' -1 is the stored marker for "not chosen", the same marker BTN_OK_Click writes for an
            ' empty lookup, so such columns leave the editor empty. Other values go through CInt
            ' and back to text, e.g. a stored "07" becomes "7". A non-numeric stored value raises
            ' here and is handled by the Catch below. Assigning EditValue also fires the matching
            ' EditValueChanged handler, which fills the code text box.
            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Παραστατικό").ToString <> "-1" Then LUE_Parastatiko.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Παραστατικό")).ToString
            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Παραστατικό Πίστωσης").ToString <> "-1" Then LUE_Parastatiko_Pistwshs.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Παραστατικό Πίστωσης")).ToString
            ' Only the exact text "1" checks the box; any other stored value leaves it unchecked,
            ' mirroring the "1"/"0" written on save.
            CHK_Times_Me_FPA.Checked = If(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τιμές με ΦΠΑ").ToString = "1", True, False)

            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Τρόπος Είσπραξης").ToString <> "-1" Then LUE_Tropos_Eisprakshs.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Τρόπος Είσπραξης")).ToString
            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Κατάσταση").ToString <> "-1" Then LUE_Katastash.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Κατάσταση")).ToString
            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Σκοπός Διακίνησης").ToString <> "-1" Then LUE_Skopos_Diakinhshs.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Σκοπός Διακίνησης")).ToString
            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Από").ToString <> "-1" Then LUE_Apo.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Από")).ToString
            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Προς").ToString <> "-1" Then LUE_Pros.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Προς")).ToString
            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Όχημα").ToString <> "-1" Then LUE_Oxhma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Όχημα")).ToString
            ' The store must be set before the warehouse. Its change handler clears LUE_Apothikh
            ' and reloads the warehouse list for that store, so the warehouse code on the next
            ' line only finds a match after this runs.
            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Κατάστημα").ToString <> "-1" Then LUE_Katasthma.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Κατάστημα")).ToString
            If TMP_DataSet.Tables("Proepiloges").Rows(0)("Αποθήκη").ToString <> "-1" Then LUE_Apothikh.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Αποθήκη")).ToString

            MEMO_Shmeiwseis.Text = TMP_DataSet.Tables("Proepiloges").Rows(0)("Σημειώσεις").ToString
        Catch ex As Exception
            ' Any failure while loading shows the message with the inner exception text, if
            ' present, and closes the form through the cancel button.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Syndromes_Ananewsh_Paraggelies_Defaults_Load)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.BTN_Cancel.PerformClick()
        End Try
    End Sub

    ''' <summary>
    ''' Queries each reference table, binds it to its lookup with "Περιγραφή" shown and "Κωδ." as
    ''' the value, and sizes the popup columns. Widths are multiplied by MainForm.X_Ratio, e.g. a
    ''' ratio of 1.5 turns the 70-wide code column into 105. The warehouse lookup is not bound here
    ''' because its list depends on the chosen store. On error it only shows a message, so the load
    ''' goes on with whatever lookups were bound before the failure.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try
            Dim strsql As String = "SELECT
                    p01                     AS `Κωδ.`,
                    IF(p00='', '', p00)     AS `Λεκτικό`,
	    			p02                     AS `Περιγραφή`,
                    p02_1                   AS `Σχόλια`
                FROM [PEG_DB].a10
                WHERE ptax > -1
                ORDER BY ptax"
            If TMP_DataSet.Tables.Contains("Parastatika") Then TMP_DataSet.Tables.Remove("Parastatika")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Parastatika"))

            ' Both document lookups, normal and credit, share the same "Parastatika" table, so
            ' they always offer the same list, ordered by ptax and limited to rows with ptax above
            ' -1.
            LUE_Parastatiko.Properties.DisplayMember = "Περιγραφή"
            LUE_Parastatiko.Properties.ValueMember = "Κωδ."
            LUE_Parastatiko.Properties.DataSource = TMP_DataSet.Tables("Parastatika")

            ' PopulateColumns creates one popup column per field of the data source. It must run
            ' before the Columns("...") lookups below, which index those generated columns by
            ' their alias.
            LUE_Parastatiko.Properties.PopulateColumns()
            LUE_Parastatiko.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Parastatiko.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            LUE_Parastatiko.Properties.Columns("Λεκτικό").Width = 80 * MainForm.X_Ratio
            LUE_Parastatiko.Properties.Columns("Περιγραφή").Width = 300 * MainForm.X_Ratio
            LUE_Parastatiko.Properties.Columns("Σχόλια").Width = 270 * MainForm.X_Ratio

            '//
            LUE_Parastatiko_Pistwshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Parastatiko_Pistwshs.Properties.ValueMember = "Κωδ."
            LUE_Parastatiko_Pistwshs.Properties.DataSource = TMP_DataSet.Tables("Parastatika")

            LUE_Parastatiko_Pistwshs.Properties.PopulateColumns()
            LUE_Parastatiko_Pistwshs.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Parastatiko_Pistwshs.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            LUE_Parastatiko_Pistwshs.Properties.Columns("Λεκτικό").Width = 80 * MainForm.X_Ratio
            LUE_Parastatiko_Pistwshs.Properties.Columns("Περιγραφή").Width = 300 * MainForm.X_Ratio
            LUE_Parastatiko_Pistwshs.Properties.Columns("Σχόλια").Width = 270 * MainForm.X_Ratio

            strsql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].a14
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Tropoi_Eisprakshs") Then TMP_DataSet.Tables.Remove("Tropoi_Eisprakshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Tropoi_Eisprakshs"))

            LUE_Tropos_Eisprakshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Tropos_Eisprakshs.Properties.ValueMember = "Κωδ."
            LUE_Tropos_Eisprakshs.Properties.DataSource = TMP_DataSet.Tables("Tropoi_Eisprakshs")

            LUE_Tropos_Eisprakshs.Properties.PopulateColumns()
            LUE_Tropos_Eisprakshs.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '//
            strsql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p02                 AS `Περιγραφή`,
                    p101                AS `Χρώμα`
                FROM [PEG_DB].a33
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Katastaseis") Then TMP_DataSet.Tables.Remove("Katastaseis")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Katastaseis"))

            LUE_Katastash.Properties.DisplayMember = "Περιγραφή"
            LUE_Katastash.Properties.ValueMember = "Κωδ."
            LUE_Katastash.Properties.DataSource = TMP_DataSet.Tables("Katastaseis")

            LUE_Katastash.Properties.PopulateColumns()
            LUE_Katastash.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            ' The color column stays in the data table because LUE_Katastash_EditValueChanged and
            ' the CustomDrawCell handler read it. It is only hidden from the popup grid.
            LUE_Katastash.Properties.Columns("Χρώμα").Visible = False


            ' The three erpa13 lists differ only in their filter flag. Purposes of movement need
            ' p101 = 1, while the "from" and "to" lists both need p103 = 1 and so hold the same
            ' rows, each in its own table.
            strsql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].erpa13
                WHERE p101 = 1
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Skopoi_Diakinhshs") Then TMP_DataSet.Tables.Remove("Skopoi_Diakinhshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Skopoi_Diakinhshs"))

            LUE_Skopos_Diakinhshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Skopos_Diakinhshs.Properties.ValueMember = "Κωδ."
            LUE_Skopos_Diakinhshs.Properties.DataSource = TMP_DataSet.Tables("Skopoi_Diakinhshs")

            LUE_Skopos_Diakinhshs.Properties.PopulateColumns()
            LUE_Skopos_Diakinhshs.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '//
            strsql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].erpa13
                WHERE p103 = 1
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Apo") Then TMP_DataSet.Tables.Remove("Apo")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Apo"))

            LUE_Apo.Properties.DisplayMember = "Περιγραφή"
            LUE_Apo.Properties.ValueMember = "Κωδ."
            LUE_Apo.Properties.DataSource = TMP_DataSet.Tables("Apo")

            LUE_Apo.Properties.PopulateColumns()
            LUE_Apo.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '//
            strsql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].erpa13
                WHERE p103 = 1
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Pros") Then TMP_DataSet.Tables.Remove("Pros")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Pros"))

            LUE_Pros.Properties.DisplayMember = "Περιγραφή"
            LUE_Pros.Properties.ValueMember = "Κωδ."
            LUE_Pros.Properties.DataSource = TMP_DataSet.Tables("Pros")

            LUE_Pros.Properties.PopulateColumns()
            LUE_Pros.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '//
            strsql = "SELECT
                    nr01                                                                    AS `Κωδ.`,
	    			CONCAT(p01, IF(p02 <> '' AND p02 <> p01, CONCAT(' (', p02, ')'), ''))   AS `Περιγραφή`
                FROM [PEG_DB].a20
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Oxhmata") Then TMP_DataSet.Tables.Remove("Oxhmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Oxhmata"))

            LUE_Oxhma.Properties.DisplayMember = "Περιγραφή"
            LUE_Oxhma.Properties.ValueMember = "Κωδ."
            LUE_Oxhma.Properties.DataSource = TMP_DataSet.Tables("Oxhmata")

            LUE_Oxhma.Properties.PopulateColumns()
            LUE_Oxhma.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '//
            strsql = "SELECT
                    p01                                                                                                             AS `Κωδ.`,
	    			CONCAT(p02, IF(tit_line1 = '', '', CONCAT(' / ', tit_line1)), IF(tit_line2 = '', '', CONCAT(' / ', tit_line2))) AS `Περιγραφή`
                FROM [PEG_DB].t07
                ORDER BY p01"
            If TMP_DataSet.Tables.Contains("Katasthmata") Then TMP_DataSet.Tables.Remove("Katasthmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Katasthmata"))

            LUE_Katasthma.Properties.DisplayMember = "Περιγραφή"
            LUE_Katasthma.Properties.ValueMember = "Κωδ."
            LUE_Katasthma.Properties.DataSource = TMP_DataSet.Tables("Katasthmata")

            LUE_Katasthma.Properties.PopulateColumns()
            LUE_Katasthma.Properties.PopupFormMinSize = New Size(520 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Katasthma.Properties.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the ones after it copy the lookup's value member into the matching
    ''' read-only code box. They return early when the value is cleared to Nothing, so the box keeps
    ''' its last text in that case.
    ''' </summary>
    Private Sub LUE_Parastatiko_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Parastatiko.EditValueChanged
        Try
            If LUE_Parastatiko.EditValue Is Nothing Then Exit Sub

            TXT_Parastatiko_Kwd.Text = LUE_Parastatiko.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Parastatiko_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Parastatiko_Pistwshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Parastatiko_Pistwshs.EditValueChanged
        Try
            If LUE_Parastatiko_Pistwshs.EditValue Is Nothing Then Exit Sub

            TXT_Parastatiko_Pistwshs_Kwd.Text = LUE_Parastatiko_Pistwshs.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Parastatiko_Pistwshs_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Tropos_Eisprakshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tropos_Eisprakshs.EditValueChanged
        Try
            If LUE_Tropos_Eisprakshs.EditValue Is Nothing Then Exit Sub

            TXT_Tropos_Eisprakshs_kwd.Text = LUE_Tropos_Eisprakshs.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tropos_Eisprakshs_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Katastash_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Katastash.EditValueChanged
        Try
            If LUE_Katastash.EditValue Is Nothing Then Exit Sub

            TXT_Katastash_kwd.Text = LUE_Katastash.EditValue.ToString
            ' GetColumnValue reads the hidden color of the selected status row, and FromOle
            ' decodes it as an OLE color with red in the low byte. For example 255 gives pure red.
            ' The editor background then matches the color that row has in the popup.
            LUE_Katastash.Properties.Appearance.BackColor = ColorTranslator.FromOle(CInt(LUE_Katastash.GetColumnValue("Χρώμα")))
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Katastash_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Skopos_Diakinhshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Skopos_Diakinhshs.EditValueChanged
        Try
            If LUE_Skopos_Diakinhshs.EditValue Is Nothing Then Exit Sub

            TXT_Skopos_Diakinhshs_kwd.Text = LUE_Skopos_Diakinhshs.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Skopos_Diakinhshs_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Apo_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Apo.EditValueChanged
        Try
            If LUE_Apo.EditValue Is Nothing Then Exit Sub

            TXT_Apo_kwd.Text = LUE_Apo.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Apo_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Pros_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pros.EditValueChanged
        Try
            If LUE_Pros.EditValue Is Nothing Then Exit Sub

            TXT_Pros_kwd.Text = LUE_Pros.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Pros_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Oxhma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Oxhma.EditValueChanged
        Try
            If LUE_Oxhma.EditValue Is Nothing Then Exit Sub

            TXT_Oxhma_kwd.Text = LUE_Oxhma.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Oxhma_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Picking a store rebuilds the warehouse list from i16 rows whose t07p01 equals the store
    ''' code. This handler is what binds LUE_Apothikh at all, both when the user chooses a store and
    ''' when Load restores one.
    ''' </summary>
    Private Sub LUE_Katasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Katasthma.EditValueChanged
        Try
            If LUE_Katasthma.EditValue Is Nothing Then Exit Sub

            TXT_Katasthma_kwd.Text = LUE_Katasthma.EditValue.ToString

            ' The warehouse is cleared before the new list is bound, so a warehouse from the
            ' previous store cannot stay selected. Setting it to Nothing fires
            ' LUE_Apothikh_EditValueChanged, which returns at once.
            LUE_Apothikh.EditValue = Nothing
            LUE_Apothikh.Properties.DataSource = Nothing
            TXT_Apothikh_kwd.Text = ""

            Dim strsql As String = "SELECT
                    nr01 AS `ΜΚ`,
                    p00  AS `Κωδ.`,
                    p01  AS `Περιγραφή`
                FROM [PEG_DB].i16
                WHERE t07p01 = '" & EscapeSTR(LUE_Katasthma.EditValue.ToString) & "' 
                ORDER BY p01"
            If TMP_DataSet.Tables.Contains("Apothikes") Then TMP_DataSet.Tables.Remove("Apothikes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(strsql, "Apothikes"))

            LUE_Apothikh.Properties.DisplayMember = "Περιγραφή"
            ' The warehouse value member is p00 ("Κωδ."), not the row number nr01 ("ΜΚ"). So p00
            ' is what gets saved and later matched against the stored apothikh.
            LUE_Apothikh.Properties.ValueMember = "Κωδ."
            LUE_Apothikh.Properties.DataSource = TMP_DataSet.Tables("Apothikes")

            LUE_Apothikh.Properties.PopulateColumns()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Katasthma_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Apothikh_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Apothikh.EditValueChanged
        Try
            If LUE_Apothikh.EditValue Is Nothing Then Exit Sub
            ' The code box is filled only when exactly one i16 row has this warehouse code under
            ' the currently selected store. A code that is missing, or repeated within the store,
            ' leaves the box unchanged.
            If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [PEG_DB].i16 WHERE p00 = '" & EscapeSTR(LUE_Apothikh.EditValue.ToString) & "' AND t07p01 = '" & EscapeSTR(LUE_Katasthma.EditValue.ToString) & "'") <> 1 Then Exit Sub

            TXT_Apothikh_kwd.Text = LUE_Apothikh.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Apothikh_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Paints each status's description cell in that status's own color. It reads the row by
    ''' e.RowIndex directly from the "Katastaseis" table, so this relies on the popup rows being in
    ''' the same order as the table.
    ''' </summary>
    Private Sub LUE_Katastash_CustomDrawCell(sender As Object, e As DevExpress.XtraEditors.Popup.LookUpCustomDrawCellArgs) Handles LUE_Katastash.CustomDrawCell
        Try
            If e.Column.FieldName = "Περιγραφή" Then
                Dim backcolor As Integer = CInt(TMP_DataSet.Tables("Katastaseis").Rows(e.RowIndex)("Χρώμα"))
                e.Appearance.BackColor = ColorTranslator.FromOle(backcolor)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Dim fr As Boolean = True
        Try
            ' Every lookup except store and warehouse must have a value before saving. The store
            ' and warehouse are optional, so after this check they are the only fields that can
            ' reach the -1 branches below.
            If LUE_Parastatiko.EditValue Is Nothing OrElse LUE_Parastatiko_Pistwshs.EditValue Is Nothing OrElse LUE_Tropos_Eisprakshs.EditValue Is Nothing OrElse LUE_Katastash.EditValue Is Nothing OrElse LUE_Skopos_Diakinhshs.EditValue Is Nothing OrElse LUE_Apo.EditValue Is Nothing OrElse LUE_Pros.EditValue Is Nothing OrElse LUE_Oxhma.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει όλα τα απαραίτητα στοιχεία για την καταχώρηση παραγγελίας προς τιμολόγηση στον ΕΟΠΥΥ.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Case fr compares Do_Edit with True. An edit updates the row matched by the username;
            ' otherwise a new row is inserted for that username.
            Select Case Me.Do_Edit
                Case fr
                    ' Every text goes inside quotes, with -1 for an empty lookup and "1"/"0" for
                    ' the VAT checkbox. The notes pass through String_Limit with 250 and are then
                    ' escaped. The fragment from GET_REM_For_ERP_Update is placed after the
                    ' trailing comma and before WHERE, so it supplies the remaining assignments of
                    ' the SET list.
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes_paraggelies_settings SET 
parastatiko            = '" & If(LUE_Parastatiko.EditValue Is Nothing, "-1", LUE_Parastatiko.EditValue.ToString) & "', 
parastatiko_pistwshs   = '" & If(LUE_Parastatiko_Pistwshs.EditValue Is Nothing, "-1", LUE_Parastatiko_Pistwshs.EditValue.ToString) & "', 
times_me_fpa           = '" & If(CHK_Times_Me_FPA.Checked, "1", "0") & "', 
tropos_eisprakshs      = '" & If(LUE_Tropos_Eisprakshs.EditValue Is Nothing, "-1", LUE_Tropos_Eisprakshs.EditValue.ToString) & "', 
katastash              = '" & If(LUE_Katastash.EditValue Is Nothing, "-1", LUE_Katastash.EditValue.ToString) & "', 
skopos_diakinhshs      = '" & If(LUE_Skopos_Diakinhshs.EditValue Is Nothing, "-1", LUE_Skopos_Diakinhshs.EditValue.ToString) & "', 
apo                    = '" & If(LUE_Apo.EditValue Is Nothing, "-1", LUE_Apo.EditValue.ToString) & "', 
pros                   = '" & If(LUE_Pros.EditValue Is Nothing, "-1", LUE_Pros.EditValue.ToString) & "', 
oxhma                  = '" & If(LUE_Oxhma.EditValue Is Nothing, "-1", LUE_Oxhma.EditValue.ToString) & "', 
katasthma              = '" & If(LUE_Katasthma.EditValue Is Nothing, "-1", EscapeSTR(LUE_Katasthma.EditValue.ToString)) & "', 
apothikh               = '" & If(LUE_Apothikh.EditValue Is Nothing, "-1", EscapeSTR(LUE_Apothikh.EditValue.ToString)) & "', 
shmeiwseis             = '" & EscapeSTR(String_Limit(MEMO_Shmeiwseis.Text, 250)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE peg_user = '" & EscapeSTR(MainForm.Username) & "'")
                Case Else
                    ' The column list ends with the six rem fields, so GET_REM_For_ERP_Insert must
                    ' supply exactly those six values, in that order, to close the VALUES list.
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_syndromes_paraggelies_settings (
                        peg_user,
                        parastatiko, parastatiko_pistwshs, times_me_fpa, tropos_eisprakshs, katastash, skopos_diakinhshs, apo, pros, oxhma, katasthma, apothikh, shmeiwseis,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & If(LUE_Parastatiko.EditValue Is Nothing, "-1", LUE_Parastatiko.EditValue.ToString) & "', 
'" & If(LUE_Parastatiko_Pistwshs.EditValue Is Nothing, "-1", LUE_Parastatiko_Pistwshs.EditValue.ToString) & "', 
'" & If(CHK_Times_Me_FPA.Checked, "1", "0") & "', 
'" & If(LUE_Tropos_Eisprakshs.EditValue Is Nothing, "-1", LUE_Tropos_Eisprakshs.EditValue.ToString) & "', 
'" & If(LUE_Katastash.EditValue Is Nothing, "-1", LUE_Katastash.EditValue.ToString) & "', 
'" & If(LUE_Skopos_Diakinhshs.EditValue Is Nothing, "-1", LUE_Skopos_Diakinhshs.EditValue.ToString) & "', 
'" & If(LUE_Apo.EditValue Is Nothing, "-1", LUE_Apo.EditValue.ToString) & "', 
'" & If(LUE_Pros.EditValue Is Nothing, "-1", LUE_Pros.EditValue.ToString) & "', 
'" & If(LUE_Oxhma.EditValue Is Nothing, "-1", LUE_Oxhma.EditValue.ToString) & "', 
'" & If(LUE_Katasthma.EditValue Is Nothing, "-1", EscapeSTR(LUE_Katasthma.EditValue.ToString)) & "', 
'" & If(LUE_Apothikh.EditValue Is Nothing, "-1", EscapeSTR(LUE_Apothikh.EditValue.ToString)) & "', 
'" & EscapeSTR(String_Limit(MEMO_Shmeiwseis.Text, 250)) & "', 
" & GET_REM_For_ERP_Insert() & ")")
            End Select

            ' Setting DialogResult closes a modally shown form and reports success to the caller.
            ' It is reached only if the database call did not throw.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message() & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On failure the form stays open with the user's entries intact, so the save can be
            ' retried.
            Exit Sub
        End Try
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        ' Closing the form without changing DialogResult. Load also uses this button to close the
        ' form on errors.
        Me.Close()
    End Sub

    Private Sub Syndromes_Ananewsh_Paraggelies_Defaults_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed as it closes, so a caller cannot read its fields, such as Do_Edit,
        ' after it has closed.
        Me.Dispose()
    End Sub
End Class
