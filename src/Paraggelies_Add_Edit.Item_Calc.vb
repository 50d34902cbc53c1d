Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Font built by the subsidy checkbox handler for TXT_Info_Epidot. It is kept so the previous
    ''' instance can be disposed each time a new one replaces it. It starts as Nothing, so the font
    ''' the label first had is never disposed here.
    ''' </summary>
    Private Info_Epidot_Font As Font

    ''' <summary>
    ''' Fills the item fields from the single "Eidos" row, then resolves price, VAT and subsidy
    ''' defaults. Any exception is reported in a message box, and the fields filled so far stay as
    ''' they are.
    ''' </summary>
    Private Sub Fr_Load_Eidos()

        Try

            ' Zero or several matching rows leave the form untouched.
            If TMP_DataSet.Tables("Eidos").Rows.Count = 1 Then

                TXT_Eidos_MK.Text = TMP_DataSet.Tables("Eidos").Rows(0)("ΜΚ Είδους").ToString
                TXT_Eidos_Kwdikos.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Κωδικός Είδους").ToString
                TXT_Eidos_Barcode.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Barcode").ToString
                TXT_Eidos_Perigrafh.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Περιγραφή").ToString
                TXT_Eidos_Perigrafh_2.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Δεύτερη Περιγραφή").ToString
                TXT_Eidos_Kwd_Ergostasiou.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Κωδ. Εργοστασίου").ToString
                TXT_Eidos_Serial_Number_MK.Text = TMP_DataSet.Tables("Eidos").Rows(0)("ΜΚ i31").ToString
                TXT_Eidos_Serial_Number.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Serial Number").ToString
                TXT_Eidos_Ypoomada_Kwd.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Κωδ. Υποομάδας").ToString
                TXT_Eidos_Ypoomada.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Υποομάδα").ToString
                TXT_Eidos_Barcode_EOPYY.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Σχόλια Serial Number").ToString
                ' The stock count becomes the upper bound that the edit handler applies to the
                ' ordered quantity.
                SPIN_Eidos_Diathesimh_Posothta.Value = CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Τεμάχια"))
                ' The "active for sales" icon is only set here, never cleared, so it shows only
                ' when the column holds exactly "T".
                If TMP_DataSet.Tables("Eidos").Rows(0)("Ενεργό για Πωλήσεις").ToString = "T" Then LAB_Eidos_Energo_Gia_Pwlhseis.ImageOptions.Image = My.Resources.apply_16x16

                ' The subsidy lookup must follow the field filling above, because it searches by
                ' the subgroup code written into TXT_Eidos_Ypoomada_Kwd.
                Fr_Check_Kathestws_FPA()
                Fr_Load_Pososta_Epidothshs()

                ' The first category is preselected only when prices include VAT. Otherwise the
                ' info labels say no subsidy applies.
                If Kat1_Pososto > 0 Then
                    CHK_Enhlhkas.Enabled = True
                    If CHK_Times_Me_FPA.Checked Then
                        CHK_Enhlhkas.Checked = True
                    Else
                        TXT_Info_Epidot.Text = "Χωρίς Επιδότηση"
                        TXT_Info_Epidot_FPA_Disabled.Text = "Δεν επιτρέπεται Επιδότηση. / Οι τιμές δεν περιέχουν Φ.Π.Α"
                    End If
                End If

                If Kat2_Pososto > 0 Then
                    CHK_Anhlikos.Enabled = True
                    ' The second category is preselected only if the first was not. Setting
                    ' Checked here runs the checkbox handler, which keeps the two choices
                    ' exclusive.
                    If Not CHK_Enhlhkas.Checked And CHK_Times_Me_FPA.Checked Then
                        CHK_Anhlikos.Checked = True
                    End If
                End If

                ' With no stock, the quantity is not set to 1 here.
                If CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Τεμάχια")) >= 1 Then
                    SPIN_Eidos_Posothta.Value = 1
                End If

                If SPIN_Eidos_Posothta.Enabled Then
                    SPIN_Eidos_Posothta.Focus()
                Else
                    SPIN_Eidos_Timh.Focus()
                End If

            End If

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Eidos)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Works out the VAT code and rate for the item under the selected VAT status
    ''' (LUE_Kathestws_FPA), and the price taken from the selected price list. It ends by copying
    ''' that price into the editable price field, which triggers the line recalculation.
    ''' </summary>
    Private Sub Fr_Check_Kathestws_FPA()

        Try

            Dim new_FPA_Kwdikos As String

            ' Nothing to resolve unless exactly one item row is loaded.
            If Not TMP_DataSet.Tables.Contains("Eidos") OrElse TMP_DataSet.Tables("Eidos").Rows.Count <> 1 Then Exit Sub

            ' Table a27 maps a pair (VAT status, item VAT code) to the VAT code that applies. Both
            ' values are escaped before being placed in the query text.
            new_FPA_Kwdikos = RETURN_SINGLE_VALUE("SELECT p3 FROM [PEG_DB].a27 WHERE p1 = '" & MySqlHelper.EscapeString(LUE_Kathestws_FPA.EditValue.ToString) & "' AND p2 = '" & MySqlHelper.EscapeString(TMP_DataSet.Tables("Eidos").Rows(0)("Κωδ. Φ.Π.Α").ToString) & "'")

            ' A different mapped code means the VAT status changes the rate. The item's own code,
            ' rate and price are then shown in the extra "_A" fields next to the new ones.
            If new_FPA_Kwdikos <> TMP_DataSet.Tables("Eidos").Rows(0)("Κωδ. Φ.Π.Α").ToString Then

                Spin_Eidos_Timh_Apoth_A.Value = Fr_Anazhthsh_Timhs(LUE_Timokatalogos.EditValue.ToString)

                LAB_Eidos_Kwdikos_FPA_A.Visible = True
                TXT_Eidos_Kwdikos_FPA_A.Visible = True
                Spin_Eidos_Timh_Apoth_A.Visible = True
                SPIN_Eidos_FPA_A.Visible = True
                TXT_Eidos_Kwdikos_FPA_A.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Κωδ. Φ.Π.Α").ToString
                ' Rates are kept as fractions: a stored 24 becomes 0.24.
                SPIN_Eidos_FPA_A.Value = CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Φ.Π.Α (%)")) / CDec(100)

                TXT_Eidos_Kwdikos_FPA.Text = new_FPA_Kwdikos
                ' The new rate is read from table i13 by the mapped code, and is also divided by
                ' 100.
                SPIN_Eidos_FPA.Value = CDec(RETURN_SINGLE_VALUE("SELECT p03 FROM [PEG_DB].i13 WHERE p01 = '" & MySqlHelper.EscapeString(new_FPA_Kwdikos) & "'")) / CDec(100)

                ' Gross prices are moved to the new rate: the old VAT is removed, then the new one
                ' added. For example, 12.40 at 0.24 gives 10.00 net, and at 0.13 that is 11.30.
                ' Net prices are kept unchanged.
                Spin_Eidos_Timh_Apoth.Value = If(CHK_Times_Me_FPA.Checked, ((Spin_Eidos_Timh_Apoth_A.Value / (1 + SPIN_Eidos_FPA_A.Value)) * (1 + SPIN_Eidos_FPA.Value)), Spin_Eidos_Timh_Apoth_A.Value)

            Else

                ' Same rate: the list price is used directly and the extra "_A" fields are hidden.
                Spin_Eidos_Timh_Apoth.Value = Fr_Anazhthsh_Timhs(LUE_Timokatalogos.EditValue.ToString)

                LAB_Eidos_Kwdikos_FPA_A.Visible = False
                TXT_Eidos_Kwdikos_FPA_A.Visible = False
                Spin_Eidos_Timh_Apoth_A.Visible = False
                SPIN_Eidos_FPA_A.Visible = False
                TXT_Eidos_Kwdikos_FPA.Text = TMP_DataSet.Tables("Eidos").Rows(0)("Κωδ. Φ.Π.Α").ToString
                SPIN_Eidos_FPA.Value = CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Φ.Π.Α (%)")) / CDec(100)

            End If

            SPIN_Eidos_Timh.Value = Spin_Eidos_Timh_Apoth.Value

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Eidos)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Maps the price-list key to a price column of the item row: "1" gives the wholesale price,
    ''' "2" the retail price, "3" the super-wholesale price and "4" the cost price.
    ''' </summary>
    Private Function Fr_Anazhthsh_Timhs(ByVal Timokatalogos_Value As String) As Decimal

        Try

            Select Case Timokatalogos_Value

                Case "1"
                    Return CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Τιμή Χονδρικής"))
                Case "2"
                    Return CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Τιμή Λιανικής"))
                Case "3"
                    Return CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Τιμή Υπερχονδρικής"))
                Case "4"
                    Return CDec(TMP_DataSet.Tables("Eidos").Rows(0)("Τιμή Κόστους"))

                ' An unknown key gives a price of 0 rather than an error.
                Case Else
                    Return 0

            End Select

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Anazhthsh_Timhs)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Nothing for a Decimal is 0, so a failed lookup also yields a zero price after the
            ' message.
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Loads the subsidy rates and caps that match the item's subgroup into
    ''' Kat1_Pososto/Kat2_Pososto (fractions, shown ×100 as percent) and Kat1_Max_Poso/Kat2_Max_Poso
    ''' (0 means no cap).
    ''' </summary>
    Private Sub Fr_Load_Pososta_Epidothshs()

        Try

            Dim SQL_QUERY As String
            ' Matches rows whose ypoomades text contains the subgroup code enclosed in square
            ' brackets.
            SQL_QUERY = "SELECT * FROM [DEM_DB].m1_paraggelies_pososta_settings WHERE ypoomades LIKE '%[" & MySqlHelper.EscapeString(TXT_Eidos_Ypoomada_Kwd.Text) & "]%'"

            ' The previous result table is dropped so the Add below does not fail on a duplicate
            ' table name.
            If TMP_DataSet.Tables.Contains("Pososta_Epidothths") Then TMP_DataSet.Tables.Remove("Pososta_Epidothths")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Pososta_Epidothths"))

            ' Values are assigned only when exactly one settings row matches. Otherwise the four
            ' Kat values keep what they already held.
            If TMP_DataSet.Tables("Pososta_Epidothths").Rows.Count = 1 Then

                Kat1_Pososto = CDec(TMP_DataSet.Tables("Pososta_Epidothths").Rows(0)("kat1_pososto"))
                Kat2_Pososto = CDec(TMP_DataSet.Tables("Pososta_Epidothths").Rows(0)("kat2_pososto"))
                Kat1_Max_Poso = CDec(TMP_DataSet.Tables("Pososta_Epidothths").Rows(0)("kat1_max_poso"))
                Kat2_Max_Poso = CDec(TMP_DataSet.Tables("Pososta_Epidothths").Rows(0)("kat2_max_poso"))

            End If


        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Anazhthsh_Timhs)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Shared handler for every value that feeds the line total. Writing Spin_Eidos_Synolo, or
    ''' letting Calc write the discount fields, re-enters this handler because those controls are in
    ''' its list. The re-entry settles once a write leaves a value unchanged.
    ''' </summary>
    Private Sub SPIN_Eidos_Timh_OR_Posothta_OR_Ekp1_Pososto_EditValueChanged(sender As Object, e As EventArgs) Handles SPIN_Ekp1_Poso.EditValueChanged, SPIN_Ekp1_Pososto.EditValueChanged, SPIN_Eidos_Posothta.EditValueChanged, SPIN_Eidos_Timh.EditValueChanged, SPIN_Eidos_Diathesimh_Posothta.EditValueChanged, SPIN_Ekptwsh_Synoloy_Pososto.EditValueChanged, SPIN_Ekptwsh_Synoloy_Poso.EditValueChanged, Spin_Eidos_Synolo.EditValueChanged, Spin_Eidos_Timh_Apoth.EditValueChanged, Spin_Eidos_Timh_Apoth_A.EditValueChanged

        Try

            ' The quantity is capped at available stock. For example, with stock 3, typing 5 sets
            ' 3.
            If SPIN_Eidos_Posothta.Value > SPIN_Eidos_Diathesimh_Posothta.Value Then SPIN_Eidos_Posothta.Value = SPIN_Eidos_Diathesimh_Posothta.Value
            BTN_Add_To_List.Enabled = SPIN_Eidos_Posothta.Value > 0
            ' Line total before discounts. Calc takes its results from this value.
            Spin_Eidos_Synolo.Value = SPIN_Eidos_Posothta.Value * SPIN_Eidos_Timh.Value
            Calc()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (SPIN_Eidos_Timh_OR_Posothta_OR_Ekp1_Pososto_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Switches the first discount between an amount (checked) and a percentage (unchecked). Only
    ''' the matching field is editable, and Calc derives the other one from it.
    ''' </summary>
    Private Sub CHK_Ekp1_Euro_Percent_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Ekp1_Euro_Percent.CheckedChanged

        Try

            If CHK_Ekp1_Euro_Percent.Checked Then
                CHK_Ekp1_Euro_Percent.ImageOptions.Image = My.Resources.currency_16x16
                SPIN_Ekp1_Pososto.Enabled = False
                SPIN_Ekp1_Poso.Enabled = True
            Else
                CHK_Ekp1_Euro_Percent.ImageOptions.Image = My.Resources.percentage_16x16
                SPIN_Ekp1_Pososto.Enabled = True
                SPIN_Ekp1_Poso.Enabled = False
            End If

            Calc()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Ekp1_Poso_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Handles both subsidy category checkboxes. It keeps them exclusive, updates the info label
    ''' and sets the rate and cap that Calc uses.
    ''' </summary>
    Private Sub CHK_Enhlhkas_Anhlikos_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Enhlhkas.CheckedChanged, CHK_Anhlikos.CheckedChanged

        Try


            ' The other box is cleared only when this one has focus, i.e. a user click.
            ' Programmatic changes such as those in Fr_Load_Eidos skip this step.
            If CHK_Enhlhkas.Focused And CHK_Enhlhkas.Checked Then CHK_Anhlikos.Checked = Not CHK_Enhlhkas.Checked
            If CHK_Anhlikos.Focused And CHK_Anhlikos.Checked Then CHK_Enhlhkas.Checked = Not CHK_Anhlikos.Checked

            ' A new Font is built on each call. The one it replaces is disposed only after the
            ' label holds the new font.
            Dim Old_Font As Font = Info_Epidot_Font
            Info_Epidot_Font = If(CHK_Enhlhkas.Checked Or CHK_Anhlikos.Checked,
                                      New Font(TXT_Info_Epidot.Font.FontFamily, TXT_Info_Epidot.Font.Size, FontStyle.Bold),
                                      New Font(TXT_Info_Epidot.Font.FontFamily, TXT_Info_Epidot.Font.Size, FontStyle.Regular))
            TXT_Info_Epidot.Font = Info_Epidot_Font
            If Old_Font IsNot Nothing Then Old_Font.Dispose()

            If CHK_Enhlhkas.Checked Then
                TXT_Info_Epidot.Text = "Επιδότηση " & (Kat1_Pososto * 100).ToString & "% / " & If(Kat1_Max_Poso > 0, "Μέγιστο Ποσό " & Kat1_Max_Poso & "€", "Χωρίς όριο Ποσού")
                Pososto_Ypologismou = Kat1_Pososto
                Max_Poso_Ypologismou = Kat1_Max_Poso
            End If

            If CHK_Anhlikos.Checked Then
                TXT_Info_Epidot.Text = "Επιδότηση " & (Kat2_Pososto * 100).ToString & "% / " & If(Kat2_Max_Poso > 0, "Μέγιστο Ποσό " & Kat2_Max_Poso & "€", "Χωρίς όριο Ποσού")
                Pososto_Ypologismou = Kat2_Pososto
                Max_Poso_Ypologismou = Kat2_Max_Poso
            End If

            ' With net prices no subsidy is allowed, so both boxes are cleared. Each clear that
            ' changes a box raises this handler again.
            If Not CHK_Times_Me_FPA.Checked Then
                TXT_Info_Epidot_FPA_Disabled.Text = "Δεν επιτρέπεται Επιδότηση. / Οι τιμές δεν περιέχουν Φ.Π.Α"
                CHK_Enhlhkas.Checked = False
                CHK_Anhlikos.Checked = False

            Else
                TXT_Info_Epidot_FPA_Disabled.Text = ""
            End If

            Calc()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Enhlhkas_Anhlikos_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Computes the first discount, the subsidy discount, the net-of-discount value (SPIN_Apot) and
    ''' SPIN_Epipleon_Aksia. That last value is the difference between the amount-based figures and
    ''' the same figures rebuilt from the percentages rounded to 5 places.
    ''' </summary>
    Private Sub Calc()

        Try

            SPIN_Epipleon_Aksia.Value = 0

            If CHK_Ekp1_Euro_Percent.Checked Then ' Εάν είναι ευρώ

                ' Amount mode: the amount is kept between 0 and price × quantity, and the
                ' percentage is derived from it. The percentage is 0 when the total is 0, which
                ' avoids dividing by zero.
                If SPIN_Ekp1_Poso.Value > (SPIN_Eidos_Timh.Value * SPIN_Eidos_Posothta.Value) Then
                    SPIN_Ekp1_Poso.Value = Math.Round((SPIN_Eidos_Timh.Value * SPIN_Eidos_Posothta.Value), 2)
                End If

                If SPIN_Ekp1_Poso.Value < 0 Then SPIN_Ekp1_Poso.Value = 0

                If Spin_Eidos_Synolo.Value = 0 Then
                    SPIN_Ekp1_Pososto.Value = 0
                Else
                    SPIN_Ekp1_Pososto.Value = SPIN_Ekp1_Poso.Value / Spin_Eidos_Synolo.Value
                End If

                ' The residue comes from rebuilding the discount from the 5-place percentage. For
                ' a total of 70000 and an amount of 1, the percentage rounds to 0.00001, which
                ' rebuilds to 0.70, so the residue is -0.30.
                Dim Arxiko_Synolo As Decimal = Math.Round(Spin_Eidos_Synolo.Value * Math.Round(SPIN_Ekp1_Pososto.Value, 5), 2)
                SPIN_Epipleon_Aksia.Value = Arxiko_Synolo - SPIN_Ekp1_Poso.Value


            Else

                ' Percentage mode: the fraction is clamped to 0..1 and the amount derived. For
                ' example, 45.50 at 0.10 gives 4.55.
                If SPIN_Ekp1_Pososto.Value > 1 Then SPIN_Ekp1_Pososto.Value = 1
                If SPIN_Ekp1_Pososto.Value < 0 Then SPIN_Ekp1_Pososto.Value = 0
                SPIN_Ekp1_Poso.Value = Math.Round(Spin_Eidos_Synolo.Value * Math.Round(SPIN_Ekp1_Pososto.Value, 5), 2)

            End If

            SPIN_Apot.Value = Spin_Eidos_Synolo.Value - SPIN_Ekp1_Poso.Value

            ' Value left after the first discount, computed from the rounded percentage. The
            ' subsidy rate and cap are applied to this value.
            Dim Synolo_Ekp_1 As Decimal = Math.Round((Spin_Eidos_Synolo.Value - (Spin_Eidos_Synolo.Value * Math.Round(SPIN_Ekp1_Pososto.Value, 5))), 2) 'Το συνολικό ποσό της 1ης έκπτωσης. Χωρίς Απόμαγο.

            If CHK_Enhlhkas.Checked Or CHK_Anhlikos.Checked Then

                Dim Synolo_Epid As Decimal = Synolo_Ekp_1 * Pososto_Ypologismou
                ' When the subsidy would reach the cap, the rate is cut to cap ÷ value. For
                ' example, 1000 at 0.75 gives 750; with a cap of 500 the rate becomes 1 − 500/1000
                ' = 0.5. A value of 0 never gets here when a cap is set, because 0 ≥ cap is false.
                If Max_Poso_Ypologismou > 0 AndAlso Synolo_Epid >= Max_Poso_Ypologismou Then
                    SPIN_Ekp2_Pososto.Value = Math.Round(1 - ((Synolo_Ekp_1 - Max_Poso_Ypologismou) / Synolo_Ekp_1), 5)

                Else
                    SPIN_Ekp2_Pososto.Value = Math.Round(Pososto_Ypologismou, 5)

                End If

                ' Subsidy amount is worked out on SPIN_Apot, then held to the cap. If it rounds to
                ' the cap as a whole number, it snaps to the cap exactly: 499.99 with a cap of 500
                ' becomes 500.
                SPIN_Ekp2_Poso.Value = Math.Round(SPIN_Apot.Value * Math.Round(SPIN_Ekp2_Pososto.Value, 5), 2)

                If Max_Poso_Ypologismou > 0 AndAlso SPIN_Ekp2_Poso.Value > Max_Poso_Ypologismou Then SPIN_Ekp2_Poso.Value = Max_Poso_Ypologismou
                If Max_Poso_Ypologismou > 0 AndAlso Math.Round(SPIN_Ekp2_Poso.Value, 0) = Max_Poso_Ypologismou Then SPIN_Ekp2_Poso.Value = Max_Poso_Ypologismou

                SPIN_Apot.Value = Spin_Eidos_Synolo.Value - SPIN_Ekp1_Poso.Value - SPIN_Ekp2_Poso.Value

                Dim Arxiko_Synolo As Decimal = Spin_Eidos_Synolo.Value - (Spin_Eidos_Synolo.Value * Math.Round(SPIN_Ekp1_Pososto.Value, 5))
                ' The same two discounts are rebuilt from the percentages only, rounded to 3
                ' places and then to 2 places through the "N2" string. The difference from
                ' SPIN_Apot goes to SPIN_Epipleon_Aksia.
                Dim Synolo_Epipleon_Aksia As Decimal = CDec(Math.Round((Arxiko_Synolo - (Arxiko_Synolo * Math.Round(SPIN_Ekp2_Pososto.Value, 5))), 3).ToString("N2"))

                SPIN_Epipleon_Aksia.Value = SPIN_Apot.Value - Synolo_Epipleon_Aksia

            Else

                ' No subsidy: the label tells whether the item has no rates at all or simply none
                ' is chosen. The rate, cap and second discount are then zeroed.
                TXT_Info_Epidot.Text = If(Kat1_Pososto = 0 And Kat2_Pososto = 0, "Το είδος δεν Επιδοτείται", "Χωρίς Επιδότηση")
                SPIN_Ekp2_Pososto.Value = 0
                Pososto_Ypologismou = 0
                Max_Poso_Ypologismou = 0

                SPIN_Ekp2_Pososto.Value = 0
                SPIN_Ekp2_Poso.Value = 0

            End If


        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Calc)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' A new net-of-discount value or VAT rate re-splits the line into net, VAT and gross.
    ''' </summary>
    Private Sub SPIN_Apot_EditValueChanged(sender As Object, e As EventArgs) Handles SPIN_Eidos_FPA.EditValueChanged, SPIN_Apot.EditValueChanged
        Fr_Calc_Synolo_Eidous()
    End Sub

    Private Sub Fr_Calc_Synolo_Eidous()

        Try


            ' Gross prices are divided by (1 + rate) to get the net, while net prices are used as
            ' they are. For example, 124 at 0.24 gives net 100, VAT 24, total 124; for net prices,
            ' 100 gives the same three values.
            SPIN_Meriko_Synolo_Kathara.Value = If(CHK_Times_Me_FPA.Checked, (SPIN_Apot.Value / (1 + SPIN_Eidos_FPA.Value)), SPIN_Apot.Value)
            SPIN_Meriko_Synolo_FPA.Value = SPIN_Meriko_Synolo_Kathara.Value * SPIN_Eidos_FPA.Value
            SPIN_Meriko_Synolo.Value = SPIN_Meriko_Synolo_Kathara.Value + SPIN_Meriko_Synolo_FPA.Value

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Calc_Synolo_Eidous)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Enter in the quantity, price or discount fields acts as a click on the add-to-list button.
    ''' </summary>
    Private Sub SPIN_Eidos_Posothta_KeyDown(sender As Object, e As KeyEventArgs) Handles SPIN_Eidos_Posothta.KeyDown
        If e.KeyCode = Keys.Enter Then BTN_Add_To_List.PerformClick()
    End Sub

    Private Sub SPIN_Eidos_Timh_KeyDown(sender As Object, e As KeyEventArgs) Handles SPIN_Eidos_Timh.KeyDown
        If e.KeyCode = Keys.Enter Then BTN_Add_To_List.PerformClick()
    End Sub

    Private Sub SPIN_Ekp1_Pososto_KeyDown(sender As Object, e As KeyEventArgs) Handles SPIN_Ekp1_Pososto.KeyDown
        If e.KeyCode = Keys.Enter Then BTN_Add_To_List.PerformClick()
    End Sub

    Private Sub SPIN_Ekp1_Poso_KeyDown(sender As Object, e As KeyEventArgs) Handles SPIN_Ekp1_Poso.KeyDown
        If e.KeyCode = Keys.Enter Then BTN_Add_To_List.PerformClick()
    End Sub


End Class
