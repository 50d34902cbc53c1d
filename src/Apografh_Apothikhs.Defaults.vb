' Sets the form's starting state. It fills two lookup editors with movement types from i15, split
' by whether p03 is 1 or -1, then restores the current user's saved choices from
' m0_apografh_settings. It also records whether table i31 exists and sets up an image checkbox
' editor for the grid. Each query result is stored as a named table in TMP_DataSet before an
' editor binds to it. Any exception stops the remaining steps, keeps whatever already ran, and
' shows a message.
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient

Partial Public Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ' Defaults - Ορατότητα Πεδίων Κάτω

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            ' Rows are kept only when p03 equals p05, p04 equals p06 and p03 is 1. For example,
            ' p03=1, p05=1 passes but p03=1, p05=0 does not. The display text reads like "[7]
            ' name".
            Dim Kin_sqlCommand As String =
                "SELECT
                    p01                         AS `Κωδ.`,
                    CONCAT('[', p01, '] ', p02) AS `Περιγραφή`,
                    p03                         AS `Συντελ. Ποσ. Εισαγωγής`,
                    p04                         AS `Συντελ. Ποσ. Εξαγωγής`,
                    p05                         AS `Συντελ. Αξ. Εισαγωγής`,
                    p06                         AS `Συντελ. Αξ. Εξαγωγής`
                FROM [PEG_DB].i15
                WHERE p03 = p05
                  AND p04 = p06
                  AND P03 = 1"
            ' The old table is removed first because DataTableCollection.Add throws if a table
            ' with the same name already exists, for example when this runs a second time.
            If TMP_DataSet.Tables.Contains("Kinhsh_Thetikh") Then TMP_DataSet.Tables.Remove("Kinhsh_Thetikh")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Kin_sqlCommand, "Kinhsh_Thetikh"))

            REP_LUE_Kin_Eisagwghs.DisplayMember = "Περιγραφή"
            REP_LUE_Kin_Eisagwghs.ValueMember = "Κωδ."
            REP_LUE_Kin_Eisagwghs.DataSource = TMP_DataSet.Tables("Kinhsh_Thetikh")
            ' PopulateColumns builds the columns from the query aliases, so the Columns(...)
            ' lookups below must match those aliases exactly.
            REP_LUE_Kin_Eisagwghs.PopulateColumns()
            ' Every size is scaled by X_Ratio. With a ratio of 1.5 the popup is 1155 wide, and the
            ' columns total (210 + 4×130) × 1.5 = 1095.
            REP_LUE_Kin_Eisagwghs.PopupWidth = 770 * MainForm.X_Ratio
            ' The code column is hidden but is still the ValueMember, so EditValue holds the code
            ' while the user sees "[code] name".
            REP_LUE_Kin_Eisagwghs.Columns("Κωδ.").Visible = False
            REP_LUE_Kin_Eisagwghs.Columns("Περιγραφή").Width = 210 * MainForm.X_Ratio
            REP_LUE_Kin_Eisagwghs.Columns("Συντελ. Ποσ. Εισαγωγής").Width = 130 * MainForm.X_Ratio
            REP_LUE_Kin_Eisagwghs.Columns("Συντελ. Ποσ. Εξαγωγής").Width = 130 * MainForm.X_Ratio

            REP_LUE_Kin_Eisagwghs.Columns("Συντελ. Αξ. Εισαγωγής").Width = 130 * MainForm.X_Ratio
            REP_LUE_Kin_Eisagwghs.Columns("Συντελ. Αξ. Εξαγωγής").Width = 130 * MainForm.X_Ratio

            ' This query is the same as the first except p03 must be -1. Its rows feed the export
            ' movement editor.
            Kin_sqlCommand =
                "SELECT
                    p01                         AS `Κωδ.`,
                    CONCAT('[', p01, '] ', p02) AS `Περιγραφή`,
                    p03                         AS `Συντελ. Ποσ. Εισαγωγής`,
                    p04                         AS `Συντελ. Ποσ. Εξαγωγής`,
                    p05                         AS `Συντελ. Αξ. Εισαγωγής`,
                    p06                         AS `Συντελ. Αξ. Εξαγωγής`
                FROM [PEG_DB].i15
                WHERE p03 = p05
                  AND p04 = p06
                  AND P03 = -1"
            If TMP_DataSet.Tables.Contains("Kinhsh_Arnhtikh") Then TMP_DataSet.Tables.Remove("Kinhsh_Arnhtikh")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Kin_sqlCommand, "Kinhsh_Arnhtikh"))

            REP_LUE_Kin_Eksagwghs.DisplayMember = "Περιγραφή"
            REP_LUE_Kin_Eksagwghs.ValueMember = "Κωδ."
            REP_LUE_Kin_Eksagwghs.DataSource = TMP_DataSet.Tables("Kinhsh_Arnhtikh")
            REP_LUE_Kin_Eksagwghs.PopulateColumns()
            REP_LUE_Kin_Eksagwghs.PopupWidth = 770 * MainForm.X_Ratio
            REP_LUE_Kin_Eksagwghs.Columns("Κωδ.").Visible = False
            REP_LUE_Kin_Eksagwghs.Columns("Περιγραφή").Width = 210 * MainForm.X_Ratio
            REP_LUE_Kin_Eksagwghs.Columns("Συντελ. Ποσ. Εισαγωγής").Width = 130 * MainForm.X_Ratio
            REP_LUE_Kin_Eksagwghs.Columns("Συντελ. Ποσ. Εξαγωγής").Width = 130 * MainForm.X_Ratio

            REP_LUE_Kin_Eksagwghs.Columns("Συντελ. Αξ. Εισαγωγής").Width = 130 * MainForm.X_Ratio
            REP_LUE_Kin_Eksagwghs.Columns("Συντελ. Αξ. Εξαγωγής").Width = 130 * MainForm.X_Ratio


            ' The user name is escaped before being placed in the SQL text. If Username is
            ' Nothing, it becomes an empty string.
            Dim Tmp_sqlCommand =
                    "SELECT
                    Kwd_Kin_Ap_Eis  AS `Κωδ. Εισαγωγής Ποσότητας`,
                    Kwd_Kin_Ap_Eks  AS `Κωδ. Εξαγωγής Ποσότητας`,
                    Ypologismos_A   AS `Υπολογισμός Κόστους Α`,
                    Ypologismos_B   AS `Υπολογισμός Κόστους Β`,
                    Ypologismos_C   AS `Υπολογισμός Κόστους Γ`,
                    Ypologismos_D   AS `Υπολογισμός Κόστους Δ`
                FROM [DEM_DB].m0_apografh_settings
                WHERE user = '" & MySqlHelper.EscapeString(If(MainForm.Username, "")) & "'"
            If TMP_DataSet.Tables.Contains("User_Settings") Then TMP_DataSet.Tables.Remove("User_Settings")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Tmp_sqlCommand, "User_Settings"))
            ' The saved settings are applied only when exactly one row comes back. With zero or
            ' several rows, the controls keep their existing values.
            If TMP_DataSet.Tables("User_Settings").Rows.Count = 1 Then
                With TMP_DataSet.Tables("User_Settings").Rows(0)
                    ' IsNumeric runs before CInt so that DBNull or text values don't throw. A code
                    ' of zero or less is ignored.
                    If IsNumeric(.Item("Κωδ. Εισαγωγής Ποσότητας")) AndAlso CInt(.Item("Κωδ. Εισαγωγής Ποσότητας")) > 0 Then
                        LUE_Kin_Eisagwghs.EditValue = .Item("Κωδ. Εισαγωγής Ποσότητας")
                    End If
                    If IsNumeric(.Item("Κωδ. Εξαγωγής Ποσότητας")) AndAlso CInt(.Item("Κωδ. Εξαγωγής Ποσότητας")) > 0 Then
                        LUE_Kin_Eksagwghs.EditValue = .Item("Κωδ. Εξαγωγής Ποσότητας")
                    End If

                    ' DBNull converts to "" with ToString, so an empty or null column leaves the
                    ' checkbox and combo as they were.
                    If .Item("Υπολογισμός Κόστους Α").ToString <> "" Then
                        CHK_Ypolog1.Checked = True
                        COMBO_Ypolog1.EditValue = .Item("Υπολογισμός Κόστους Α").ToString
                    End If
                    If .Item("Υπολογισμός Κόστους Β").ToString <> "" Then
                        CHK_Ypolog2.Checked = True
                        COMBO_Ypolog2.EditValue = .Item("Υπολογισμός Κόστους Β").ToString
                    End If
                    If .Item("Υπολογισμός Κόστους Γ").ToString <> "" Then
                        CHK_Ypolog3.Checked = True
                        COMBO_Ypolog3.EditValue = .Item("Υπολογισμός Κόστους Γ").ToString
                    End If
                    If .Item("Υπολογισμός Κόστους Δ").ToString <> "" Then
                        CHK_Ypolog4.Checked = True
                        COMBO_Ypolog4.EditValue = .Item("Υπολογισμός Κόστους Δ").ToString
                    End If

                End With
            End If

            ' EXISTS makes this query return 1 if i31 is present in the schema named by
            ' PEG_Conn.Database, and 0 if not.
            Dim IF_TABLE_EXIST As String = "SELECT EXISTS (
                SELECT TABLE_NAME
                FROM information_schema.TABLES 
                WHERE TABLE_SCHEMA LIKE '" & MainForm.PEG_Conn.Database & "'
                  AND TABLE_NAME = 'i31');"
            ' The flag is kept in Parakolouthei_SN and is read by code outside this method.
            Parakolouthei_SN = Mod_SQL_Functions.RETURN_SINGLE_VALUE(IF_TABLE_EXIST)

            ' Separate images are set for the checked, unchecked and grayed states, and the toggle
            ' style is applied.
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1
            ' Adding the item to the grid's RepositoryItems collection registers it with
            ' Grid_List.
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)


        Catch ex As Exception
            ' The message shows the inner exception's full text along with the outer message.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
