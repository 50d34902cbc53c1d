' Sets up the invoicing form when it opens: it wires the grid's editors, sets a default date
' range, fills two lookup lists (document types and stores), and then loads the current user's
' default settings row. Each query result is stored in TMP_DataSet under a fixed table name, and
' any earlier table with that name is removed first. Load runs the defaults, then the grid view
' setup, then a refresh click, so the first refresh sees the filled lists and dates. If no single
' settings row is found for the user, or reading it fails, every group on the editing ribbon page
' is disabled.
Imports DevExpress.Data.Filtering
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports MySql.Data.MySqlClient
Partial Public Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The order matters: lookups and dates must exist before the view setup and the first refresh
    ''' use them. Fr_Load_Defaults traps its own errors, so this catch sees failures from the view
    ''' setup or the refresh.
    ''' </summary>
    Private Sub Timologhsh_EOPYY_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.RibbonControl1.ShowToolbarCustomizeItem = False

            Call Fr_Load_Defaults()

            Call Fr_Arxikopoihsh_View_Main_RDG_1()

            ' Clicking the button runs the same handler as a manual refresh, so the first data
            ' load follows the normal path.
            Me.BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed only if it is visible, so it does not stay on screen over
            ' the error message.
            If Me.SplashScreenManager1.IsSplashFormVisible Then Me.SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Timologhsh_EOPYY_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub Fr_Load_Defaults()
        Try
            ' The handler is attached at runtime, once for each call of this method.
            AddHandler Grid_Checkbox.EditValueChanged, AddressOf Grid_Checkbox_EditValueChanged

            TextEdit_Enhlikas.ContextImageOptions.Image = My.Resources.Man_16x16
            TextEdit_Paidi.ContextImageOptions.Image = My.Resources.Boy_16x16
            TextEdit_EOPYY_Synolo.ContextImageOptions.Image = My.Resources.editname_16x16

            ' Adding these editors to the grid's repository lets grid columns use them as in-place
            ' editors, each showing the icon set above.
            Grid_List.RepositoryItems.Add(TextEdit_Enhlikas)
            Grid_List.RepositoryItems.Add(TextEdit_Paidi)
            Grid_List.RepositoryItems.Add(TextEdit_EOPYY_Synolo)

            ' Only empty editors are filled, so dates already set are kept. If the current year is
            ' Y, the start becomes 1 January of Y-2 and the end becomes now.
            If DT_Hm_Apo.EditValue Is Nothing Then DT_Hm_Apo.EditValue = New DateTime(Date.Now.Year - 2, 1, 1)
            If DT_Hm_Ews.EditValue Is Nothing Then DT_Hm_Ews.EditValue = Date.Now

            ' Each row's code becomes the value member and the combined text becomes the display
            ' member of the checked list below.
            Dim sql As String = "SELECT
                    nr01                                AS `ΜΚ`,
                    p01                                 AS `Κωδικός`,
                    CONCAT(p01, ' ', p00, ' - ', p02) AS `Περιγραφή`
                FROM [PEG_DB].a10
                ORDER BY p01"

            ' DataTableCollection.Add throws on a duplicate table name, so any earlier copy is
            ' removed before the new table is added.
            If Me.TMP_DataSet.Tables.Contains("Lista_Parastatikwn") Then Me.TMP_DataSet.Tables.Remove("Lista_Parastatikwn")
            Me.TMP_DataSet.Tables.Add(RETURN_TABLE(sql, "Lista_Parastatikwn"))

            REP_Lista_Parastatikwn.DataSource = Me.TMP_DataSet.Tables("Lista_Parastatikwn")
            REP_Lista_Parastatikwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Lista_Parastatikwn.DisplayMember = "Περιγραφή"
            REP_Lista_Parastatikwn.ValueMember = "Κωδικός"
            REP_Lista_Parastatikwn.GetItems()

            sql = "SELECT
                    nr01                        AS `ΜΚ`,
                    p01                         AS `Κωδικός`,
                    CONCAT(p02, ' ', tit_line1) AS `Περιγραφή`
                FROM [PEG_DB].t07
                ORDER BY p01"

            If Me.TMP_DataSet.Tables.Contains("Lista_Katasthmatwn") Then Me.TMP_DataSet.Tables.Remove("Lista_Katasthmatwn")
            Me.TMP_DataSet.Tables.Add(RETURN_TABLE(sql, "Lista_Katasthmatwn"))

            REP_Katasthmata.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Katasthmata.DisplayMember = "Περιγραφή"
            REP_Katasthmata.ValueMember = "Κωδικός"
            REP_Katasthmata.DataSource = Me.TMP_DataSet.Tables("Lista_Katasthmatwn")
            REP_Katasthmata.GetItems()

            ' Settings are read after both lookup lists are in place, because failure there
            ' disables editing but leaves the lists usable.
            Call Fr_Load_EOPYY_Settings()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub Fr_Load_EOPYY_Settings()
        Try
            ' In the user name, backslashes are doubled first and then single quotes, so O'Neil
            ' becomes O''Neil inside the literal. The LEFT JOINs keep the settings row even when a
            ' lookup has no match, and a missing vehicle becomes an empty string. For "Προς", a
            ' branch code of '-1' takes the recipient's code; otherwise it uses the branch p603
            ' followed by p605 in parentheses. For example, X and Y give "X (Y)", and an empty
            ' p605 gives just "X".
            Dim sql As String = "SELECT
                    settings.tim_pelaths                    AS `Κωδ. Πελάτη`,
                    settings.tim_ypokatasthma               AS `Κωδ. Υποκαταστήματος`,
                    settings.tim_parastatiko                AS `Κωδ. Παραστατικού`,
                    settings.lian_parastatiko               AS `Κωδ. Παραστατικού Λιανικής`,
                    settings.tim_kathestws_fpa              AS `Κωδ. Καθεστώτος Φ.Π.Α`,
                    settings.tim_times_me_fpa               AS `Τιμές με Φ.Π.Α`,
                    settings.tim_tropos_eisprakshs          AS `Κωδ. Τρόπου Είσπραξης`,
                    settings.tim_katastash                  AS `Κωδ. Κατάστασης`,
                    skopoi_diakinhshs.p01                   AS `Σκοπός Διακίνησης`,
                    apo.p01                                 AS `Από`,
                    IF(settings.tim_ypokatasthma = '-1',
                        pros.p01,
                        CONCAT(ypokatasthmata.p603, IF(ypokatasthmata.p605='', '', CONCAT(' (', ypokatasthmata.p605, ')'))))    AS `Προς`,
                    IFNULL(oxhmata.p01, '')                                                                                     AS `Κωδ. Όχημα`,
                    settings.tim_katasthma                                                                                      AS `Κωδ. Καταστήματος`,
                    settings.tim_apothikh                                                                                       AS `Κωδ. Αποθήκης`,
                    settings.tim_shmeiwseis                                                                                     AS `Σημειώσεις`

                FROM [DEM_DB].m1_paraggelies_settings AS `settings`
                LEFT JOIN [PEG_DB].erpa13   AS `apo`                ON settings.tim_apo                 = apo.nr01                  AND apo.p103 = 1                    /* Από */
                LEFT JOIN [PEG_DB].erpa13   AS `pros`               ON settings.tim_pros                = pros.nr01                 AND pros.p103 = 1                   /* Προς */
                LEFT JOIN [PEG_DB].erpa13   AS `skopoi_diakinhshs`  ON settings.tim_skopos_diakinhshs   = skopoi_diakinhshs.nr01    AND skopoi_diakinhshs.p101 = 1      /* Σκοποί Διακίνησης */
                LEFT JOIN [PEG_DB].a71      AS `ypokatasthmata`     ON settings.tim_ypokatasthma        = ypokatasthmata.nr01                                           /* Υποκαταστήματα */
                LEFT JOIN [PEG_DB].a20      AS `oxhmata`            ON settings.tim_oxhma               = oxhmata.nr01                                                  /* Οχήματα Εταιρείας */
                WHERE peg_user = '" & Replace(Replace(MainForm.Username, "\", "\\"), "'", "''") & "'"

            If Me.TMP_DataSet.Tables.Contains("Proepiloges") Then Me.TMP_DataSet.Tables.Remove("Proepiloges")
            Me.TMP_DataSet.Tables.Add(RETURN_TABLE(sql, "Proepiloges"))

            ' Exactly one row is required; zero rows or several rows for the user are both treated
            ' as missing settings.
            If Me.TMP_DataSet.Tables("Proepiloges").Rows.Count = 1 Then
                Call Fr_Load_Chk_Edit_Values()
            Else
                XtraMessageBox.Show(Me, "Δεν βρέθηκαν ρυθμίσεις για τον χρήστη [" & MainForm.Fullname & "]." & vbNewLine & vbNewLine & "Ελέγξτε τις [Ρυθμίσεις Προεπιλογών].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                ' Disabling every group on the editing page stops any action there that would need
                ' these settings.
                For a As Integer = 0 To Me.RibbonPage_Epeksergasia.Groups.Count - 1
                    Me.RibbonPage_Epeksergasia.Groups(a).Enabled = False
                Next
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_EOPYY_Settings)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' A failed settings query leaves the editing page disabled in the same way as missing
            ' settings.
            For a As Integer = 0 To Me.RibbonPage_Epeksergasia.Groups.Count - 1
                Me.RibbonPage_Epeksergasia.Groups(a).Enabled = False
            Next
        End Try

    End Sub
End Class
