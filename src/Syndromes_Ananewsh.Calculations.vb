' Computes the figures a renewal-entry form needs: the SPIN_Timh_Agoras and SPIN_Timh_Pwlhshs
' prices, the end date or period length, a default start date and a quantity. The two price
' routines take a base price from the source chosen in the matching "_From" combo, turn it into a
' price per unit of COMBO_Typos_Periodou, then multiply by SPIN_Xronos_Periodou. The two button
' handlers take a typed total and divide it by SPIN_Posothta, which must be non-zero.
' Fr_Calc_Hm_Enarkshs and Fr_Find_Last_Posothta read the database rows keyed by ID_Syndromhs.
' Errors are shown in message boxes, and the price routines then reset their price to 0.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors


Partial Public Class Syndromes_Ananewsh
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows an input box with a two-decimal SpinEdit and stores the typed total divided by
    ''' quantity in SPIN_Timh_Agoras. For example, a total of 120 with a quantity of 4 gives 30.
    ''' </summary>
    Private Sub BTN_Agora_Apo_Synolo_Click(sender As Object, e As EventArgs) Handles BTN_Agora_Apo_Synolo.Click
        Try
            ' Quantity is the divisor further down, so zero is rejected here before any dialog
            ' opens.
            If SPIN_Posothta.Value = 0 Then
                XtraMessageBox.Show("Δεν έχετε συμπληρώσει ποσότητα", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim Timh_Agoras_Se_Syndromi As New SpinEdit
            Timh_Agoras_Se_Syndromi.Properties.Mask.EditMask = "f2"

            Dim Xinput As New XtraInputBoxArgs()
            Xinput.Caption = "Τιμή Αγοράς από Σύνολο"
            Xinput.Prompt = "Τιμή"
            Xinput.Editor = Timh_Agoras_Se_Syndromi
            Xinput.DefaultResponse = "0"
            Xinput.Buttons = {DialogResult.OK, DialogResult.Cancel}
            Xinput.DefaultButtonIndex = 0
            AddHandler Xinput.Showing, AddressOf Args_Showing

            ' A Nothing result leaves the handler without changing the form.
            Dim result As Object = XtraInputBox.Show(Xinput)
            If result Is Nothing Then Return

            ' Only values strictly between 0 and 999999 are applied. The default of 0 and anything
            ' out of range are ignored without a message.
            If IsNumeric(result) AndAlso (CDec(result) > 0 And CDec(result) < 999999) Then
                ' The combo is set before the price. Fr_Ypologismos_Timhs_Agoras writes 0 under
                ' "Ελεύθερη", and this order leaves the divided total as the final value written.
                Combo_Timh_Agoras_From.EditValue = "Ελεύθερη"
                ' Unlike the SPIN_Timh_Pwlhshs handler, no rounding is applied here.
                SPIN_Timh_Agoras.Value = CDec(result) / SPIN_Posothta.Value
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Agora_Apo_Synolo_Click)." & ControlChars.NewLine & _
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), _
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the handler above, but it writes SPIN_Timh_Pwlhshs, rounded to 4 decimals.
    ''' </summary>
    Private Sub BTN_Pwlhsh_Apo_Synolo_Click(sender As Object, e As EventArgs) Handles BTN_Pwlhsh_Apo_Synolo.Click
        Try
            If SPIN_Posothta.Value = 0 Then
                XtraMessageBox.Show("Δεν έχετε συμπληρώσει ποσότητα", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim Timh_Pwlhshs_Se_Syndromi As New SpinEdit
            Timh_Pwlhshs_Se_Syndromi.Properties.Mask.EditMask = "f2"

            Dim Xinput As New XtraInputBoxArgs()
            Xinput.Caption = "Τιμή Πώλησης από Σύνολο"
            Xinput.Prompt = "Τιμή"
            Xinput.Editor = Timh_Pwlhshs_Se_Syndromi
            Xinput.DefaultResponse = "0"
            Xinput.Buttons = {DialogResult.OK, DialogResult.Cancel}
            Xinput.DefaultButtonIndex = 0
            AddHandler Xinput.Showing, AddressOf Args_Showing

            Dim result As Object = XtraInputBox.Show(Xinput)
            If result Is Nothing Then Return

            If IsNumeric(result) AndAlso (CDec(result) > 0 And CDec(result) < 999999) Then
                Combo_Timh_Pwlhshs_From.EditValue = "Ελεύθερη"
                ' For example, a total of 100 with a quantity of 3 gives 33.3333.
                SPIN_Timh_Pwlhshs.Value = Math.Round(CDec(result) / SPIN_Posothta.Value, 4)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Agora_Apo_Synolo_Click)." & ControlChars.NewLine & _
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), _
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Picks a default start date in three steps: the day after the latest Hm_Lhkshs among this
    ''' subscription's renewal rows, then schedule_date if scheduling is enabled, otherwise today
    ''' with no time part.
    ''' </summary>
    Private Function Fr_Calc_Hm_Enarkshs() As Date
        Dim xHm_Lhkshs As String = RETURN_SINGLE_VALUE("SELECT DATE_ADD(MAX(Hm_Lhkshs), INTERVAL 1 DAY) FROM [DEM_DB].m0_syndromes_ananewseis " &
                                                       "WHERE nr01_syndromhs = '" & ID_Syndromhs.ToString() & "'")
        ' With no renewal rows, MAX returns NULL, which fails IsDate, so control falls through to
        ' the schedule lookup.
        If IsDate(xHm_Lhkshs) Then
            Return Date.Parse(xHm_Lhkshs)
        End If

        ' The IF returns '' when Schedule_Enabled is false. That fails IsDate and leads to today's
        ' date.
        xHm_Lhkshs = RETURN_SINGLE_VALUE("SELECT IF(Schedule_Enabled, schedule_date, '') FROM [DEM_DB].m0_syndromes WHERE nr01 = '" & ID_Syndromhs.ToString() & "'")
        If IsDate(xHm_Lhkshs) Then
            Return Date.Parse(xHm_Lhkshs)
        End If

        Return New Date(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)
    End Function

    ''' <summary>
    ''' Returns the quantity of the latest 'Ανανέωση' row, plus the summed quantities of 'Επέκταση'
    ''' and 'Πίστωση' rows that share its end date. For example, a renewal of 5 with extensions of 2
    ''' and 1 gives 8. It returns 1 when there is no renewal row and 0 on any exception.
    ''' </summary>
    Private Function Fr_Find_Last_Posothta() As Long
        Try
            Dim Qr_Stoixeia_Ananewshs As String = "SELECT
                    IFNULL(posothta, 0)                 AS `Ποσότητα`,
                    Hm_Lhkshs                           AS `Ημ. Λήξης`
                FROM [DEM_DB].m0_syndromes_ananewseis
		        WHERE nr01_syndromhs = '" & ID_Syndromhs.ToString() & "'
                  AND typos_Ananewshs = 'Ανανέωση'
	    		ORDER BY hm_Lhkshs DESC
		    	LIMIT 1"

            ' DataSet.Tables.Add throws if a table of the same name already exists, so any earlier
            ' copy is removed first.
            If TMP_DataSet.Tables.Contains("Stoixeia_Ananewshs") Then TMP_DataSet.Tables.Remove("Stoixeia_Ananewshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Qr_Stoixeia_Ananewshs, "Stoixeia_Ananewshs"))

            ' LIMIT 1 means the count is either 0 or 1.
            Dim Stoixeia_Ananewshs As Integer = TMP_DataSet.Tables("Stoixeia_Ananewshs").Rows.Count
            If Stoixeia_Ananewshs = 1 Then
                ' In edit mode, the row with Do_Edit_ID is left out of the sum, so the record
                ' being edited is not counted against itself.
                Return RETURN_SINGLE_VALUE_LONG("SELECT
                        IFNULL(SUM(posothta), 0)
                    FROM [DEM_DB].m0_syndromes_ananewseis
		            WHERE nr01_syndromhs  = '" & ID_Syndromhs.ToString() & "'
                      AND Hm_Lhkshs       = '" & Date.Parse(TMP_DataSet.Tables("Stoixeia_Ananewshs").Rows(0)("Ημ. Λήξης").ToString()).ToString("yyyy-MM-dd") & "'
                      AND typos_Ananewshs IN ('Επέκταση', 'Πίστωση')" & If(Do_Edit = True, " AND nr01 <> " & Do_Edit_ID.ToString, "")) +
                    CLng(TMP_DataSet.Tables("Stoixeia_Ananewshs").Rows(0)("Ποσότητα"))
            Else
                ' No earlier 'Ανανέωση' row exists, so 1 is returned.
                Return 1
            End If
        Catch ex As Exception
            ' Any failure, such as an unparsable end date, yields 0 instead of a message.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Works in one of two directions, chosen by Combo_Typos_Ananewshs. For "Ανανέωση" the end date
    ''' is derived from the start date and the period. For "Επέκταση" and "Πίστωση" the period is
    ''' derived from the two dates.
    ''' </summary>
    Private Sub Fr_Ypologismos_Hm_Lhkshs()
        Try
            ' Without a period type, neither direction can be worked out.
            If COMBO_Typos_Periodou.Text = "" Then Return

            Select Case Combo_Typos_Ananewshs.Text
                Case "Ανανέωση"
                    Select Case COMBO_Typos_Periodou.Text
                        Case "Έτη"
                            ' The "Έτη", "Μήνες" and "Ημέρες" cases add years, months or days
                            ' respectively, read from SPIN_Xronos_Periodou.
                            DT_Lhkshs.EditValue = DT_Enarkshs.DateTime.AddYears(CInt(SPIN_Xronos_Periodou.EditValue.ToString()))
                        Case "Μήνες"
                            DT_Lhkshs.EditValue = DT_Enarkshs.DateTime.AddMonths(CInt(SPIN_Xronos_Periodou.EditValue.ToString()))
                        Case "Ημέρες"
                            DT_Lhkshs.EditValue = DT_Enarkshs.DateTime.AddDays(CInt(SPIN_Xronos_Periodou.EditValue.ToString()))
                    End Select
                    ' One day is subtracted so the period counts both ends. For example, one year
                    ' from a start date ends on the day before the same calendar day a year later.
                    DT_Lhkshs.EditValue = DT_Lhkshs.DateTime.AddDays(-1)

                Case "Επέκταση", "Πίστωση"
                    ' The day count counts both ends. Start and end on the same day give a period
                    ' of 1, and dates ten days apart give 11.
                    Dim Days_Diff As Long = DateDiff(DateInterval.Day, DT_Enarkshs.DateTime, DT_Lhkshs.DateTime)
                    ' The unit is forced to days so that it agrees with the count written next.
                    COMBO_Typos_Periodou.Text = "Ημέρες"
                    SPIN_Xronos_Periodou.EditValue = CInt(Days_Diff) + 1
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Ypologismos_Hm_Lhkshs)." & ControlChars.NewLine & _
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), _
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Derives SPIN_Timh_Agoras from a base price that covers TXT_Xronos_Periodou units of
    ''' TXT_Typos_Periodou. The base price becomes a price per unit of COMBO_Typos_Periodou, then is
    ''' multiplied by SPIN_Xronos_Periodou. A year counts as 12 months or 365 days, and a month as
    ''' 30 days. For example, 120 over 1 "Έτη" priced for 3 "Μήνες" gives 120 / 1 / 12 × 3 = 30.
    ''' </summary>
    Private Sub Fr_Ypologismos_Timhs_Agoras()
        Try
            ' A missing target unit or a non-numeric reference length gives 0. A reference length
            ' of "0" passes this check, but the division below then fails and lands in the Catch.
            If COMBO_Typos_Periodou.EditValue Is Nothing OrElse Not IsNumeric(TXT_Xronos_Periodou.Text) Then
                SPIN_Timh_Agoras.Value = 0
                Exit Sub
            End If

            Dim xMonadiaia_Timh_Periodou As Decimal = 0
            Dim xTimh_Periodou As Decimal = 0

            ' A source value outside these cases leaves the base at 0, so the result is 0.
            ' "Ελεύθερη" writes 0 and stops.
            Select Case Combo_Timh_Agoras_From.EditValue.ToString
                Case "Από Συνδρομή"
                    xTimh_Periodou = Spin_Stoixeia_Tim_Agoras.Value
                Case "Από Ανανέωση"
                    xTimh_Periodou = SPIN_Timh_Agoras_Prev.Value
                Case "Ελεύθερη"
                    SPIN_Timh_Agoras.Value = 0
                    Exit Sub
            End Select

            ' An unmatched TXT_Typos_Periodou leaves the unit price at 0.
            Select Case TXT_Typos_Periodou.Text
                Case "Έτη"
                    Select Case COMBO_Typos_Periodou.EditValue.ToString
                        Case "Έτη"
                            xMonadiaia_Timh_Periodou = xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)
                        Case "Μήνες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) / 12
                        Case "Ημέρες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) / 365
                    End Select

                Case "Μήνες"
                    Select Case COMBO_Typos_Periodou.EditValue.ToString
                        Case "Έτη"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) * 12
                        Case "Μήνες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text))
                        Case "Ημέρες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) / 30  ' Προσέγγιση
                    End Select

                Case "Ημέρες"
                    Select Case COMBO_Typos_Periodou.EditValue.ToString
                        Case "Έτη"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) * 365
                        Case "Μήνες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) * 30  ' Προσέγγιση
                        Case "Ημέρες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text))
                    End Select
            End Select

            ' The result is not rounded. Precision depends on SPIN_Timh_Agoras's own settings.
            SPIN_Timh_Agoras.Value = xMonadiaia_Timh_Periodou * SPIN_Xronos_Periodou.Value

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Ypologismos_Timhs_Agoras)." & ControlChars.NewLine & _
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), _
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After an error, the price is reset so that no partial value stays on the form.
            SPIN_Timh_Agoras.Value = 0
        End Try
    End Sub

    ''' <summary>
    ''' Same calculation as Fr_Ypologismos_Timhs_Agoras on the Pwlhsh controls, rounded to 4
    ''' decimals. For example, 100 over 1 "Έτη" priced for 1 "Ημέρες" gives 100 / 365 ≈ 0.27397,
    ''' stored as 0.2740.
    ''' </summary>
    Private Sub Fr_Ypologismos_Timhs_Pwlhshs()
        Try
            If COMBO_Typos_Periodou.EditValue Is Nothing OrElse Not IsNumeric(TXT_Xronos_Periodou.Text) Then
                SPIN_Timh_Pwlhshs.Value = 0
                Exit Sub
            End If

            Dim xMonadiaia_Timh_Periodou As Decimal = 0
            Dim xTimh_Periodou As Decimal = 0

            Select Case Combo_Timh_Pwlhshs_From.EditValue.ToString
                Case "Από Συνδρομή"
                    xTimh_Periodou = Spin_Stoixeia_Tim_Pwlhshs.Value
                Case "Από Ανανέωση"
                    xTimh_Periodou = SPIN_Timh_Pwlhshs_Prev.Value
                Case "Ελεύθερη"
                    SPIN_Timh_Pwlhshs.Value = 0
                    Exit Sub
            End Select

            Select Case TXT_Typos_Periodou.Text
                Case "Έτη"
                    Select Case COMBO_Typos_Periodou.EditValue.ToString
                        Case "Έτη"
                            xMonadiaia_Timh_Periodou = xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)
                        Case "Μήνες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) / 12
                        Case "Ημέρες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) / 365
                    End Select

                Case "Μήνες"
                    Select Case COMBO_Typos_Periodou.EditValue.ToString
                        Case "Έτη"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) * 12
                        Case "Μήνες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text))
                        Case "Ημέρες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) / 30  ' Προσέγγιση
                    End Select

                Case "Ημέρες"
                    Select Case COMBO_Typos_Periodou.EditValue.ToString
                        Case "Έτη"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) * 365
                        Case "Μήνες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text)) * 30  ' Προσέγγιση
                        Case "Ημέρες"
                            xMonadiaia_Timh_Periodou = (xTimh_Periodou / CDec(TXT_Xronos_Periodou.Text))
                    End Select
            End Select

            SPIN_Timh_Pwlhshs.Value = Math.Round(xMonadiaia_Timh_Periodou * SPIN_Xronos_Periodou.Value, 4)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Ypologismos_Timhs_Pwlhshs)." & ControlChars.NewLine & _
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), _
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After an error, the price is reset so that no partial value stays on the form.
            SPIN_Timh_Pwlhshs.Value = 0
        End Try
    End Sub

    ''' <summary>
    ''' Gives the input box window this form's icon. Both button handlers attach it to Showing, and
    ''' the cast expects e.Form to be an XtraForm.
    ''' </summary>
    Private Sub Args_Showing(sender As Object, e As XtraMessageShowingArgs)
        CType(e.Form, DevExpress.XtraEditors.XtraForm).Icon = MyBase.Icon
    End Sub

End Class
