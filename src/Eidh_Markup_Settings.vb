' A DevExpress form for editing the markup and price-rounding settings of each warehouse price
' list. On load it fills the base-price lookup from a two-row literal query, sets the percent
' display on the markup spinners and calls Fr_Load_Data. Fr_Load_Data reads every settings row
' into TMP_DataSet and shows the retail, wholesale and bulk-wholesale summaries. Picking a list in
' LUE_List copies that row into the editors. OK checks the input, writes one UPDATE and reloads,
' so the table "List" and the summaries always come from the database rather than from edited
' rows.
Imports DevExpress
Imports DevExpress.XtraEditors

Public Class Eidh_Markup_Settings

    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Used only to format numbers for SQL, so decimals are written with a dot whatever the thread
    ''' culture is; el-GR would write 12.5 as "12,50".
    ''' </summary>
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")

    Private Sub Eidh_Markup_Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Dim SQL_Txt As String

            ' Builds the base-price choices from literals without reading a table: purchase price
            ' mapped to field i00.p610 and cost price mapped to i00.timh1.
            SQL_Txt = "SELECT
                'i00.p610'       AS `Πεδίο`,
                'Τιμή Αγοράς'    AS `Περιγραφή`
                    UNION SELECT
                'i00.timh1'      AS `Πεδίο`,
                'Τιμή Κόστους'   AS `Περιγραφή`"

            ' DataSet table names must be unique, so an existing table is dropped before the fresh
            ' one is added; adding a second "Timh_Bashs" would throw.
            If TMP_DataSet.Tables.Contains("Timh_Bashs") Then
                TMP_DataSet.Tables.Remove("Timh_Bashs")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Txt, "Timh_Bashs"))

            LUE_Timh_Bashs.Properties.DisplayMember = "Περιγραφή"
            LUE_Timh_Bashs.Properties.ValueMember = "Πεδίο"
            LUE_Timh_Bashs.Properties.DataSource = TMP_DataSet.Tables("Timh_Bashs")
            LUE_Timh_Bashs.Properties.PopulateColumns()   '' Needs Columns["Columname"]// else Exception (Object Wasn't Found)
            ' Leaves only the readable description visible; the hidden field name is still the
            ' EditValue that gets saved.
            LUE_Timh_Bashs.Properties.Columns("Πεδίο").Visible = False

            SPIN_Markup.Properties.DisplayFormat.FormatType = Utils.FormatType.Numeric
            ' The % is a quoted literal, so it is not read as the percent specifier that
            ' multiplies by 100: 25 shows as 25.00 % and not 2,500.00 %.
            SPIN_Markup.Properties.DisplayFormat.FormatString = "#,0.00 " & Chr(34) & "%" & Chr(34)

            SPIN_Markup_L.Properties.DisplayFormat.FormatType = Utils.FormatType.Numeric
            SPIN_Markup_L.Properties.DisplayFormat.FormatString = "#,0.00 " & Chr(34) & "%" & Chr(34)

            SPIN_Markup_X.Properties.DisplayFormat.FormatType = Utils.FormatType.Numeric
            SPIN_Markup_X.Properties.DisplayFormat.FormatString = "#,0.00 " & Chr(34) & "%" & Chr(34)

            SPIN_Markup_Y.Properties.DisplayFormat.FormatType = Utils.FormatType.Numeric
            SPIN_Markup_Y.Properties.DisplayFormat.FormatString = "#,0.00 " & Chr(34) & "%" & Chr(34)

            Fr_Load_Data()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Eidh_Markup_Settings_Load)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fr_Load_Data()

        Try

            Dim SQL_txt As String
            ' Each row carries its raw values for the editors plus a text summary in Ρύθμιση.
            ' Because of the LEFT JOIN, a list with no matching i23 row has p03_1 NULL; NULL = 0
            ' is not true, so IF yields 'Ναι' (yes) for the VAT flag.
            SQL_txt = "SELECT
                    Settings.nr01                   AS `Κωδ.`,
                    Settings.type                   AS `Περιγραφή`,
                    Settings.Pedio_Timhs_Agoras     AS `Τιμή Βάσης`,
                    IF(i23.p03_1 = 0, 'Όχι', 'Ναι') AS `Me_FPA`,
                    Settings.Markup,
                    Settings.Max_Price_1,
                    Settings.Max_Price_2,
                    Settings.Round_Decimals_1,
                    Settings.Round_Decimals_2,
                    Settings.Round_Decimals_3,

                    CONCAT(
                        'Περιέχει ΦΠΑ: ', IF(i23.p03_1 = 0, 'Όχι', 'Ναι'), ' /// ',
                        'Τιμή Βάσης: ', IF(Settings.Pedio_Timhs_Agoras = 'i00.timh1', 'Τιμή Κόστους', 'Τιμή Αγοράς'), ' /// ',
                        'Στρογγυλοποίηση: ', '0€ - ', Settings.Max_Price_1, '€ -> ', Settings.Round_Decimals_1, ' Δεκαδικά [] ', Settings.Max_Price_1, '€ - ', Settings.Max_Price_2, '€ -> ', Settings.Round_Decimals_2, ' Δεδικαδικά [] ', Settings.Max_Price_2, '€ και άνω -> ', Settings.Round_Decimals_3, ' Δεδικαδικά') AS `Ρύθμιση`
                FROM [DEM_DB].m0_eidh_markup_settings AS `Settings`
                LEFT JOIN [PEG_DB].i23 ON Settings.nr01_i23 = i23.nr01"

            ' The same name rule as the base-price table applies here, and this method runs again
            ' after every save.
            If TMP_DataSet.Tables.Contains("List") Then
                TMP_DataSet.Tables.Remove("List")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_txt, "List"))

            ' With no rows the method stops before binding, so LUE_List stays empty and the three
            ' summary boxes and markup spinners keep their previous values.
            If TMP_DataSet.Tables("List").Rows.Count < 1 Then
                XtraMessageBox.Show("Δεν βρέθηκαν τιμοκατάλογοι αποθήκης.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            LUE_List.Properties.DisplayMember = "Περιγραφή"
            LUE_List.Properties.ValueMember = "Κωδ."
            LUE_List.Properties.DataSource = TMP_DataSet.Tables("List")
            LUE_List.Properties.PopulateColumns()  '' Needs Columns["Columname"]// else Exception (Object Wasn't Found)
            ' Only the code and name stay visible in the dropdown; the hidden columns are still
            ' read later by EditValueChanged through DR_Row.
            LUE_List.Properties.Columns("Τιμή Βάσης").Visible = False
            LUE_List.Properties.Columns("Me_FPA").Visible = False
            LUE_List.Properties.Columns("Markup").Visible = False
            LUE_List.Properties.Columns("Max_Price_1").Visible = False
            LUE_List.Properties.Columns("Max_Price_2").Visible = False
            LUE_List.Properties.Columns("Round_Decimals_1").Visible = False
            LUE_List.Properties.Columns("Round_Decimals_2").Visible = False
            LUE_List.Properties.Columns("Round_Decimals_3").Visible = False
            LUE_List.Properties.Columns("Ρύθμιση").Visible = False
            LUE_List.Properties.Columns("Κωδ.").Width = 20

            ' Each line expects a row whose description is exactly 'Λιανική', 'Χονδρική' or
            ' 'Υπερχονδρική'. If one is missing, Select returns an empty array and (0) throws. The
            ' catch then shows the error, and every later assignment in this method is skipped.
            TXT_Set_L.Text = TMP_DataSet.Tables("List").Select("[Περιγραφή] = 'Λιανική'")(0)("Ρύθμιση").ToString
            TXT_Set_X.Text = TMP_DataSet.Tables("List").Select("[Περιγραφή] = 'Χονδρική'")(0)("Ρύθμιση").ToString
            TXT_Set_Y.Text = TMP_DataSet.Tables("List").Select("[Περιγραφή] = 'Υπερχονδρική'")(0)("Ρύθμιση").ToString

            SPIN_Markup_L.Value = CDec(TMP_DataSet.Tables("List").Select("[Περιγραφή] = 'Λιανική'")(0)("Markup"))
            SPIN_Markup_X.Value = CDec(TMP_DataSet.Tables("List").Select("[Περιγραφή] = 'Χονδρική'")(0)("Markup"))
            SPIN_Markup_Y.Value = CDec(TMP_DataSet.Tables("List").Select("[Περιγραφή] = 'Υπερχονδρική'")(0)("Markup"))

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Data)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub LUE_List_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_List.EditValueChanged

        Try

            ' The code is matched as a quoted literal, which DataTable.Select converts to the
            ' column's type, for example "[Κωδ.] = '3'". If no row matches, (0) throws and the
            ' catch reports that the settings could not be found.
            Dim DR_Row As DataRow = TMP_DataSet.Tables("List").Select("[Κωδ.] = '" & CInt(LUE_List.EditValue) & "'")(0)
            TXT_Timokatalogos.Text = DR_Row("Περιγραφή").ToString
            SPIN_Markup.Value = CDec(DR_Row("Markup"))
            SPIN_Max_Price_1.Value = CDec(DR_Row("Max_Price_1"))
            SPIN_Max_Price_2.Value = CDec(DR_Row("Max_Price_2"))
            SPIN_Round_Decimals_1.Value = CDec(DR_Row("Round_Decimals_1"))
            SPIN_Round_Decimals_2.Value = CDec(DR_Row("Round_Decimals_2"))
            SPIN_Round_Decimals_3.Value = CDec(DR_Row("Round_Decimals_3"))

            ' Setting the stored field name such as 'i00.timh1' selects the matching description
            ' row through the lookup's ValueMember.
            LUE_Timh_Bashs.EditValue = DR_Row("Τιμή Βάσης").ToString
            TXT_Me_FPA.Text = DR_Row("Me_FPA").ToString

            ' The editors are enabled only after a row has loaded without error, so editing always
            ' starts from a real price list's values.
            SPIN_Markup.Enabled = True
            LUE_Timh_Bashs.Enabled = True
            SPIN_Max_Price_1.Enabled = True
            SPIN_Round_Decimals_1.Enabled = True
            SPIN_Max_Price_2.Enabled = True
            SPIN_Round_Decimals_2.Enabled = True
            SPIN_Round_Decimals_3.Enabled = True

        Catch ex As Exception
            XtraMessageBox.Show("Αδύνατη εύρεση ρυθμίσεων." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        Try

            ' The checks run in order and the first failure exits, so at most one message appears.
            ' The UPDATE below runs only after all three checks pass.
            If LUE_List.EditValue Is Nothing OrElse LUE_List.EditValue.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει Τιμοκατάλογο", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf LUE_Timh_Bashs.EditValue Is Nothing OrElse LUE_Timh_Bashs.EditValue.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει πεδίο για την Τιμή Βάσης (Αγοράς)", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf SPIN_Max_Price_2.Value <= SPIN_Max_Price_1.Value Then
                XtraMessageBox.Show("Η Τιμή 2 πρέπει να είναι μεγαλύτερη από την Τιμή 1", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Every number is written with two decimals in US format, so a rounding count of 2 is
            ' sent as '2.00'. The text from GET_REM_For_ERP_Update follows a trailing comma and
            ' comes before WHERE, so it must finish the SET list.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_eidh_markup_settings SET 
Pedio_Timhs_Agoras = '" & LUE_Timh_Bashs.EditValue.ToString & "', 
Markup             = '" & CDbl(SPIN_Markup.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
Max_Price_1        = '" & CDbl(SPIN_Max_Price_1.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
Max_Price_2        = '" & CDbl(SPIN_Max_Price_2.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
Round_Decimals_1   = '" & CDbl(SPIN_Round_Decimals_1.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
Round_Decimals_2   = '" & CDbl(SPIN_Round_Decimals_2.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
Round_Decimals_3   = '" & CDbl(SPIN_Round_Decimals_3.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & LUE_List.EditValue.ToString & "'")

            ' Reloading rebuilds the table "List" and the summaries from the database, so the
            ' retail, wholesale and bulk-wholesale boxes show the saved values.
            Fr_Load_Data()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Close()
    End Sub

    Private Sub Eidh_Markup_Settings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Releases the form and its controls during closing, whether it is closed by Cancel or by
        ' the window's own close box.
        Dispose()
    End Sub

End Class
